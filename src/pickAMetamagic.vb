''' <summary>
''' Confirmation dialog: loading preselects ComboBox1's first entry, and Button1 closes the form
''' with OK so the caller can read the choice.
''' </summary>
Public Class pickAMetamagic

    Private Sub pickAMetamagic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
