Public Class pickRacialFlaw

    ''' <summary>
    ''' "ghoul" offers the two Sensitive System flaws, the only ones the ghoul clean-up in the
    ''' character form knows how to take back. The list is filled again on every show.
    ''' </summary>
    Private Sub pickRacialFlaw_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ghoulAdditionalFlaw.Items.Clear()
            If menuOne.albinoOrSS = "ghoul" Then
                ghoulAdditionalFlaw.Items.Add("Sensitive System Non-Magical")
                ghoulAdditionalFlaw.Items.Add("Sensitive System Magical")
                ghoulAdditionalFlaw.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
