Public Class contacts

    ''' <summary>
    ''' Runs on every show: the GM console, magical group and security windows share the default
    ''' instance, so the last name is cleared and the prompt follows tempTypeHolder.
    ''' </summary>
    Private Sub contacts_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Exit Sub
        SStypeName.Text = ""
        Select Case menuOne.tempTypeHolder
            Case "journal"
                Label1.Text = "Name of the new journal:"
            Case "mageGroup"
                Label1.Text = "Name of this magical group:"
            Case "security"
                Label1.Text = "Name of this security system:"
            Case "skill"
                Label1.Text = "Which city or country does this skill cover?"
            Case "spell"
                Label1.Text = "Enter the spell's target (life form, object, race, sense, skill or element):"
            Case "contact"
                Label1.Text = "Name of your contact/enemy:"
            Case Else
                Label1.Text = "Enter a name:"
        End Select
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' In the three file modes the text becomes "Game Master Files\<text>.gmf".
        If menuOne.tempTypeHolder = "journal" Or menuOne.tempTypeHolder = "mageGroup" Or menuOne.tempTypeHolder = "security" Then
            If SStypeName.Text.Trim = "" Then
                MsgBox("Please enter a name.", MsgBoxStyle.Exclamation, "Warning")
                Exit Sub
            End If
            If SStypeName.Text.IndexOfAny(IO.Path.GetInvalidFileNameChars()) >= 0 Then
                MsgBox("A file name cannot contain \ / : * ? "" < > |", MsgBoxStyle.Exclamation, "Warning")
                Exit Sub
            End If
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
