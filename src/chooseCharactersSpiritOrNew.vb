Public Class chooseCharactersSpiritOrNew

    ''' <summary>
    ''' Button1 returns Yes (a new spirit), Button2 returns No (one of the selected character's
    ''' spirits). With no character selected in the GM console only a new spirit can be chosen.
    ''' </summary>
    Private Sub chooseCharactersSpiritOrNew_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            If gmConsole.PCNPCListView.SelectedItems.Count = 0 Then
                Button2.Text = "Character's Spirit"
                Button2.Enabled = False
            Else
                Button2.Text = gmConsole.PCNPCListView.SelectedItems(0).SubItems(2).Text & "'s Spirit"
                Button2.Enabled = True
            End If
        End If
    End Sub
End Class
