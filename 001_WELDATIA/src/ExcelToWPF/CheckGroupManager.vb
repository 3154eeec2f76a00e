' Keeps a group of WPF CheckBoxes and can make them act like radio buttons, so that checking one
' unchecks the rest. AddItem subscribes each box's Checked and Unchecked events to one shared
' handler, and RemoveItem unsubscribes it. That handler enforces exclusivity and raises a single
' CheckedChanged event for the box that changed. A shared _checkCancel flag stops the handler from
' reacting to the changes it makes itself.
Imports System.Windows.Controls

Namespace ExcelToWPF
Public Class CheckGroupManager

    Public Class CheckedChangedEventArgs
        Inherits EventArgs
        Private _item As CheckBox = Nothing
        Public Sub New(ByVal item As CheckBox)
            _item = item
        End Sub
        Public ReadOnly Property Item As CheckBox
            Get
                Return _item
            End Get
        End Property
    End Class

    Public Event CheckedChanged(ByVal sender As Object, e As CheckedChangedEventArgs)

    Private _items As New List(Of CheckBox)
    Private _exclusive As Boolean = True
    ''' <summary>
    ''' While True, CheckBox_CheckedChanged returns at once, so no exclusivity is applied and no
    ''' event is raised; the public CheckCancel property sets this same flag.
    ''' </summary>
    Private _checkCancel As Boolean = False
    Private _note As String = ""

    ''' <summary>
    ''' Returns the live list itself; boxes added straight to it get no event handlers.
    ''' </summary>
    Public ReadOnly Property Items As System.Collections.Generic.List(Of CheckBox)
        Get
            Return _items
        End Get
    End Property

    Public ReadOnly Property Items(ByVal index As Integer) As CheckBox
        Get
            Return _items(index)
        End Get
    End Property

    Public Property CheckCancel As Boolean
        Set(ByVal value As Boolean)
            _checkCancel = value
        End Set
        Get
            Return _checkCancel
        End Get
    End Property

    Public Property Note As String
        Set(ByVal value As String)
            _note = value
        End Set
        Get
            Return _note
        End Get
    End Property

    Public Property Exclusive As Boolean
        Set(ByVal value As Boolean)
            _exclusive = value
        End Set
        Get
            Return _exclusive
        End Get
    End Property

    Public Function ContainsValue(ByVal item As CheckBox) As Boolean
        Return _items.Contains(item)
    End Function

    Public Sub AddItem(ByVal newItem As CheckBox)
        _items.Add(newItem)
        AddHandler newItem.Checked, AddressOf CheckBox_CheckedChanged
        AddHandler newItem.Unchecked, AddressOf CheckBox_CheckedChanged
    End Sub
    Public Sub RemoveItem(ByVal item As CheckBox)
        RemoveHandler item.Checked, AddressOf CheckBox_CheckedChanged
        RemoveHandler item.Unchecked, AddressOf CheckBox_CheckedChanged
        _items.Remove(item)
    End Sub
    ''' <summary>
    ''' Removes index 0 until the list is empty, because RemoveItem changes the list and a For Each
    ''' over it would throw.
    ''' </summary>
    Public Sub Clear()
        Dim i As Integer = 0
        Do While (_items.Count > 0)
            RemoveItem(_items(0))
        Loop
    End Sub

    ''' <summary>
    ''' Setting a box that is not in the group does nothing; setting Nothing unchecks every box,
    ''' which raises one CheckedChanged for each box that was checked. The getter returns the first
    ''' checked box in list order.
    ''' </summary>
    Public Property CheckedItem As CheckBox
        Set(ByVal value As CheckBox)
            If value IsNot Nothing Then
                If _items.Contains(value) Then
                    value.IsChecked = True
                End If
            Else
                For Each item As CheckBox In _items
                    item.IsChecked = False
                Next
            End If
        End Set
        Get
            For Each item As CheckBox In _items
                If item.IsChecked Then
                    Return item
                End If
            Next
            Return Nothing
        End Get
    End Property

    Public Function FindText(ByVal target As String) As CheckBox
        For Each item As CheckBox In _items
            If item.Content = target Then
                Return item
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' With valueType True, tags are compared by their leading number through Val, so a Tag of "3"
    ''' matches a target of 3. Otherwise the match needs the very same object (Is), so two equal
    ''' boxed numbers do not match.
    ''' </summary>
    Public Function FindTag(ByVal target As Object, Optional valueType As Boolean = False) As CheckBox
        For Each item As CheckBox In _items
            If valueType Then
                If Val(item.Tag) = Val(target) Then
                    Return item
                End If
            Else
                If item.Tag Is target Then
                    Return item
                End If
            End If
        Next
        Return Nothing
    End Function

    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As Windows.RoutedEventArgs)
        Dim Check As CheckBox
        If _checkCancel Then
            Exit Sub
        End If

        Check = sender
        If _exclusive Then
            Try
                ' Set before unchecking the others so that their Unchecked events return early;
                ' Finally clears it even if an exception is thrown.
                _checkCancel = True
                If Check.IsChecked Then
                    For Each item As CheckBox In _items
                        If item IsNot Check Then
                            If item.IsChecked Then
                                item.IsChecked = False
                            End If
                        End If
                    Next
                End If
            Finally
                _checkCancel = False
            End Try
        End If

        ' Raised for an uncheck as well as a check; Check is the box that changed.
        RaiseEvent CheckedChanged(Me, New CheckedChangedEventArgs(Check))

    End Sub

    ''' <summary>
    ''' Replays the handler for the first checked box, raising CheckedChanged once; if no box is
    ''' checked, no event is raised.
    ''' </summary>
    Public Sub PerformCheckedChangedEvent()
        For Each item As CheckBox In Items
            If item.IsChecked Then
                CheckBox_CheckedChanged(item, New Windows.RoutedEventArgs)
                Exit For
            End If
        Next
    End Sub

    Public Sub SetEnabled(ByVal value As Boolean)
        For Each item As CheckBox In _items
            item.IsEnabled = value
        Next
    End Sub


End Class
End Namespace
