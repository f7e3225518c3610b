Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    Private Sub kSkillsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kSkillsComBox.SelectionChangeCommitted
        Dim whatSkill As New changeANumber
        Dim whichContact As New contacts
        Dim newItem As DataRow = skillsDT2.NewRow

        'First, find the skill the user selected, and copy it into the "newItem" row so we have it for later
        For Each skillsDR In skillsDT.Rows
            If skillsDR(0) = kSkillsComBox.SelectedItem Then
                newItem.ItemArray = skillsDR.ItemArray
                ' These knowledge skills need a city or country qualifier from the contacts
                ' dialog. If the dialog is cancelled or left empty, stopHere is set and the skill
                ' is not added.
                If newItem(0) = "Gang Identification by City" Or newItem(0) = "Law by Country" Or newItem(0) = "Mafia-Controled Locations by City" Or newItem(0) = "Politics by Country" Or newItem(0) = "Safehouse Locations by City" Or newItem(0) = "Streets/Neighborhoods by City" Or newItem(0) = "Societies/Cultures by Country" Or newItem(0) = "Languages by Country" Then
                    menuOne.tempTypeHolder = "skill"
                    If whichContact.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        If whichContact.SStypeName.Text <> Nothing Then
                            newItem(0) = newItem(0) + " - " + whichContact.SStypeName.Text
                        Else
                            stopHere = True
                        End If
                    Else
                        stopHere = True
                    End If
                Else
                    newItem(0) = newItem(0)
                End If
                If stopHere = False Then
                    newItem(2) = whatSkill.howManyPoints.Value
                    ' The same -1 marker the language path sets is placed in tempChangeHolder
                    ' before changeANumber opens.
                    menuOne.tempChangeHolder = -1

                    'Then, find the level the user wants it to be
                    If whatSkill.ShowDialog = Windows.Forms.DialogResult.OK Then
                        newItem(2) = whatSkill.howManyPoints.Value

                        'Last but not least, if the user both wanted it at a certain level and did not cancel, add it to the "spent skills" list
                        If stopHere = False Then
                            skillsDT2.Rows.Add(newItem)
                            ' The last grid row is treated as the blank entry row, so Count - 2 is
                            ' the row just added.
                            skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                        End If
                    End If
                End If
            End If

        Next
        ' Rows whose type is Specialization or Maneuver are shaded grey. The last grid row is
        ' skipped, and the check only runs once more than two grid rows exist.
        If skillsDataGrid.Rows.Count > 2 Then
            For Each checkedItem As DataRow In skillsDT2.Rows
                If checkedItem(1) = "Specialization" Or checkedItem(1) = "Maneuver" Then
                    Dim counter As Integer = 0
                    For counter = 0 To skillsDataGrid.Rows.Count - 2
                        If checkedItem(1) = skillsDataGrid.Rows(counter).Cells(1).Value Then
                            skillsDataGrid.Rows(counter).DefaultCellStyle.BackColor = Color.LightGray
                        End If
                    Next
                End If
            Next
        End If

        ' stopHere is shared by every handler, so it is reset here, or the next action would be
        ' blocked.
        stopHere = False

        whatSkill.Dispose()
        whichContact.Dispose()
        ' The shared menuOne holders are cleared so later dialogs do not read this action's
        ' values.
        menuOne.tempTypeHolder = Nothing
        menuOne.tempChangeHolder = 0

        Call skillToolTips()
    End Sub

    Private Sub lSkillsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lSkillscomBox.SelectionChangeCommitted
        Dim whatSkill As New changeANumber
        Dim newItem As DataRow = skillsDT2.NewRow
        Dim readItem As DataRow = skillsDT2.NewRow  'whether it's native (Read/Write) or bought (Language)
        ' uncursed blocks the add when set.
        Dim uncursed As Boolean = False         'set when an uneducated character already has a language

        'This block is preventing the user from adding multiple languages/read-write if they are uneducated
        If uneducated Then
            ' An uneducated character with any Language row already present is blocked from adding
            ' another.
            For Each skillsDR In skillsDT2.Rows
                If skillsDR(1) = "Language" Then
                    uncursed = True
                End If
            Next
        End If

        'OK - what this block does is, is that sets the selected skill as the user wanted and copies it into the "newItem" variable.
        'It also does some juggling, sets the read-write values appropriately and notes whether it's native

        If Not uncursed Then
            For Each skillsDR In skillsDT.Rows
                If skillsDR(0) = lSkillscomBox.SelectedItem Then
                    newItem.ItemArray = skillsDR.ItemArray
                    ' The companion row takes the language name plus " - R/W", the type
                    ' "Read/Write", and columns 3 and 4 of the language.
                    readItem(0) = newItem(0) + " - R/W"
                    readItem(1) = "Read/Write"
                    readItem(3) = newItem(3)
                    readItem(4) = newItem(4)
                    'Bypass the spending screen, means it's a free item
                    menuOne.tempChangeHolder = -1
                    'Then, find the level the user wants it to be

                    If whatSkill.ShowDialog = Windows.Forms.DialogResult.OK Then
                        newItem(2) = whatSkill.howManyPoints.Value
                        ' The Read/Write level is half the language level, rounded down. For
                        ' example, 5 gives 2 and 1 gives 0.
                        readItem(2) = Math.Floor(whatSkill.howManyPoints.Value / 2)

                        'Last but not least, if the user both wanted it at a certain level and did not cancel, add it to the "spent skills" list
                        If stopHere = False Then
                            skillsDT2.Rows.Add(newItem)
                            ' These languages have no written form, so no Read/Write row is added
                            ' for them.
                            If newItem(0) <> "Body Language" And newItem(0) <> "Lip Reading" And newItem(0) <> "Semaphore (Flag Signaling)" And newItem(0) <> "Sign Language" And newItem(0) <> "Smoke Signals" And newItem(0) <> "Hieroglyphics" And newItem(0) <> "Egyptian Spoken Arabic" Then
                                skillsDT2.Rows.Add(readItem)
                            End If
                            skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True

                        End If
                    End If
                End If
            Next

        Else : MsgBox("You are uneducated and therefore...wait...let me talk so you can understand - you dumb...you can only talk in one(1) way.", MsgBoxStyle.Exclamation, "Warning")
        End If
        If skillsDataGrid.Rows.Count > 2 Then
            For Each checkedItem As DataRow In skillsDT2.Rows
                If checkedItem(1) = "Specialization" Or checkedItem(1) = "Maneuver" Then
                    Dim counter As Integer = 0
                    For counter = 0 To skillsDataGrid.Rows.Count - 2
                        If checkedItem(1) = skillsDataGrid.Rows(counter).Cells(1).Value Then
                            skillsDataGrid.Rows(counter).DefaultCellStyle.BackColor = Color.LightGray
                        End If
                    Next
                End If
            Next
        End If

        stopHere = False

        whatSkill.Dispose()
        menuOne.tempChangeHolder = 0
        Call skillToolTips()
    End Sub

    Private Sub changeLevel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles changeLevel.Click
        Dim whatLevel As New changeANumber
        Dim wasItActive As Integer
        Dim catchItHere As Integer
        Dim readWriteExtra As Integer

        If Not skillsDataGrid.SelectedCells.Count().Equals(0) Then
            'These checks are to exclude the readonly skills (Specs, Manuevers, etc.)
            If skillsDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                If skillsDataGrid.SelectedRows(0).Cells(1).Value <> "Specialization" Then
                    If skillsDataGrid.SelectedRows(0).Cells(1).Value <> "Maneuver" Then
                        ' The current level is handed to changeANumber through menuOne before the
                        ' dialog opens.
                        menuOne.tempChangeHolder = skillsDataGrid.SelectedRows(0).Cells(2).Value

                        'Find specific level user wants it to be
                        If whatLevel.ShowDialog = Windows.Forms.DialogResult.OK Then
                            catchItHere = skillsDataGrid.SelectedCells(0).RowIndex
                            If skillsDataGrid.Rows(catchItHere).Cells(1).Value = "Active" Then
                                ' The augmentation bonus of the skill's linked attribute, from
                                ' column 3, is passed to the karma calculation.
                                wasItActive = checkSkills(skillsDataGrid.Rows(catchItHere).Cells(3).Value)
                                spendKarmaOne(whatLevel.howManyPoints.Value, skillsDataGrid.Rows(catchItHere).Cells(2).Value, "skill", wasItActive)
                            End If

                            'Control items here
                            If skillsDataGrid.Rows(catchItHere).Cells(1).Value = "Knowledge" Then

                            End If

                            If skillsDataGrid.Rows(catchItHere).Cells(1).Value = "Language" Or skillsDataGrid.Rows(catchItHere).Cells(1).Value = "Read/Write" Then
                                If skillsDataGrid.Rows(catchItHere).Cells(1).Value = "Language" Then
                                    If skillsDataGrid.Rows(catchItHere + 1).Cells(1).Value = "Read/Write" Then
                                        ' Points bought into Read/Write beyond the free half of
                                        ' the language are kept when the language is relevelled.
                                        ' For example, language 6 with R/W 5 gives 5 - 3 = 2
                                        ' extra, and relevelling the language to 4 sets R/W to 2 +
                                        ' 2 = 4. This relies on the R/W row sitting directly below
                                        ' its language, as the add path places it.
                                        readWriteExtra = skillsDataGrid.Rows(catchItHere + 1).Cells(2).Value - Math.Floor(skillsDataGrid.Rows(catchItHere).Cells(2).Value / 2)
                                        skillsDataGrid.Rows(catchItHere + 1).Cells(2).Value = Math.Floor(whatLevel.howManyPoints.Value / 2) + readWriteExtra
                                    End If

                                End If
                            End If

                            ' The new level is written only if stopHere is still false after the
                            ' charging step.
                            If stopHere = False Then
                                skillsDataGrid.Rows(catchItHere).Cells(2).Value = whatLevel.howManyPoints.Value
                            End If
                            ' stopHere is reset so a refused change does not block the next one.
                            stopHere = False

                        End If
                    End If
                End If
            Else : MsgBox("You have to select a skill first.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else : MsgBox("You have to select a skill first.", MsgBoxStyle.Exclamation, "Warning")
        End If

        whatLevel.Dispose()
        menuOne.tempChangeHolder = 0
    End Sub

    'Checks if modifier is applicable to a skill created by an aug
    Function checkSkills(ByVal selectedSkillsAtt As String) As Integer
        Dim tempAugNumHolder As Integer = 0
        ' Any attribute name not listed here yields a bonus of 0.
        If selectedSkillsAtt = "Body" Then
            tempAugNumHolder = bodyAugNum
        End If
        If selectedSkillsAtt = "Quickness" Then
            tempAugNumHolder = quickAugNum
        End If
        If selectedSkillsAtt = "Strength" Then
            tempAugNumHolder = strAugNum
        End If
        If selectedSkillsAtt = "Charisma" Then
            tempAugNumHolder = charAugNum
        End If
        If selectedSkillsAtt = "Intelligence" Then
            tempAugNumHolder = intelAugNum
        End If
        If selectedSkillsAtt = "Willpower" Then
            tempAugNumHolder = willAugNum
        End If
        If selectedSkillsAtt = "Reaction" Then
            tempAugNumHolder = reactAugNum
        End If

        Return tempAugNumHolder
    End Function

    Private Sub removeSkill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeSkill.Click
        Dim selectedRow As Integer

        If Not skillsDataGrid.SelectedCells.Count() = 0 Then
            If skillsDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                selectedRow = skillsDataGrid.SelectedCells(0).RowIndex

                'This is for karma and/or nuyen returns
                If spendingCheckBox.Checked Then
                    'Control items here (karma)
                    If skillsDataGrid.Rows(selectedRow).Cells(1).Value = "Active" Then
                        Dim wasItActive As Integer = checkSkills(skillsDataGrid.Rows(selectedRow).Cells(3).Value)
                        ' Removing an active skill is charged as a relevel to 0 from its current
                        ' level.
                        spendKarmaOne(0, skillsDataGrid.Rows(selectedRow).Cells(2).Value, "skill", wasItActive)
                    End If

                    'Control items here
                    If skillsDataGrid.Rows(selectedRow).Cells(1).Value = "Knowledge" Then

                    End If
                End If

                    If skillsDataGrid.Rows(selectedRow).Cells(1).Value = "Language" Then
                        Dim temp1 As Integer = Math.Floor(skillsDataGrid.Rows(selectedRow).Cells(2).Value / 2)
                        If skillsDataGrid.Rows(selectedRow + 1).Cells(2).Value > temp1 Then

                        End If

                        If skillsDataGrid.Rows.Count > 1 Then
                            If skillsDataGrid.Rows(selectedRow + 1).Cells(1).Value = "Read/Write" Then
                                ' The R/W row below is removed before the language row itself.
                                ' Removing the language first would shift the R/W row up to the
                                ' selected index.
                                skillsDT2.Rows.Remove(skillsDT2.Rows(skillsDataGrid.SelectedCells(0).RowIndex + 1))
                            End If
                        End If
                    End If

                    If skillsDataGrid.Rows(selectedRow).Cells(1).Value = "Read/Write" Then
                        Dim temp1 As Integer = Math.Floor(skillsDataGrid.Rows(selectedRow - 1).Cells(2).Value / 2)
                        If skillsDataGrid.Rows(selectedRow).Cells(2).Value > temp1 Then

                        End If
                    End If


                ' DT2 rows are looked up by grid row index, so the grid must show skillsDT2 rows
                ' in the same order, with no sorting.
                skillsDT2.Rows.Remove(skillsDT2.Rows(skillsDataGrid.SelectedCells(0).RowIndex))

                If skillsDataGrid.Rows.Count > 1 Then
                    ' After a removal the same index is reselected, or the one above it if the
                    ' removed row was last.
                    If selectedRow <> skillsDataGrid.Rows.Count - 1 Then
                        skillsDataGrid.Rows(selectedRow).Cells(1).Selected = True
                    Else : skillsDataGrid.Rows(selectedRow - 1).Cells(1).Selected = True
                    End If
                End If

            Else : MsgBox("You must first select a skill to remove.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else : MsgBox("You must first select a skill to remove.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    'This code handles tracking the nuyen costs and benefits for whatever you add.
    Sub spendNuyen(ByVal amount As Double, ByVal spendBack As Double, ByVal multiplier As Double, ByVal specialCost As String, ByVal multiplier2 As Double)
        If spendingCheckBox.Checked = True Then

            'Fixes the original amount from affecting SI
            Dim AmountTemp As Double = amount
            Dim SpendBackTemp As Double = spendBack

            'first, if the cost is affected by street index in advance, multiply it here
            If specialCost = "Yes" Then
                ' The special multiplier is applied first and rounded down. The street index is
                ' applied second and rounded up. For example, 999 with multiplier2 0.5 gives 499,
                ' then with SI 1.1 gives 549.
                AmountTemp = Math.Floor(AmountTemp * multiplier2)
                SpendBackTemp = Math.Floor(SpendBackTemp * multiplier2)
            End If


            'Now, multiply the cost by SI
            If SICheckBox.Checked = True Then
                AmountTemp = Math.Ceiling(AmountTemp * multiplier)
                SpendBackTemp = Math.Ceiling(SpendBackTemp * multiplier)

            End If


            ' The purchase is refused if the refund minus the cost would take the credstick below
            ' zero. stopHere tells the caller to abandon the change.
            If selectedCredstickFunds + SpendBackTemp - AmountTemp < 0 Then
                MsgBox("You're broke chummer.", MsgBoxStyle.Exclamation, "Warning")
                stopHere = True
            Else
                'Set figures
                selectedCredstickFunds = selectedCredstickFunds + SpendBackTemp - AmountTemp
                ' The paying stick's Funds cell follows, so re-selecting it keeps what was spent.
                If credstickDataGrid.SelectedRows.Count <> 0 AndAlso credstickDataGrid.SelectedRows(0).DataBoundItem IsNot Nothing Then credstickDataGrid.SelectedRows(0).DataBoundItem.Row(2) = selectedCredstickFunds
                totalNuyenSpent = totalNuyenSpent + AmountTemp - SpendBackTemp
            End If

        Else
            ' With spending untracked, nothing is charged and the item is only flagged as bought
            ' free.
            boughtFree = True

        End If
    End Sub

    'Adds another spellcasting point (for non-priority options; they're included in the costs already)
    Private Sub buySpellPt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buySpellPt.Click
        If limitsCheckBox.Checked = True Then
            ' The 50-point cap is enforced only while creation limits are on. The text is compared
            ' as a number.
            If spellPoints.Text >= 50 Then
                stopHere = True
                MsgBox("You cannot have more than 50 spell points at character creation.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If

        If stopHere = False Then
            ' Each point costs a flat 25000 nuyen with no refund. A multiplier of 1 leaves the
            ' street index step unchanged.
            spendNuyen(25000, 0, 1, "No", 0)

            If stopHere = False Then
                ' Subtracting -1 makes VB convert the text to a number and raises the count by
                ' one. The bought point counts as one spent less, so a recount from Magic keeps it.
                spellPoints.Text = spellPoints.Text - -1
                totalMagicPointsSpent = totalMagicPointsSpent - 1
            End If

        End If
        stopHere = False
        ' boughtFree is cleared so the next purchase starts untracked-free only if spendNuyen sets
        ' it again.
        boughtFree = False
    End Sub

    'Figures how many spellcasting points you have left to spend on spells/spirits (including by getting them back)
    Sub spendSpellPoints(ByVal amount As Integer, ByVal spendBack As Integer)

        If spiritOrSpell <> "Spirit" Then
            If limitsCheckBox.Checked = True Then
                ' The force cap of 6 applies only while creation limits are on and never to
                ' spirits.
                If amount > 6 Then
                    stopHere = True
                End If
            End If
        End If


        If stopHere = False Then

            If spendingCheckBox.Checked = True Then      'Checks for whether or not to track costs (i.e. "already in cost")

                ' For example, 10 points left with amount 4 and spendBack 0 leaves 6. A result
                ' below zero is refused and nothing changes.
                If spellPoints.Text + spendBack - amount < 0 Then
                    MsgBox("You don't have that many points left to spend.", MsgBoxStyle.Exclamation, "Warning")
                    stopHere = True
                Else : spellPoints.Text = spellPoints.Text + spendBack - amount
                    ' totalMagicPointsSpent moves by the same net amount that spellPoints loses.
                    totalMagicPointsSpent = totalMagicPointsSpent + amount - spendBack
                End If
            End If

        Else : MsgBox("You cannot start the game with a spell higher than 6 in force.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    Private Sub spellsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles spellsComBox.SelectionChangeCommitted
        Dim whatSpell As New changeANumber
        Dim whichSpell As New contacts
        Dim newItem As DataRow = spellsDT2.NewRow

        'First, find the spell the user selected, and copy it into the "newItem" row so we have it for later
        For Each spellsDR In spellsDT.Rows
            If spellsDR(0) = spellsComBox.SelectedItem Then
                newItem.ItemArray = spellsDR.ItemArray
                If newItem(0) = "Detect (Life Form)" Or newItem(0) = "Detect (Object)" Or newItem(0) = "Slay (Race)" Or newItem(0) = "Slaughter (Race)" Or newItem(0) = "Wreck (Object)" Or newItem(0) = "Ram (Object)" Or newItem(0) = "Animal (Sense)" Or newItem(0) = "Use (Skill)" Or newItem(0) = "Clean (Element)" Then
                    menuOne.tempTypeHolder = "spell"
                    If whichSpell.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' Unlike the skill path, cancelling the qualifier dialog still adds the
                        ' spell under its unqualified name.
                        newItem(0) = newItem(0) + " - " + whichSpell.SStypeName.Text
                    End If
                End If

                menuOne.tempChangeHolder = -1

                'Then, find the level the user wants it to be
                If whatSpell.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Column 1 holds the spell's force, which is also its spell-point cost.
                    newItem(1) = whatSpell.howManyPoints.Value

                    spendSpellPoints(whatSpell.howManyPoints.Value, 0)

                    'Last but not least, if the user both wanted the spell at a certain level and did not cancel, add it to the "spent spell" list
                    If stopHere = False Then
                        spellsDT2.Rows.Add(newItem)
                        spellsDataGrid.ClearSelection()
                        ' The selection is cleared first, so only the newly added spell stays
                        ' selected.
                        spellsDataGrid.Rows(spellsDataGrid.Rows.Count - 2).Cells(0).Selected = True
                    End If
                End If
            End If

        Next
        stopHere = False

        whatSpell.Dispose()
        whichSpell.Dispose()
        menuOne.tempTypeHolder = Nothing
        menuOne.tempChangeHolder = 0
        Call spellToolTips()
    End Sub
    'Removes a spell
    Private Sub removeSpell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeSpell.Click
        Dim selectedRow As Integer

        If Not spellsDataGrid.SelectedCells.Count() = 0 Then
            If spellsDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                selectedRow = spellsDataGrid.SelectedCells(0).RowIndex
                If spendingCheckBox.Checked = True Then
                    ' The spell's force is refunded as points before the row is removed. Only the
                    ' spendBack argument is non-zero.
                    spendSpellPoints(0, spellsDataGrid.Rows(selectedRow).Cells(1).Value)
                End If
                ' Spell rows are also removed by grid index, so grid order must match spellsDT2.
                spellsDT2.Rows.Remove(spellsDT2.Rows(spellsDataGrid.SelectedCells(0).RowIndex))
                If spellsDataGrid.Rows.Count > 1 Then
                    If selectedRow <> spellsDataGrid.Rows.Count - 1 Then
                        spellsDataGrid.Rows(selectedRow).Cells(0).Selected = True
                    Else : spellsDataGrid.Rows(selectedRow - 1).Cells(0).Selected = True
                    End If
                End If
            Else : MsgBox("There is no spell currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else : MsgBox("There is no spell currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
        End If

    End Sub

End Class
