''' <summary>
''' Modal dialog that opens with three radio buttons preselected, then closes reporting OK or Cancel
''' through DialogResult for the caller to read.
''' </summary>
Public Class initiation

    Private Sub initiation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioButton1.Checked = True
        RadioButton3.Checked = True
        RadioButton5.Checked = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Setting DialogResult before Close lets the code that showed this form receive OK as its
        ' result.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
