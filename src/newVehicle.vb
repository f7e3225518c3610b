''' <summary>
''' Dialog that preselects defaults on load and reports OK only through the OK button.
''' </summary>
Public Class newVehicle

    Private Sub newVehicle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Type.SelectedIndex = 0
        Me.SI.Value = 1
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancle.Click
        ' Closing a modal form without a DialogResult makes ShowDialog return Cancel.
        Me.Close()
    End Sub
End Class
