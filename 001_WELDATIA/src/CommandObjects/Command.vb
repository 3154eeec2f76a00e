' Abstract base for UI commands bound to tool strip items through their Tag, plus shared helpers
' that collect and refresh those items. Each command reaches the application Root through the
' Commands collection that owns it. GetToolStripItems walks a form's controls and menus
' depth-first into a flat list. RefreshToolStripItems then asks each item's Command for Visible,
' Image, Text, ToolTipText, Checked and Enabled, and copies any changed values onto the item.
' Subclasses override only the properties and Click they need; the defaults give a visible,
' enabled, unchecked item with no text override.
Imports System.Windows.Forms
Imports System.Windows.Forms.Integration
Imports System
Imports System.Drawing
Imports WELDATIA
Imports DocumentObjects

Namespace CommandObjects
  Public MustInherit Class Command
    Protected _ownerCollection As Commands = Nothing
    Protected _image As Image = Nothing
    ''' <summary>
    ''' Defaults to True and is read and written only through ClickStatus.
    ''' </summary>
    Private _clickStatus As Boolean = True

    Public Sub New(ownerCollection As Commands)
      _ownerCollection = ownerCollection
    End Sub

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      _ownerCollection = ownerCollection
      _image = commandImage
    End Sub

    Public ReadOnly Property Root As Root
      Get
        Return _ownerCollection.Root
      End Get
    End Property

    ''' <summary>
    ''' RefreshToolStripItem calls this before it reads any other property, so overrides can prepare
    ''' state that the getters then use.
    ''' </summary>
    Public Overridable Sub Initialize()
    End Sub

    Public Overridable ReadOnly Property Text As String
      Get
        ' Nothing tells RefreshToolStripItem to leave the item's current text as it is.
        Return Nothing
      End Get
    End Property

    Public Overridable ReadOnly Property ToolTipText As String
      Get
        ' Follows Text, so a command without Text also leaves the tooltip unchanged.
        Return Me.Text
      End Get
    End Property

    Public Overridable ReadOnly Property Enabled As Boolean
      Get
        Return True
      End Get
    End Property

    Public Overridable ReadOnly Property Visible As Boolean
      Get
        Return True
      End Get
    End Property

    Public Overridable ReadOnly Property Checked As Boolean
      Get
        Return False
      End Get
    End Property

    Public Overridable Sub InitializeComboBox(comboBoxItem As ToolStripComboBox)
    End Sub

    Public Overridable Property Image As Image
      Get
        Return _image
      End Get
      Set(value As Image)
        _image = value
      End Set
    End Property

    Public Overridable Sub Click()

    End Sub

    Public Property ClickStatus As Boolean
      Get
        Return _clickStatus
      End Get
      Set(value As Boolean)
        _clickStatus = value
      End Set
    End Property

    Public Overridable Sub SelectedItem(item As Object)
    End Sub

    Public Overridable Sub EnterKeyDown(inputText As String)
    End Sub

    Public Shared Sub RefreshToolStripItems(items As IEnumerable(Of ToolStripItem))
      For Each item As ToolStripItem In items
        Command.RefreshToolStripItem(item)
      Next
    End Sub

    ''' <summary>
    ''' Items whose Tag is not a Command are left untouched. A hidden command only gets Visible
    ''' applied; image, text, tooltip, check, combo box and enabled state are updated only while it
    ''' is visible, and each property is assigned only when it differs.
    ''' </summary>
    Public Shared Sub RefreshToolStripItem(item As ToolStripItem)

      Dim sortableItem As ToolStripMenuItem = TryCast(item, ToolStripMenuItem)
      Dim commandableItem As ToolStripButton = TryCast(item, ToolStripButton)

      If item.Tag IsNot Nothing Then
        Dim commandObj As Command = TryCast(item.Tag, Command)
        If commandObj IsNot Nothing Then

          commandObj.Initialize()
          item.Visible = commandObj.Visible

          If commandObj.Visible Then
            Dim comboBoxItem As ToolStripComboBox = TryCast(item, ToolStripComboBox)

            '画像のリフレッシュ
            If commandObj.Image IsNot Nothing Then
              ' The image is replaced only when the command has one, so a Nothing image keeps the
              ' item's designer image.
              If item.Image IsNot commandObj.Image Then
                item.Image = commandObj.Image
              End If
            End If

            '表示文字列のリフレッシュ
            Dim coText As String = commandObj.Text
            If coText IsNot Nothing Then
              Dim presentText As String = ""

              'メニューアイテムならば
              Dim isFirstShortcutKey As Integer = item.Text.IndexOf("(&")
              ' Shortcut markers are kept. For '(&F)ファイル' the index is 0 and ')' is at 3, giving
              ' '(&F)' followed by the command text. For '保存(&S)' the index is 2, giving the
              ' command text followed by '(&S)'.
              If isFirstShortcutKey = 0 Then
                Dim closeParenthesesPosition As Integer = item.Text.IndexOf(")")
                presentText = item.Text.Substring(0, closeParenthesesPosition + 1) & coText
              ElseIf isFirstShortcutKey > 0 Then
                presentText = coText & item.Text.Substring(isFirstShortcutKey)
              Else
                Dim isLastDotSequence As Integer = item.Text.LastIndexOf("...")
                '末尾に ... を含む場合は、それを捨てない。
                If isLastDotSequence >= 0 AndAlso isLastDotSequence = item.Text.Length - 3 Then
                  presentText = coText & "..."
                Else
                  presentText = coText
                End If
              End If

              If presentText <> item.Text Then
                item.Text = presentText
              End If
            End If

            'ツールチップ文字列のリフレッシュ
            Dim OrigianlToolTipText As String
            OrigianlToolTipText = commandObj.ToolTipText
            If OrigianlToolTipText IsNot Nothing Then
              ' Tooltips are set only on items that are not ToolStripMenuItem.
              If sortableItem Is Nothing Then
                If item.ToolTipText <> OrigianlToolTipText Then
                  item.ToolTipText = OrigianlToolTipText
                End If
              End If
            End If

            'チェックON/OFFのリフレッシュ
            Dim currentChecked As Boolean = commandObj.Checked
            ' Checked is copied only to menu items and buttons; other item types are skipped.
            If sortableItem IsNot Nothing Then
              If sortableItem.Checked <> currentChecked Then
                sortableItem.Checked = currentChecked
              End If
            ElseIf commandableItem IsNot Nothing Then
              If commandableItem.Checked <> currentChecked Then
                commandableItem.Checked = currentChecked
              End If
            End If

            'コンボボックスの内容がある場合初期化
            If comboBoxItem IsNot Nothing Then
              ' Runs on each refresh of a visible combo box item, before Enabled is applied.
              commandObj.InitializeComboBox(comboBoxItem)
            End If

            'コマンドの状態に合わせる
            Dim currentEnabled As Boolean = commandObj.Enabled
            If item.Enabled <> currentEnabled Then
              item.Enabled = currentEnabled
            End If
          End If
        End If
      End If
    End Sub

    ''' <summary>
    ''' A ContextMenuStrip contributes its own items. Any other control contributes the items of its
    ''' child MenuStrips and ToolStrips and recurses into its other children, skipping child Forms
    ''' so their menus are not collected. Each top item is expanded by the ToolStripItem overload.
    ''' </summary>
    Public Shared Function GetToolStripItems(topControl As Control) As List(Of ToolStripItem)
      Dim toolStripItems As New List(Of ToolStripItem)
      Dim contextMenu As ContextMenuStrip = TryCast(topControl, ContextMenuStrip)

      If contextMenu Is Nothing Then

        For Each topControlChild As Control In topControl.Controls
          Dim childMenuStrip As MenuStrip = TryCast(topControlChild, MenuStrip)
          If childMenuStrip IsNot Nothing Then
            For Each item As ToolStripItem In childMenuStrip.Items
              toolStripItems.AddRange(Command.GetToolStripItems(item))
            Next
          Else
            Dim childToolStrip As ToolStrip = TryCast(topControlChild, ToolStrip)
            If childToolStrip IsNot Nothing Then
              For Each item As ToolStripItem In childToolStrip.Items
                toolStripItems.AddRange(Command.GetToolStripItems(item))
              Next
            Else
              If Not TypeOf topControlChild Is Form Then
                toolStripItems.AddRange(Command.GetToolStripItems(topControlChild))
              End If
            End If
          End If
        Next
      Else
        For Each item As ToolStripItem In contextMenu.Items
          toolStripItems.AddRange(Command.GetToolStripItems(item))
        Next
      End If

      Return toolStripItems
    End Function

    ''' <summary>
    ''' Returns the item itself followed by its drop-down items, depth-first; only ToolStripMenuItem
    ''' and ToolStripDropDownButton are expanded, and other items contribute just themselves.
    ''' </summary>
    Public Shared Function GetToolStripItems(topItem As ToolStripItem) As List(Of ToolStripItem)
      Dim toolStripItems As New List(Of ToolStripItem)
      toolStripItems.Add(topItem)

      Dim topItemAsDDI As ToolStripMenuItem = TryCast(topItem, ToolStripMenuItem)
      If topItemAsDDI IsNot Nothing Then
        For Each item As ToolStripItem In topItemAsDDI.DropDownItems
          toolStripItems.AddRange(Command.GetToolStripItems(item))
        Next
      Else
        Dim topItemAsDDB As ToolStripDropDownButton = TryCast(topItem, ToolStripDropDownButton)
        If topItemAsDDB IsNot Nothing Then
          For Each Item As ToolStripItem In topItemAsDDB.DropDownItems
            toolStripItems.AddRange(Command.GetToolStripItems(Item))
          Next
        End If
      End If
      Return toolStripItems
    End Function

    Public Sub ReNumberSubmissionCode()
      ' 物件情報から再計算できるようなデータを反映する場合に利用する

      If Me.Root.ActiveDocument.Properties.ProjectFileMode = ProjectFileModeKeys.新規 Or Root.ActiveDocument.Properties.ProjectFileMode = ProjectFileModeKeys.変更 Then

      End If

    End Sub

  End Class
End Namespace
