''' <summary>
''' Dialog for entering a new spell: the level starts at 1, a drain-level choice of "Other" reveals
''' a free-text box, and OK closes with an OK result while Cancel closes without setting one.
''' </summary>
Public Class newSpell

    Private Sub newSpell_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        newSpellLevel.Value = 1
        newSpellOtherDLTextBox.Visible = False
    End Sub

    Private Sub Ok1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancle1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancle1.Click
        Me.Close()
    End Sub

    Private Sub newSpellDrainLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newSpellDrainLevel.SelectionChangeCommitted
        ' Hide first, so moving away from "Other" hides the box again.
        newSpellOtherDLTextBox.Visible = False
        If newSpellDrainLevel.SelectedItem = "Other" Then
            newSpellOtherDLTextBox.Visible = True
        End If
    End Sub
End Class
