''' <summary>
''' Pairs a date picker with a check box that enables it: checking or unchecking the box toggles the
''' picker's IsEnabled. SelectedDate returns the picked date only while the box is checked and a
''' date is chosen, and Date.MinValue otherwise. Setting SelectedDate writes straight to the picker
''' whatever the box's state.
''' </summary>
Public Class DatePickerEx
    ''' <summary>
    ''' 選択された日付を取得します。
    ''' </summary>
    Public Property SelectedDate() As Date
        Get
            Dim result As Date = Date.MinValue
            If IsChecked = True AndAlso _datePicker.SelectedDate.HasValue Then
                result = _datePicker.SelectedDate.Value
            End If
            Return result
        End Get
        Set(ByVal value As Date)
            _datePicker.SelectedDate = value
        End Set
    End Property

    ''' <summary>
    ''' DatePickerを使用可能な状態にするのか取得または設定します。
    ''' </summary>
    Public Property IsChecked() As Boolean
        Get
            Return _checkBox.IsChecked.Value
        End Get
        Set(ByVal value As Boolean)
            _checkBox.IsChecked = value
        End Set
    End Property

    Private Sub On_CheckBox_IsCheckedChanged(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles _checkBox.Checked, _checkBox.Unchecked
        _datePicker.IsEnabled = _checkBox.IsChecked.Value
    End Sub
End Class
