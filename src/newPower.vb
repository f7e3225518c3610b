''' <summary>
''' Dialog for entering a new power that returns OK only through Ok1, and shows the level field only
''' when the selected purchase option needs one.
''' </summary>
Public Class newPower

    Private Sub newPower_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Selecting the first item raises SelectedIndexChanged, so the level field's visibility is
        ' set before the user interacts.
        newPowerLSComBox.SelectedIndex = 0
    End Sub

    Private Sub Ok1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancle1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancle1.Click
        Me.Close()
    End Sub

    Private Sub newPowerLSComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newPowerLSComBox.SelectedIndexChanged
        ' This is an exact text match, so every other item shows the level field.
        If newPowerLSComBox.SelectedItem = "Once you buy it you have it." Then
            Label3.Visible = False
            newPowerLevelTextBox.Visible = False
        Else
            Label3.Visible = True
            newPowerLevelTextBox.Visible = True
        End If
    End Sub
End Class
