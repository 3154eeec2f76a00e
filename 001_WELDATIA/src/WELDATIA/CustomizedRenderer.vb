Imports System.Drawing.Drawing2D

Namespace WELDATIA

''' <summary>
''' Renderer built on the professional renderer. It fills the strip with a configurable solid color,
''' paints buttons and drop-down buttons with vertical gradients and hand-drawn borders, and draws
''' item text itself per item type. Text and images shift by one pixel while an item is pressed.
''' </summary>
Public Class CustomizedRenderer
    Inherits ToolStripProfessionalRenderer

    ''' <summary>
    ''' The background color keeps its default of SystemColors.Control. The color table still drives
    ''' everything the base renderer paints.
    ''' </summary>
    Public Sub New(ct As ProfessionalColorTable)
        MyBase.New(ct)
    End Sub

    ''' <summary>
    ''' Same as the one-argument form, but it replaces the solid color that
    ''' OnRenderToolStripBackground fills the strip with.
    ''' </summary>
    Public Sub New(ct As ProfessionalColorTable, customBackColor As Color)
        MyBase.New(ct)
        _backColor = customBackColor
    End Sub

    ''' <summary>
    ''' While an item is pressed, these offsets are added to the text origin in OnRenderItemText and
    ''' to the image rectangle in OnRenderItemImage, so both appear pushed in by one pixel.
    ''' </summary>
    Private Const _buttonPressedOffsetX As Integer = 1
    Private Const _buttonPressedOffsetY As Integer = 1
    ''' <summary>
    ''' Read on every background paint, so a change through BackColor shows on the next repaint of
    ''' the strip.
    ''' </summary>
    Protected _backColor As Color = SystemColors.Control

    Public Property BackColor() As Color
        Get
            Return _backColor
        End Get
        Set(value As Color)
            _backColor = value
        End Set
    End Property

    Protected Overrides Sub OnRenderToolStripBackground(e As ToolStripRenderEventArgs)
        ' The base paints first, and the solid fill below then covers it inside AffectedBounds.
        MyBase.OnRenderToolStripBackground(e)

        'Background Color
        Using brush As New SolidBrush(_backColor)
            e.Graphics.FillRectangle(brush, e.AffectedBounds)
        End Using

        'submenu background
        Using p As New Pen(SystemColors.ControlDark)
            ' The separator line appears only on horizontal strips whose Tag is Nothing; any Tag
            ' value or other layout suppresses it. Example: AffectedBounds 0,0,200,25 draws from
            ' (0,23) to (200,23).
            If e.ToolStrip.LayoutStyle = ToolStripLayoutStyle.HorizontalStackWithOverflow AndAlso e.ToolStrip.Tag Is Nothing Then
                ' in the normal drop down case, draw a line along the edge of the background rect to give it some delineation
                e.Graphics.DrawLine(p, e.AffectedBounds.Left, e.AffectedBounds.Bottom - 2, e.AffectedBounds.Right, e.AffectedBounds.Bottom - 2)
            Else
            End If
        End Using

    End Sub

    Protected Overrides Sub OnRenderDropDownButtonBackground(e As ToolStripItemRenderEventArgs)
        ' Both flags are fixed at False, so the bottom edge is always decided by the item-below
        ' test, and a selected item always takes the WhiteSmoke branch.
        Const roundEdges As Boolean = False

        Dim bHotTrack As Boolean = False

        MyBase.OnRenderDropDownButtonBackground(e)
        Dim g As Graphics = e.Graphics

        ' Drawing uses item-local coordinates with the origin at the item's top-left, so only the
        ' item's size is needed.
        Dim bounds As New Rectangle(Point.Empty, e.Item.Size)
        Dim gradientBegin As Color = SystemColors.GradientInactiveCaption
        Dim gradientEnd As Color = Color.FromArgb(125, 165, 224)
        ' The base calls this only for drop-down buttons; any other item type here would make
        ' DirectCast throw.
        Dim item As ToolStripDropDownButton = DirectCast(e.Item, ToolStripDropDownButton)

        If item.Enabled Then
            ' Selected is tested before Pressed, so an item that is both gets the selected colors.
            ' Disabled items get white to light gray, and an idle enabled item keeps the default
            ' blue gradient.
            If item.Selected And bHotTrack = True Then
                gradientBegin = Color.LightBlue
            ElseIf item.Selected Then
                gradientBegin = Color.WhiteSmoke
                gradientEnd = Color.FromArgb(255, 203, 136)
            ElseIf item.Pressed Then
                gradientBegin = SystemColors.Highlight
                gradientEnd = Color.DarkBlue
            End If
        Else
            gradientBegin = Color.White
            gradientEnd = Color.LightGray
        End If

        ' Try/Finally releases the brush even if FillRectangle throws.
        Dim br As New LinearGradientBrush(bounds, gradientBegin, gradientEnd, LinearGradientMode.Vertical)
        Try
            g.FillRectangle(br, bounds)
        Finally
            br.Dispose()
        End Try


        ' System pens are shared objects that must not be disposed, so no Using block wraps them.
        Dim p As Pen = SystemPens.ControlDark
        If item.Selected Then
            p = SystemPens.HotTrack
        End If

        Dim ALPHA_OVERLAY_VALUE As Integer = 1

        ' Draws the top, left and right edges. The bottom edge is handled separately, so buttons
        ' stacked vertically can share one line.
        g.DrawLine(p, bounds.X, bounds.Y, bounds.Width - 1, bounds.Y)
        g.DrawLine(p, bounds.X, bounds.Y, bounds.X, bounds.Height - 1)
        g.DrawLine(p, bounds.X + bounds.Width - 1, bounds.Y, bounds.X + bounds.Width - 1, bounds.Height - 1)

        If Not roundEdges Then
            Dim toolStrip As ToolStrip = item.Owner
            ' Probes the owner strip one pixel below this item at its left X. Example: for item
            ' bounds 0,0,80,24 it checks (0,25). If a ToolStripButton is found there, that
            ' button's top edge serves as the divider; anything else, or nothing, draws the bottom
            ' edge here.
            Dim below As ToolStripButton = TryCast(item.Owner.GetItemAt(item.Bounds.X, item.Bounds.Bottom + 1), ToolStripButton)
            If below Is Nothing Then
                g.DrawLine(p, bounds.X, bounds.Height - 1, bounds.X + bounds.Width - 1, bounds.Height - 1)
            End If
        End If


        ' An inner rectangle inset by one pixel, closed by repeating the first point. Example: for
        ' size 80x24 the points are (1,1), (78,1), (78,22), (1,22). It is dark while pressed and
        ' WhiteSmoke otherwise.
        Dim rectverts As New List(Of Point)()
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + 1))
        rectverts.Add(New Point(bounds.X + bounds.Width - 2, bounds.Y + 1))
        rectverts.Add(New Point(bounds.X + bounds.Width - 2, bounds.Y + bounds.Height - 2))
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + bounds.Height - 2))
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + 1))

        g.DrawPolygon(If(item.Pressed, SystemPens.ControlDark, Pens.WhiteSmoke), rectverts.ToArray())

    End Sub

    Protected Overrides Sub OnRenderMenuItemBackground(e As ToolStripItemRenderEventArgs)
        ' The base paints first. Only selected items get the custom fill and border; others look
        ' as the base leaves them.
        MyBase.OnRenderMenuItemBackground(e)
        ' Draw surrounding border and fill if selected. 
        If e.Item.Selected Then
            ' Fill.
            Dim rect As New Rectangle(e.Item.ContentRectangle.Left, e.Item.ContentRectangle.Top, e.Item.ContentRectangle.Width, e.Item.ContentRectangle.Height)
            Using myBrush As New SolidBrush(Color.FromArgb(200, 225, 255))
                e.Graphics.FillRectangle(myBrush, rect)
            End Using
            ' Border.
            rect = New Rectangle(e.Item.ContentRectangle.Left, e.Item.ContentRectangle.Top - 1, e.Item.ContentRectangle.Width, e.Item.ContentRectangle.Height + 1)
            Using border As New Pen(SystemColors.MenuHighlight)
                e.Graphics.DrawRectangle(border, rect)
            End Using
        End If
    End Sub

    Protected Overrides Sub OnRenderLabelBackground(e As ToolStripItemRenderEventArgs)
        ' Labels with Nothing or empty text fall through to the base background.
        If e.Item.Text IsNot Nothing AndAlso e.Item.Text.Length > 0 Then
            Dim bounds As New Rectangle(Point.Empty, e.Item.Size)
            Dim gradientBegin As Color = Color.DarkGray
            Dim gradientEnd As Color = Color.FromArgb(255, 64, 64, 64)
            Dim item As ToolStripLabel = DirectCast(e.Item, ToolStripLabel)
            Dim toolStrip As ToolStrip = e.Item.GetCurrentParent()
            ' Converts the mouse position to strip client coordinates, then subtracts the item's
            ' position to make it item-local so it can be compared with ContentRectangle. Example:
            ' item at X=50 and mouse at (60,10) gives (10,10). The hover tint is computed only
            ' when the label repaints.
            Dim mousePt As Point = toolStrip.PointToClient(Control.MousePosition)
            mousePt.Offset(-e.Item.Bounds.X, -e.Item.Bounds.Y)

            If e.Item.ContentRectangle.Contains(mousePt) Then
                gradientBegin = Color.LightGray
            End If

            ' The gradient spans the whole item size, but only ContentRectangle is filled.
            Using br As New LinearGradientBrush(bounds, gradientBegin, gradientEnd, LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(br, e.Item.ContentRectangle)
            End Using

        Else
            MyBase.OnRenderLabelBackground(e)
        End If
    End Sub

    Protected Overrides Sub OnRenderItemBackground(e As ToolStripItemRenderEventArgs)
        MyBase.OnRenderItemBackground(e)
    End Sub

    Protected Overrides Sub OnRenderItemText(e As System.Windows.Forms.ToolStripItemTextRenderEventArgs)
        ' Items are drawn by type. ToolStripStatusLabel derives from ToolStripLabel and so takes
        ' the label branch. Any item matching none of the tests is drawn by the base.
        If TypeOf e.Item Is ToolStripButton Then
            Const CHECK_CALLOUT_OFFSET_X As Integer = 4
            Const CHECK_CALLOUT_OFFSET_Y As Integer = 0

            ' The horizontal start offset is 4 px, or 10 in vertical stack layouts; pressing adds
            ' one pixel on each axis. Example: a pressed button in a vertical strip draws at X+11,
            ' Y+1.
            Dim checkCalloutOffset As Integer = CHECK_CALLOUT_OFFSET_X
            Dim checkCalloutOffsetY As Integer = CHECK_CALLOUT_OFFSET_Y
            If e.ToolStrip.LayoutStyle = ToolStripLayoutStyle.VerticalStackWithOverflow Then
                checkCalloutOffset = CHECK_CALLOUT_OFFSET_X + 6
            End If

            Dim item As ToolStripButton = DirectCast(e.Item, ToolStripButton)

            If item.Pressed Then
                checkCalloutOffset = checkCalloutOffset + _buttonPressedOffsetX
                checkCalloutOffsetY = checkCalloutOffsetY + _buttonPressedOffsetY
            End If

            If item.Enabled Then
                ' Checked text is white so it reads against the dark blue checked gradient from
                ' OnRenderButtonBackground.
                If item.Checked Then
                    e.Graphics.DrawString(item.Text, item.Font, Brushes.White, e.TextRectangle.X + checkCalloutOffset, e.TextRectangle.Y + checkCalloutOffsetY)
                Else
                    Using brush As New SolidBrush(e.Item.ForeColor)
                        e.Graphics.DrawString(item.Text, item.Font, brush, e.TextRectangle.X + checkCalloutOffset, e.TextRectangle.Y + checkCalloutOffsetY)
                    End Using
                End If
            Else
                Using brush As New SolidBrush(Color.DarkGray)
                    e.Graphics.DrawString(item.Text, item.Font, brush, e.TextRectangle.X + checkCalloutOffset, e.TextRectangle.Y + checkCalloutOffsetY)
                End Using
            End If

        ElseIf TypeOf e.Item Is ToolStripLabel Then

            ' Label text always uses HighlightText, 6 px right of the text rectangle, regardless
            ' of ForeColor or Enabled.
            Using brush As New SolidBrush(SystemColors.HighlightText)
                e.Graphics.DrawString(e.Item.Text, e.Item.Font, brush, e.TextRectangle.X + 6, e.TextRectangle.Y)
            End Using

        ElseIf TypeOf e.Item Is ToolStripDropDownButton Then

            Dim foreColor As Color = SystemColors.ControlText
            ' A selected drop-down button keeps ControlText; only pressed without selected
            ' switches to HighlightText.
            If e.Item.Selected Then
            ElseIf e.Item.Pressed Then
                foreColor = SystemColors.HighlightText
            End If

            Using brush As New SolidBrush(foreColor)
                e.Graphics.DrawString(e.Item.Text, e.Item.Font, brush, e.TextRectangle.X + 6, e.TextRectangle.Y)
            End Using

        ElseIf TypeOf e.Item Is ToolStripMenuItem Then
            Dim foreColor As Color = SystemColors.ControlText
            If Not e.Item.Enabled Then
                foreColor = SystemColors.GrayText
            ElseIf e.Item.Selected Then
                foreColor = SystemColors.MenuText
            End If

            Using brush As New SolidBrush(foreColor)
                Dim helper As New SizeF()
                ' Centers the text vertically and adds one pixel. Example: Top 3, Height 20 and a
                ' measured height of 15 give y = 3 + (20-15)\2 + 1 = 6. The integer division drops
                ' the remainder.
                helper = e.Graphics.MeasureString(e.Text, e.Item.Font)
                e.Graphics.DrawString(e.Text, e.Item.Font, brush, e.TextRectangle.Left, e.TextRectangle.Top + ((e.TextRectangle.Height - CInt(helper.Height)) \ 2) + 1)
            End Using
        Else
            MyBase.OnRenderItemText(e)

        End If
    End Sub


    ''' <summary>
    ''' Grey-styled counterpart of OnRenderButtonBackground, reached from it for buttons whose Name
    ''' contains "Label" after its first character. Image-only buttons are handed to the base.
    ''' </summary>
    Public Sub OnRenderLabelButtonBackground(e As ToolStripItemRenderEventArgs)
        If e.Item.DisplayStyle = ToolStripItemDisplayStyle.Image Then
            MyBase.OnRenderButtonBackground(e)
            Return
        End If

        Dim g As Graphics = e.Graphics

        Dim bounds As New Rectangle(Point.Empty, e.Item.Size)
        Dim gradientBegin As Color = SystemColors.GradientInactiveCaption
        Dim gradientEnd As Color = Color.FromArgb(125, 165, 224)
        Dim item As ToolStripButton = DirectCast(e.Item, ToolStripButton)

        ' Overrides the blue defaults, so an idle enabled button is dark gray to near-black, the
        ' same gradient OnRenderLabelBackground uses.
        gradientBegin = Color.DarkGray
        gradientEnd = Color.FromArgb(255, 64, 64, 64)

        If item.Enabled Then
            ' Selected and checked lightens only the start color. Selected alone runs light gray
            ' to dark gray. Pressed or checked without selection uses the blue pair.
            If item.Selected And item.Checked = True Then
                gradientBegin = Color.LightGray
            ElseIf item.Selected Then
                gradientBegin = Color.LightGray
                gradientEnd = Color.DarkGray
            ElseIf item.Pressed OrElse item.Checked Then
                gradientBegin = SystemColors.Highlight
                gradientEnd = Color.DarkBlue
            End If
        Else
            gradientBegin = Color.White
            gradientEnd = Color.LightGray
        End If


        Dim br As New LinearGradientBrush(bounds, gradientBegin, gradientEnd, LinearGradientMode.Vertical)
        Try
            g.FillRectangle(br, bounds)
        Finally
            br.Dispose()
        End Try

        Dim p As Pen = SystemPens.ControlDark
        If item.Selected Then
            p = SystemPens.HotTrack
        End If

        Dim ALPHA_OVERLAY_VALUE As Integer = 1

        g.DrawLine(p, bounds.X, bounds.Y, bounds.Width - 1, bounds.Y)
        g.DrawLine(p, bounds.X, bounds.Y, bounds.X, bounds.Height - 1)
        g.DrawLine(p, bounds.X + bounds.Width - 1, bounds.Y, bounds.X + bounds.Width - 1, bounds.Height - 1)

        Dim toolStrip As ToolStrip = item.Owner
        ' Same rule as for drop-down buttons: the bottom edge is skipped when a ToolStripButton
        ' sits directly below.
        Dim below As ToolStripButton = TryCast(item.Owner.GetItemAt(item.Bounds.X, item.Bounds.Bottom + 1), ToolStripButton)
        If below Is Nothing Then
            g.DrawLine(p, bounds.X, bounds.Height - 1, bounds.X + bounds.Width - 1, bounds.Height - 1)
        End If

        Dim rectverts As New List(Of Point)()
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + 1))
        rectverts.Add(New Point(bounds.X + bounds.Width - 2, bounds.Y + 1))
        rectverts.Add(New Point(bounds.X + bounds.Width - 2, bounds.Y + bounds.Height - 2))
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + bounds.Height - 2))
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + 1))

        g.DrawPolygon(If(item.Pressed, SystemPens.ControlDark, Pens.WhiteSmoke), rectverts.ToArray())

    End Sub

    Protected Overrides Sub OnRenderButtonBackground(e As ToolStripItemRenderEventArgs)
        ' Image-only buttons keep the base look, so none of the gradient or border drawing applies
        ' to them.
        If e.Item.DisplayStyle = ToolStripItemDisplayStyle.Image Then
            MyBase.OnRenderButtonBackground(e)
            Return
        End If

        Dim g As Graphics = e.Graphics

        Dim bounds As New Rectangle(Point.Empty, e.Item.Size)
        Dim gradientBegin As Color = SystemColors.GradientInactiveCaption
        Dim gradientEnd As Color = Color.FromArgb(125, 165, 224)
        Dim item As ToolStripButton = DirectCast(e.Item, ToolStripButton)

        ' IndexOf must be above zero. Example: "tsbLabelInfo" (index 3) goes to the grey style,
        ' while "LabelInfo" (index 0) or a name without "Label" (-1) keeps the blue and orange
        ' style.
        If item.Name.IndexOf("Label") > 0 Then
            OnRenderLabelButtonBackground(e)
            Return
        End If

        If item.Enabled Then
            ' Selected and checked starts LightBlue with the default end. Selected alone runs
            ' WhiteSmoke to orange. Pressed or checked without selection runs Highlight to dark
            ' blue.
            If item.Selected And item.Checked = True Then
                gradientBegin = Color.LightBlue
            ElseIf item.Selected Then
                gradientBegin = Color.WhiteSmoke
                gradientEnd = Color.FromArgb(255, 203, 136)
            ElseIf item.Pressed OrElse item.Checked Then
                gradientBegin = SystemColors.Highlight
                gradientEnd = Color.DarkBlue
            End If
        Else
            gradientBegin = Color.White
            gradientEnd = Color.LightGray
        End If

        Dim br As New LinearGradientBrush(bounds, gradientBegin, gradientEnd, LinearGradientMode.Vertical)
        Try
            g.FillRectangle(br, bounds)
        Finally
            br.Dispose()
        End Try

        Dim p As Pen = SystemPens.ControlDark
        If item.Selected Then
            p = SystemPens.HotTrack
        End If

        Dim ALPHA_OVERLAY_VALUE As Integer = 1

        g.DrawLine(p, bounds.X, bounds.Y, bounds.Width - 1, bounds.Y)
        g.DrawLine(p, bounds.X, bounds.Y, bounds.X, bounds.Height - 1)
        g.DrawLine(p, bounds.X + bounds.Width - 1, bounds.Y, bounds.X + bounds.Width - 1, bounds.Height - 1)

        Dim toolStrip As ToolStrip = item.Owner
        Dim below As ToolStripButton = TryCast(item.Owner.GetItemAt(item.Bounds.X, item.Bounds.Bottom + 1), ToolStripButton)
        If below Is Nothing Then
            g.DrawLine(p, bounds.X, bounds.Height - 1, bounds.X + bounds.Width - 1, bounds.Height - 1)
        End If

        Dim rectverts As New List(Of Point)()
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + 1))
        rectverts.Add(New Point(bounds.X + bounds.Width - 2, bounds.Y + 1))
        rectverts.Add(New Point(bounds.X + bounds.Width - 2, bounds.Y + bounds.Height - 2))
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + bounds.Height - 2))
        rectverts.Add(New Point(bounds.X + 1, bounds.Y + 1))

        g.DrawPolygon(If(item.Pressed, SystemPens.ControlDark, Pens.WhiteSmoke), rectverts.ToArray())

    End Sub

    Protected Overrides Sub OnRenderItemImage(e As ToolStripItemImageRenderEventArgs)
        ' A pressed item with an image is drawn one pixel down and right, matching the text shift.
        ' Items without an image or not pressed are drawn by the base.
        If e.Image IsNot Nothing AndAlso e.Item.Pressed Then
            Dim imageRect As Rectangle = e.ImageRectangle
            imageRect.Offset(_buttonPressedOffsetX, _buttonPressedOffsetY)
            e.Graphics.DrawImage(e.Image, imageRect)
        Else
            MyBase.OnRenderItemImage(e)
        End If
    End Sub


End Class

End Namespace
