''' <summary>
''' Answers the modal windows (dialogs and message boxes) that a handler under test shows, one step each, in order.
''' A window that appears with no step left is closed with Cancel. The text of every window answered is kept in Seen.
''' </summary>
Public Class DialogAnswers
    Implements IDisposable

    Private ReadOnly steps As New Queue(Of Action(Of Form))
    Private ReadOnly answered As New HashSet(Of Form)
    Public ReadOnly Seen As New List(Of String)

    Public Sub New(ParamArray answers() As Action(Of Form))
        For Each answer In answers
            steps.Enqueue(answer)
        Next
        AddHandler Application.Idle, AddressOf answerOpenDialog
    End Sub

    ''' <summary>Presses a button of the window: the one whose DialogResult is the given one.</summary>
    Public Shared Function Press(ByVal result As DialogResult) As Action(Of Form)
        Return Sub(f) f.DialogResult = result
    End Function

    Private Sub answerOpenDialog(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f) Then
                answered.Add(f)
                AddHandler f.FormClosed, AddressOf dialogClosed
                Seen.Add(f.Text & ": " & String.Join(" ", allText(f)))
                If steps.Count > 0 Then steps.Dequeue()(f) Else f.DialogResult = DialogResult.Cancel
                Exit For
            End If
        Next
    End Sub

    Private Sub dialogClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        RemoveHandler DirectCast(sender, Form).FormClosed, AddressOf dialogClosed
        answered.Remove(DirectCast(sender, Form))
    End Sub

    Private Shared Function allText(ByVal c As Control) As IEnumerable(Of String)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(child) {child.Text}.Concat(allText(child)))
    End Function

    Public ReadOnly Property Unused As Integer
        Get
            Return steps.Count
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        RemoveHandler Application.Idle, AddressOf answerOpenDialog
    End Sub
End Class
