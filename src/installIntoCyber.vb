''' <summary>
''' Dialog that opens with installComBox on its first item and closes returning OK when OK is
''' clicked.
''' </summary>
Public Class installIntoCyber

    Private Sub installIntoCyber_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        installComBox.SelectedIndex() = 0
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
