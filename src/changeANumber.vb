Public Class changeANumber

    ''' <summary>
    ''' Runs on every show, because callers reuse instances. tempChangeHolder is -1 for a new
    ''' item, which starts at 1; otherwise it is the current level, force or rating. A Read/Write
    ''' row can sit at 0, so the Minimum drops to the passed value, and the Maximum of 20 rises to it.
    ''' </summary>
    Private Sub changeANumber_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            Dim startValue As Integer = menuOne.tempChangeHolder
            If startValue = -1 Then startValue = 1
            howManyPoints.Minimum = Math.Min(1, startValue)
            howManyPoints.Maximum = Math.Max(20, startValue)
            howManyPoints.Value = startValue
            ' Selecting the text lets typed digits replace the starting value.
            howManyPoints.Select(0, 5)
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
