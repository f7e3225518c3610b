Public Class contacts

    ''' <summary>
    ''' Runs on every show: the GM console, magical group and security windows share the default
    ''' instance, so the last name is cleared and the prompt follows tempTypeHolder.
    ''' </summary>
    Private Sub contacts_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            SStypeName.Text = ""
            Label1.Text = "Enter a name:"
            If menuOne.tempTypeHolder = "journal" Then
                Label1.Text = "Name of the new journal:"
            End If
            If menuOne.tempTypeHolder = "mageGroup" Then
                Label1.Text = "Name of this magical group:"
            End If
            If menuOne.tempTypeHolder = "security" Then
                Label1.Text = "Name of this security system:"
            End If
            If menuOne.tempTypeHolder = "skill" Then
                Label1.Text = "Which city or country does this skill cover?"
            End If
            If menuOne.tempTypeHolder = "spell" Then
                Label1.Text = "Enter the spell's target (life form, object, race, sense, skill or element):"
            End If
            If menuOne.tempTypeHolder = "contact" Then
                Label1.Text = "Name of your contact/enemy:"
            End If
        End If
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
        ' The other modes need a name too: the dialog stays open until one is typed. The contact
        ' mode's caller refuses an empty name with its own message.
        If SStypeName.Text.Trim = "" And menuOne.tempTypeHolder <> "contact" Then Exit Sub
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
