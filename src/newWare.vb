''' <summary>
''' A dialog that opens with the first entry of each list selected and SI set to 1, and reports OK
''' to its caller only through the OK button.
''' </summary>
Public Class newWare

    Private Sub newWare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        newWareType.SelectedIndex = 0
        multiRating.SelectedIndex = 0
        SI.Value = 1
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Setting DialogResult before closing lets a caller of ShowDialog tell a confirmed dialog
        ' from a dismissed one.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancle.Click
        ' The dialog closes without setting DialogResult, so the caller never receives OK from
        ' this path.
        Me.Close()
    End Sub

End Class
