Public Class pickASkill

    ''' <summary>
    ''' Runs on every show, because buyGear reuses the default instance. Lists the skills of
    ''' table "skill" in Stuff.jpf whose type (column 1) is whichTypeOfSkill, by name (column 0).
    ''' </summary>
    Private Sub pickASkill_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            Dim stuffDS As New DataSet
            stuffDS.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Stuff.jpf", XmlReadMode.InferSchema)
            EFSkillComBox.Items.Clear()
            For Each skillsDR As DataRow In stuffDS.Tables("skill").Rows
                If skillsDR.Item(1) = menuOne.whichTypeOfSkill Then
                    EFSkillComBox.Items.Add(skillsDR.Item(0))
                End If
            Next
            If EFSkillComBox.Items.Count > 0 Then
                EFSkillComBox.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
