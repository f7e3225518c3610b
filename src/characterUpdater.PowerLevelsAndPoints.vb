' Handlers on the character form that change a power's level and add custom skills or
' specializations. Power changes flow through movePowerAttribute, for powers that raise an
' attribute, and spendPowerPoints, which charges the level difference; roundItUpToNearestQuarter
' serves the discount there. The helpers report a refusal by setting the form-level stopHere flag,
' which callers test after each call and clear at the end of each click handler. autoChanged,
' spendingIsChecked and limitsIsChecked let code flip the spending and limits boxes without that
' counting as the user's choice. Adding a skill writes to skillsDT and to skillsDT2, whose rows
' show in skillsDataGrid, and a specialization is placed just below its parent skill.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Reads the selected power row: cell 0 is the name, cell 1 the current level, cell 2 the cost
    ''' per level, and cell 3 says whether it has levels. The new level is entered in changeANumber.
    ''' </summary>
    Private Sub changePowerLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles changePowerLevel.Click
        Dim changePowerForm As New changeANumber

        Dim row As Integer

        If powersDataGrid.SelectedCells.Count.Equals(0) = False Then
            If powersDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                ' Holds the current level while the dialog is open and is cleared at the end of
                ' the handler.
                menuOne.tempChangeHolder = powersDataGrid.SelectedRows(0).Cells(1).Value
                row = powersDataGrid.SelectedCells(0).RowIndex
                If powersDataGrid.Rows(row).Cells(3).Value = "Yes" Then
                    If powersDataGrid.Rows(row).Cells(0).Value = "Magical Power" Then
                        If MsgBox("If you change the level of your Magical Power then all spells you may have choosen so far will be erased.  Click OK to Continue.", MsgBoxStyle.OkCancel, "Warning") = MsgBoxResult.Ok Then
                            ' The spells are erased only once the new level is paid for, so
                            ' cancelling the level dialog or running short of points keeps them.
                            If changePowerForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                                ' Passing the new and old levels at the same per-level cost
                                ' charges only the difference: going from 2 to 3 at 0.5 charges
                                ' 1.5 and refunds 1.0, a net 0.5.
                                spendPowerPoints(changePowerForm.howManyPoints.Value, powersDataGrid.Rows(row).Cells(1).Value, powersDataGrid.Rows(row).Cells(2).Value)
                                If stopHere = False Then
                                    spellsDT2.Clear()
                                    totalMagicPointsSpent = 0
                                    powersDataGrid.Rows(row).Cells(1).Value = changePowerForm.howManyPoints.Value
                                    ' Spell points are six per level, so level 3 gives 18, and
                                    ' adeptMagic shows the level itself.
                                    spellPoints.Text = (changePowerForm.howManyPoints.Value * 6)
                                    adeptMagic.Text = changePowerForm.howManyPoints.Value
                                End If
                            End If
                        End If
                    Else
                        If changePowerForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                            ' The attribute is checked and moved before the charge, and moved back
                            ' when the points run short, so a refusal changes nothing.
                            movePowerAttribute(powersDataGrid.Rows(row).Cells(0).Value, changePowerForm.howManyPoints.Value - powersDataGrid.Rows(row).Cells(1).Value)
                            ' stopHere here means the attribute would pass its maximum, so nothing
                            ' was charged and the level stays.
                            If stopHere = False Then
                                spendPowerPoints(changePowerForm.howManyPoints.Value, powersDataGrid.Rows(row).Cells(1).Value, powersDataGrid.Rows(row).Cells(2).Value)
                                If stopHere = False Then
                                    powersDataGrid.Rows(row).Cells(1).Value = changePowerForm.howManyPoints.Value
                                Else
                                    ' Cell 1 still holds the old level, so old minus new exactly
                                    ' reverses the move made before the charge.
                                    movePowerAttribute(powersDataGrid.Rows(row).Cells(0).Value, powersDataGrid.Rows(row).Cells(1).Value - changePowerForm.howManyPoints.Value)
                                End If
                            End If
                        End If
                    End If
                Else
                    ' Any cell 3 value other than "Yes" marks a power without levels.
                    MsgBox("You either have this power, or you don't - it doesn't come in levels.", MsgBoxStyle.Exclamation, "Warning")
                End If
            Else
                MsgBox("Please first select a power.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else
            MsgBox("Please first select a power.", MsgBoxStyle.Exclamation, "Warning")
        End If

        ' stopHere belongs to the form and is set by the helpers, so clearing it here keeps one
        ' refusal from blocking the next action.
        stopHere = False
        changePowerForm.Dispose()
        menuOne.tempChangeHolder = Nothing

    End Sub

    ''' <summary>
    ''' Moves the attribute that Improved Body, Quickness or Strength (or its animal form) raises by
    ''' the levels added, or taken off when negative: Value and Minimum, as buying the power does.
    ''' Past the attribute's maximum it refuses as buying does and sets stopHere.
    ''' </summary>
    Sub movePowerAttribute(ByVal power As String, ByVal levels As Integer)
        ' A power whose name matches none below leaves attribute Nothing, so the method does
        ' nothing and stopHere is untouched.
        Dim attribute As NumericUpDown = Nothing
        Dim max As Integer
        If power = "Improved Body" Then attribute = bodyNat : max = bodyMax
        If power = "Improved Quickness" Then attribute = quickNat : max = quickMax
        If power = "Improved Strength" Then attribute = strNat : max = strMax
        If power = "Improved Body (Animal)" Then attribute = animalBodyNat : max = animalBodyMax
        If power = "Improved Quickness (Animal)" Then attribute = animalQuickNat : max = animalQuickMax
        If power = "Improved Strength (Animal)" Then attribute = animalStrNat : max = animalStrMax
        ' Example: Improved Strength going from 1 to 3 passes levels 2. With strNat at 4 and
        ' strMax 6, 6 is not over 6 and the move goes through; with strNat at 5 it is refused.
        ' Lowering from a legal value never trips this.
        If attribute IsNot Nothing AndAlso attribute.Value + levels > max Then
            ' Split(" ")(1) takes the word after "Improved", so "Improved Body (Animal)" is
            ' reported as the Animal Body attribute.
            MsgBox("You have reached your " & If(power.EndsWith("(Animal)"), "Animal ", "") & power.Split(" ")(1) & " attribute's maximum limit.", _
            MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
            stopHere = True
        ElseIf attribute IsNot Nothing Then
            ' With autoChanged set, spendingCheckBox_CheckedChanged ignores the unchecking and
            ' rechecking below, so the OFF counter, wasSpendingTurnedOff and spendingIsChecked
            ' keep the user's own state.
            autoChanged = True
            spendingCheckBox.Checked = False
            limitsCheckBox.Checked = False
            ' Value goes up before Minimum and Minimum down before Value, so Value is never under
            ' Minimum.
            If levels > 0 Then attribute.Value = attribute.Value + levels
            attribute.Minimum = attribute.Minimum + levels
            If levels < 0 Then attribute.Value = attribute.Value + levels
            ' The boxes are restored from the saved flags, not from what they showed before the
            ' move.
            If spendingIsChecked = True Then
                spendingCheckBox.Checked = True
            End If
            If limitsIsChecked = True Then
                limitsCheckBox.Checked = True
            End If
            autoChanged = False
        End If
    End Sub

    ''' <summary>
    ''' Maps an amount onto a quarter step by fixed cut-offs: 1.125 gives 1.25 and 0.3 gives 0.5.
    ''' The cut-offs before whole numbers sit at .1, so 2.05 gives 2. Anything under 0.26, zero and
    ''' negatives included, gives 0.25, and 5.76 or more comes back unchanged.
    ''' </summary>
    Function roundItUpToNearestQuarter(ByVal newAmount As Double) As Double
        If newAmount < 0.26 Then
            newAmount = 0.25
        Else
            If newAmount < 0.51 Then
                newAmount = 0.5
            Else
                If newAmount < 0.76 Then
                    newAmount = 0.75
                Else
                    If newAmount < 1.1 Then
                        newAmount = 1
                    Else
                        If newAmount < 1.26 Then
                            newAmount = 1.25
                        Else
                            If newAmount < 1.51 Then
                                newAmount = 1.5
                            Else
                                If newAmount < 1.76 Then
                                    newAmount = 1.75
                                Else
                                    If newAmount < 2.1 Then
                                        newAmount = 2
                                    Else
                                        If newAmount < 2.26 Then
                                            newAmount = 2.25
                                        Else
                                            If newAmount < 2.51 Then
                                                newAmount = 2.5
                                            Else
                                                If newAmount < 2.76 Then
                                                    newAmount = 2.75
                                                Else
                                                    If newAmount < 3.1 Then
                                                        newAmount = 3
                                                    Else
                                                        If newAmount < 3.26 Then
                                                            newAmount = 3.25
                                                        Else
                                                            If newAmount < 3.51 Then
                                                                newAmount = 3.5
                                                            Else
                                                                If newAmount < 3.76 Then
                                                                    newAmount = 3.75
                                                                Else
                                                                    If newAmount < 4.1 Then
                                                                        newAmount = 4
                                                                    Else
                                                                        If newAmount < 4.26 Then
                                                                            newAmount = 4.25
                                                                        Else
                                                                            If newAmount < 4.51 Then
                                                                                newAmount = 4.5
                                                                            Else
                                                                                If newAmount < 4.76 Then
                                                                                    newAmount = 4.75
                                                                                Else
                                                                                    If newAmount < 5.1 Then
                                                                                        newAmount = 5
                                                                                    Else
                                                                                        If newAmount < 5.26 Then
                                                                                            newAmount = 5.25
                                                                                        Else
                                                                                            If newAmount < 5.51 Then
                                                                                                newAmount = 5.5
                                                                                            Else
                                                                                                If newAmount < 5.76 Then
                                                                                                    newAmount = 5.75
                                                                                                End If
                                                                                            End If
                                                                                        End If
                                                                                    End If
                                                                                End If
                                                                            End If
                                                                        End If
                                                                    End If
                                                                End If
                                                            End If
                                                        End If
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        Return newAmount
    End Function

    ''' <summary>
    ''' Charges amount levels and refunds spendBack levels, both times muliplier, against
    ''' PowerPoints. With spending off it does nothing and leaves stopHere False, so the caller's
    ''' change goes through without cost. Running short sets stopHere and changes no points.
    ''' </summary>
    Sub spendPowerPoints(ByVal amount As Integer, ByVal spendBack As Double, ByVal muliplier As Double)

        Dim howManyPoints As Double
        Dim toBeAdded As Double

        If spendingCheckBox.Checked = True Then
            howManyPoints = amount * muliplier
            toBeAdded = spendBack * muliplier
            ' The discount applies only to a positive new level: 3 levels at 0.5 is 1.5, times
            ' 0.75 is 1.125, rounded to 1.25. The refund of the old level is never discounted.
            If amount > 0 Then
                If geasaUsedToBuyPower = True Then
                    howManyPoints = howManyPoints * 0.75
                    howManyPoints = roundItUpToNearestQuarter(howManyPoints)
                End If
            End If
            ' The refund counts before the charge, so with 0.25 left, going from 2 to 3 at 0.5
            ' (net 0.5) is refused, while any change that nets zero or less passes.
            If (PowerPoints.Text + toBeAdded) - howManyPoints < 0 Then
                MsgBox("You don't have that many points left to spend.", MsgBoxStyle.Exclamation, "Warning")
                stopHere = True
            Else
                PowerPoints.Text = PowerPoints.Text + toBeAdded - howManyPoints
                ' The running total moves by the same net amount that PowerPoints loses.
                totalPowerPointsSpent = totalPowerPointsSpent + howManyPoints - toBeAdded
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only user toggles count: while autoChanged is set, the box flips without touching its text,
    ''' the counter or spendingIsChecked.
    ''' </summary>
    Private Sub spendingCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spendingCheckBox.CheckedChanged
        If spendingCheckBox.Checked = False Then
            If autoChanged = False Then
                wasSpendingTurnedOff = "Yes"
                spendingCheckBox.Text = "Spending: OFF"
                ' Counts each time the user turns spending off.
                howManyTimesSpendingTurnedOff += 1
                spendingIsChecked = False
            End If
        Else
            If autoChanged = False Then
                spendingCheckBox.Text = "Spending: ON"
                spendingIsChecked = True
            End If

        End If
    End Sub

    ''' <summary>
    ''' Shows newSkill and, when the entry passes validation, adds a custom Active, Knowledge or
    ''' Language skill, or a specialization of the selected skill. Refusals go through stopHere, and
    ''' isASpecial and stopHere are cleared at the end either way.
    ''' </summary>
    Private Sub addNewSkillBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addNewSkillBtn.Click
        Dim newSkillForm As New newSkill
        Dim addNewSkill As DataRow = skillsDT.NewRow
        Dim addNewSkillTwo As DataRow = skillsDT2.NewRow
        Dim row As Integer

        ' Before the dialog opens, menuOne.isASpecial is set when the selected row or the one
        ' below it is a Specialization, or, with nothing selected, when the last grid row is one.
        If skillsDT2.Rows.Count <> 0 Then
            If skillsDataGrid.SelectedCells.Count <> 0 Then
                ' The grid's last row is skipped here because index + 1 would run past the end.
                If skillsDataGrid.SelectedRows(0).Index <> skillsDataGrid.RowCount - 1 Then
                    If skillsDataGrid.Rows(skillsDataGrid.SelectedCells(0).RowIndex + 1).Cells(1).Value = "Specialization" Or skillsDataGrid.Rows(skillsDataGrid.SelectedCells(0).RowIndex).Cells(1).Value = "Specialization" Then
                        menuOne.isASpecial = True
                    End If
                End If
            Else
                If skillsDataGrid.Rows(skillsDataGrid.RowCount - 1).Cells(1).Value = "Specialization" Then
                    menuOne.isASpecial = True
                End If
            End If
        End If

        If newSkillForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If newSkillForm.newSkillTypeComBox.SelectedItem <> Nothing Then
                If newSkillForm.newSkillTypeComBox.SelectedItem <> "Specialization" Then
                    ' Comparing a number with Nothing compares it with zero, so a level of 0
                    ' counts as an empty field. The empty Then branch is the accepted case.
                    If newSkillForm.newSkillNameTextBox.Text <> Nothing And newSkillForm.newSkillTypeComBox.SelectedItem <> Nothing And newSkillForm.newSkillLevel.Value <> Nothing And newSkillForm.newSkillLAComBox.SelectedItem <> Nothing Then
                    Else
                        MsgBox("All fields must have a value - your custom skill was not accepted.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                    End If
                Else
                    If skillsDataGrid.SelectedCells.Count.Equals(0) = False Then
                        If skillsDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                            If newSkillForm.newSkillNameTextBox.Text <> Nothing And newSkillForm.newSkillTypeComBox.SelectedItem <> Nothing And newSkillForm.newSkillLevel.Value <> Nothing Then
                                ' Making a specialization takes one point from the parent skill,
                                ' so a rating of 1 is refused.
                                If skillsDataGrid.SelectedRows(0).Cells(2).Value = 1 Then
                                    MsgBox("You cannot specialize in this skill - it's rating is too low.", MsgBoxStyle.Exclamation, "Warning")
                                    stopHere = True
                                End If
                            Else
                                MsgBox("All fields must have a value - your custom specialization was not accepted.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        Else
                            MsgBox("You must first select a skill to specialize in.", MsgBoxStyle.Exclamation, "Warning")
                            stopHere = True
                        End If
                    Else
                        MsgBox("You must first select a skill to specialize in.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                    End If
                End If
            Else
                MsgBox("All fields must have a value - your custom skill/specialization was not accepted.", MsgBoxStyle.Exclamation, "Warning")
                stopHere = True
            End If

            If stopHere = False Then

                ' The name is checked against skillsDT, not against the grid's skillsDT2.
                For Each skillsDR In skillsDT.Rows
                    If skillsDR(0) = newSkillForm.newSkillNameTextBox.Text Then
                        MsgBox("A skill with that name already exists...please check for it in one of the skill drop-down boxes.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                    End If
                Next
            End If
            If stopHere = False Then
                addNewSkill(0) = newSkillForm.newSkillNameTextBox.Text
                addNewSkill(1) = newSkillForm.newSkillTypeComBox.SelectedItem
                addNewSkill(2) = newSkillForm.newSkillLevel.Value
                addNewSkill(4) = newSkillForm.bookTextBox.Text
                If newSkillForm.newSkillTypeComBox.SelectedItem = "Specialization" Then
                    addNewSkill(3) = ""
                    ' The specialization rates one above its parent and the parent drops by one: a
                    ' skill at 4 becomes 3, with a specialization at 5.
                    addNewSkill(2) = skillsDataGrid.SelectedRows(0).Cells(2).Value - (-1)
                    skillsDataGrid.SelectedRows(0).Cells(2).Value -= 1
                    If skillsDataGrid.Rows.Count > 2 Then
                        ' A named row below the selection means the specialization goes in the
                        ' middle, so skillsDT2 is rebuilt in order; this relies on grid row i
                        ' matching skillsDT2 row i.
                        If skillsDataGrid.Rows(skillsDataGrid.SelectedCells(0).RowIndex + 1).Cells(0).Value <> Nothing Then
                            row = skillsDataGrid.SelectedCells(0).RowIndex
                            Dim newSkillDB As New DataTable
                            Dim i As Integer = 0
                            newSkillDB.Columns.Add("name")
                            newSkillDB.Columns.Add("type")
                            newSkillDB.Columns.Add("level")
                            newSkillDB.Columns.Add("linkAtt")
                            newSkillDB.Columns.Add("book")
                            Dim addNewSkillToDB As DataRow
                            For i = 0 To row
                                addNewSkillToDB = newSkillDB.NewRow
                                addNewSkillToDB.ItemArray = skillsDT2.Rows(i).ItemArray
                                newSkillDB.Rows.Add(addNewSkillToDB)
                            Next
                            addNewSkillToDB = newSkillDB.NewRow
                            addNewSkillToDB.ItemArray = addNewSkill.ItemArray
                            newSkillDB.Rows.Add(addNewSkillToDB)
                            ' After the first loop i is row + 1, so copying resumes just after the
                            ' selected row and runs to the last data row. Example: with 4 data
                            ' rows and row 1 selected, the order becomes 0, 1, new, 2, 3.
                            For i = i To skillsDataGrid.Rows.Count - 2
                                addNewSkillToDB = newSkillDB.NewRow
                                addNewSkillToDB.ItemArray = skillsDT2.Rows(i).ItemArray
                                newSkillDB.Rows.Add(addNewSkillToDB)
                            Next
                            skillsDT2.Clear()
                            For i = 0 To newSkillDB.Rows.Count - 1
                                addNewSkillToDB = skillsDT2.NewRow
                                addNewSkillToDB.ItemArray = newSkillDB.Rows(i).ItemArray
                                skillsDT2.Rows.Add(addNewSkillToDB)
                            Next
                            skillsDataGrid.ClearSelection()
                            ' row + 1 is where the new specialization landed.
                            skillsDataGrid.Rows(row + 1).Selected = True
                        Else
                            ' A DataRow belongs to the table that created it, so its values are
                            ' copied into a row of skillsDT2 instead of adding addNewSkill itself.
                            addNewSkillTwo.ItemArray = addNewSkill.ItemArray
                            skillsDT2.Rows.Add(addNewSkillTwo)
                            skillsDataGrid.ClearSelection()
                            ' Rows.Count - 2 is the row just appended, because the grid holds one
                            ' more row after the data.
                            skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                        End If

                    Else
                        addNewSkillTwo.ItemArray = addNewSkill.ItemArray
                        skillsDT2.Rows.Add(addNewSkillTwo)
                        skillsDataGrid.ClearSelection()
                        skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                    End If
                Else
                    addNewSkill(3) = newSkillForm.newSkillLAComBox.SelectedItem
                    Dim placeToTheRight As Integer

                    If newSkillForm.newSkillTypeComBox.SelectedItem = "Active" Then
                        ' In this branch only Active skills are charged, through spendKarmaOne
                        ' with the place from checkSkills; Knowledge asks first, and Language is
                        ' added without a charge.
                        placeToTheRight = checkSkills(newSkillForm.newSkillLAComBox.SelectedItem)
                        spendKarmaOne(newSkillForm.newSkillLevel.Value, 0, "skill", placeToTheRight)
                        skillsDT.Rows.Add(addNewSkill)
                        populateSkills(addNewSkill(1), False)
                    End If
                    If newSkillForm.newSkillTypeComBox.SelectedItem = "Knowledge" Then
                        If MsgBox("Do you want me to learn this knowledge skill?", MsgBoxStyle.YesNo, "Learn?") = MsgBoxResult.Yes Then
                            skillsDT.Rows.Add(addNewSkill)
                            populateSkills(addNewSkill(1), False)
                        End If
                    End If
                    If newSkillForm.newSkillTypeComBox.SelectedItem = "Language" Then
                        skillsDT.Rows.Add(addNewSkill)
                        populateSkills(addNewSkill(1), False)
                    End If
                    ' skillsDT2 and the grid get the row only while stopHere is still False.
                    If stopHere = False Then
                        addNewSkillTwo.ItemArray = addNewSkill.ItemArray
                        skillsDT2.Rows.Add(addNewSkillTwo)
                        skillsDataGrid.ClearSelection()
                        skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                    End If
                End If
                ' Every grid row whose type is Specialization or Maneuver ends up light gray; the
                ' outer loop only finds which of the two types are present.
                If skillsDataGrid.Rows.Count > 2 Then
                    For Each skillsDR In skillsDT2.Rows
                        If skillsDR(1) = "Specialization" Or skillsDR(1) = "Maneuver" Then
                            Dim k As Integer = 0
                            For k = 0 To skillsDataGrid.Rows.Count - 2
                                If skillsDR(1) = skillsDataGrid.Rows(k).Cells(1).Value Then
                                    skillsDataGrid.Rows(k).DefaultCellStyle.BackColor = Color.LightGray
                                End If
                            Next
                        End If
                    Next
                End If
            End If
        End If
        menuOne.isASpecial = False
        stopHere = False
        newSkillForm.Dispose()
    End Sub

End Class
