Public Class ecuEssence

    ''' <summary>
    ''' Both numbers start from 0 on every show; the caller reads them through Text.
    ''' </summary>
    Private Sub ecuEssence_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            newCyberECU.Value = 0
            newCyberEssence.Value = 0
            newCyberECU.Select(0, 5)
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
