Public Class getSpiritStats

    ''' <summary>
    ''' The GM console and the character form share this default instance, so the name and both
    ''' numbers are cleared on every show.
    ''' </summary>
    Private Sub getSpiritStats_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            nameOFSpirit.Text = ""
            forceOfSpirit.Value = 1
            numberOfServices.Value = 0
            OK.Enabled = False
            nameOFSpirit.Select()
        End If
    End Sub

    Private Sub nameOFSpirit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nameOFSpirit.TextChanged
        ' The name is required: it becomes the spirit's name in play or on the character.
        OK.Enabled = nameOFSpirit.Text.Trim <> ""
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
