Public Class credstickAmount

    ''' <summary>
    ''' Runs on every show. The name box shows only while falseIDOrNot is True, which the caller
    ''' sets for a forged stick alone. The caller checks the amount against the funds and the
    ''' stick's cap, so the box is not capped here.
    ''' </summary>
    Private Sub credstickAmount_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            NumericUpDown1.Value = 0
            TextBox1.Text = ""
            Label2.Visible = menuOne.falseIDOrNot
            TextBox1.Visible = menuOne.falseIDOrNot
            ' Selecting the text lets typed digits replace the starting value.
            NumericUpDown1.Select(0, 5)
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        If menuOne.falseIDOrNot = True And TextBox1.Text.Trim = "" Then
            MsgBox("Please enter the name on this false ID.", MsgBoxStyle.Exclamation, "Warning")
            Exit Sub
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
