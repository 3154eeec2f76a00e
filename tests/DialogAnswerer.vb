Imports System.Reflection

''' <summary>
''' Message boxes and other dialogs are modal and would block a test: while it lives, this answers
''' each one that opens as a user would, from a timer. A message box is closed with the next of the
''' expected answers, or the default one, and its text is kept. Any other modal window is handed
''' to onDialog; without one, it is answered and its caption kept like a message box.
''' </summary>
Public NotInheritable Class DialogAnswerer
    Implements IDisposable

    Private ReadOnly _answers As New Queue(Of DialogResult)
    Private ReadOnly _handled As New HashSet(Of Form)
    Private ReadOnly _defaultAnswer As DialogResult
    Private ReadOnly _onDialog As Action(Of Form)
    Private WithEvents _timer As New Timer With {.Interval = 100}
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(ByVal defaultAnswer As DialogResult, Optional ByVal onDialog As Action(Of Form) = Nothing)
        _defaultAnswer = defaultAnswer
        _onDialog = onDialog
        _timer.Start()
    End Sub

    ''' <summary>
    ''' Runs action with the dialogs it opens answered; returns the texts of its message boxes.
    ''' </summary>
    Public Shared Function Answering(ByVal action As Action, ByVal answer As DialogResult, Optional ByVal onDialog As Action(Of Form) = Nothing) As List(Of String)
        Using answerer As New DialogAnswerer(answer, onDialog)
            action()
            Return answerer.Texts
        End Using
    End Function

    ''' <summary>
    ''' The answers for the next message boxes, in order; the texts kept so far are dropped.
    ''' </summary>
    Public Sub Expect(ByVal ParamArray answers As DialogResult())
        Texts.Clear()
        _answers.Clear()
        Array.ForEach(answers, AddressOf _answers.Enqueue)
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible OrElse _handled.Contains(f) Then Continue For
            _handled.Add(f)
            Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If textField Is Nothing AndAlso _onDialog IsNot Nothing Then
                _onDialog(f)
            Else
                Texts.Add(If(textField Is Nothing, f.Text, CStr(textField.GetValue(f))))
                f.DialogResult = If(_answers.Count > 0, _answers.Dequeue(), _defaultAnswer)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class
