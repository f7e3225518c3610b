''' <summary>
''' Dialog for entering a new skill, offering only Active, Knowledge and Language types when
''' menuOne.isASpecial is set. Each type change resets the level and relays out the form, hiding the
''' level and combo controls for Specialization. Ok1 returns DialogResult OK; Cancle1 just closes.
''' </summary>
Public Class newSkill
    Private Sub newSkill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If menuOne.isASpecial Then
            Me.newSkillTypeComBox.Items.Clear()
            Me.newSkillTypeComBox.Items.Add("Active")
            Me.newSkillTypeComBox.Items.Add("Knowledge")
            Me.newSkillTypeComBox.Items.Add("Language")
        End If
        ' Setting the index raises SelectedIndexChanged, so the layout is applied before the form
        ' first shows.
        Me.newSkillTypeComBox.SelectedIndex = 0
    End Sub

    Private Sub newSkillTypeComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newSkillTypeComBox.SelectedIndexChanged
        Me.Label4.Visible = True
        Me.newSkillLAComBox.Visible = True
        Me.newSkillLevel.Value = 1
        Me.newSkillLevel.Maximum = 6
        If Me.newSkillTypeComBox.SelectedItem = "Language" Or Me.newSkillTypeComBox.SelectedItem = "Knowledge" Then
            ' Index 3 assumes newSkillLAComBox holds at least four items.
            Me.newSkillLAComBox.SelectedIndex = 3
        End If
        If Me.newSkillTypeComBox.SelectedItem = "Specialization" Then
            ' These are re-shown at the top of each type change, so leaving Specialization
            ' restores them.
            Me.Label4.Visible = False
            Me.newSkillLAComBox.Visible = False
            Me.newSkillLevel.Visible = False
            Me.Label3.Visible = False
            ' Each control sits 84 pixels left of its wide-layout spot: 183 becomes 99 and 157
            ' becomes 73.
            Me.Width = 303
            Me.Label6.Left = 99
            Me.bookTextBox.Left = 108
            Me.Ok1.Left = 73
            Me.Cancle1.Left = 152
            Me.Label5.Left = 78
        Else
            Me.newSkillLevel.Visible = True
            Me.Label3.Visible = True
            Me.Width = 477
            Me.Label6.Left = 183
            Me.bookTextBox.Left = 192
            Me.Ok1.Left = 157
            Me.Cancle1.Left = 236
            Me.Label5.Left = 162
        End If
    End Sub

    Private Sub Ok1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancle1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancle1.Click
        ' With no DialogResult set, a modal ShowDialog reports Cancel.
        Me.Close()
    End Sub
End Class
