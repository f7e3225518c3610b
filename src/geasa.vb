Public Class geasa

    ''' <summary>
    ''' The character form reuses this default instance, so the last geas is cleared on every
    ''' show.
    ''' </summary>
    Private Sub geasa_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            TextBox1.Text = ""
            OK.Enabled = False
            TextBox1.Select()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' A geas needs a description; the caller stores the text as it is.
        OK.Enabled = TextBox1.Text.Trim <> ""
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
