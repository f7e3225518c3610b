' Lets the user buy powers from a catalogue (powersDT) into the character's list (powersDT2) and
' remove them again. Each purchase and removal also adjusts the linked state: power points through
' spendPowerPoints, the natural and animal attribute spinners, the reaction and initiative bonus
' from Improved Reflexes, and a Mystic Armor row in menuOne.gearDT2. Both handlers use the
' class-wide stopHere flag to abort part-way and reset it to False at the end, so it never carries
' over between clicks. A purchase is charged first and refunded if a later check fails. Both
' handlers finish with calculate() to refresh derived values.
Imports System.Math
Imports System.IO.StreamReader

Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form


#Region "powers"


    ''' <summary>
    ''' Runs on SelectionChangeCommitted, so it fires only when the user commits a choice in the
    ''' combo box, not when code sets SelectedIndex. One pick adds one row to powersDT2, or adds
    ''' nothing if a check sets stopHere.
    ''' </summary>
    Private Sub powersComBox_SelectedIndexChanged(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles powersComBox.SelectionChangeCommitted

        ' The level dialog is created on every pick, even for single-level powers, and is disposed
        ' once at the end of the handler.
        Dim tempChange As changeANumber = New changeANumber
        ' The new row comes from powersDT2, so it has the target table's schema, and it is filled
        ' from the catalogue row only after the checks pass.
        Dim tempDR As DataRow = powersDT2.NewRow
        ' Every catalogue row is scanned, and only rows whose column 0 matches the selected text
        ' are processed.
        For Each powersDR In powersDT.Rows
            If powersDR(0) = powersComBox.SelectedItem Then

                ' Improved Reflexes is refused when any reaction or initiative booster flag is
                ' already set, including adaptReactionImprovementOnOff, which this handler itself
                ' sets on an earlier reflex purchase. Buying a second level of reflexes on top of
                ' the first is therefore blocked.
                If powersDR.Item(0) = "Improved Reflexes Level 1" _
                Or powersDR.Item(0) = "Improved Reflexes Level 2" _
                Or powersDR.Item(0) = "Improved Reflexes Level 3" Then

                    If (reactEnhance > 0) Or (boostedReflexes = True) Or (adaptReactionImprovementOnOff = True) _
                    Or (wiredReflexes = True) Or (moveByWire = True) _
                    Or (suprathyroid = True) Or (enhancedArticulation = True) _
                    Or (synapticAccelerator = True) Then
                        MsgBox("You already have some sort of reaction or initative booster - you cannot also have the adept power Improved Reflexes.", _
                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                    End If
                End If

                ' Everything below is skipped when the reflex check failed, and control falls
                ' through to the resets after the loop.
                If stopHere = False Then

                    ' Column 0 is the name, 1 the level count, 2 the cost per level, 3 whether the
                    ' power has levels, and 4 is copied into the gear row for Mystic Armor.
                    tempDR.ItemArray = powersDR.ItemArray

                    ' "Yes" in column 3 marks a levelled power: the user picks a level count in
                    ' the dialog. Any other value buys exactly one level in the Else branch.
                    If tempDR.Item(3) = "Yes" Then
                        ' menuOne.tempChangeHolder is set to -1 only while this dialog is in use
                        ' and goes back to 0 after the loop.
                        menuOne.tempChangeHolder = -1
                        ' Cancelling the dialog skips the purchase entirely, so nothing is
                        ' charged.
                        If tempChange.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            ' When the raised natural value would pass the attribute's limit text,
                            ' the cost per level is doubled for every level bought. For example,
                            ' with bodyNat at 5, 2 levels and bodLimit "6", 7 > 6, so a cost of
                            ' 0.5 becomes 1 per level. The comparison converts the Text value
                            ' implicitly.
                            If powersDR.Item(0) = "Improved Body" Then
                                If bodyNat.Value + tempChange.howManyPoints.Value > bodLimit.Text Then
                                    tempDR(2) *= 2
                                End If
                            End If
                            If powersDR.Item(0) = "Improved Quickness" Then
                                If quickNat.Value + tempChange.howManyPoints.Value > quickLimit.Text Then
                                    tempDR(2) *= 2
                                End If
                            End If
                            If powersDR.Item(0) = "Improved Strength" Then
                                If strNat.Value + tempChange.howManyPoints.Value > strLimit.Text Then
                                    tempDR(2) *= 2
                                End If
                            End If

                            ' The animal variants use the same doubling rule against their own
                            ' spinners and limit labels. The shapeshifter check comes later, after
                            ' points have been spent.
                            If powersDR.Item(0) = "Improved Body (Animal)" Then
                                If animalBodyNat.Value + tempChange.howManyPoints.Value > animalBodyLimit.Text Then
                                    tempDR(2) *= 2
                                End If
                            End If
                            If powersDR.Item(0) = "Improved Quickness (Animal)" Then
                                If animalQuickNat.Value + tempChange.howManyPoints.Value > animalQuickLimit.Text Then
                                    tempDR(2) *= 2
                                End If
                            End If
                            If powersDR.Item(0) = "Improved Strength (Animal)" Then
                                If animalStrNat.Value + tempChange.howManyPoints.Value > animalStrLimit.Text Then
                                    tempDR(2) *= 2
                                End If
                            End If

                            ' The spend uses the cost per level before any geas discount. The
                            ' level count goes in the first argument, while refunds elsewhere pass
                            ' it in the second.
                            spendPowerPoints(tempChange.howManyPoints.Value, 0, tempDR(2))
                            ' The row keeps the cost per level as paid, so a geas discount is
                            ' refunded as it was charged.
                            If geasaUsedToBuyPower = True Then tempDR(2) = roundItUpToNearestQuarter(tempChange.howManyPoints.Value * tempDR(2) * 0.75) / tempChange.howManyPoints.Value
                            ' stopHere is tested again after the spend. If it is True here, no row
                            ' is added and no refund call is made on this path.
                            If stopHere = False Then

                                ' Mystic Armor also adds an "Armor" gear row whose third column is
                                ' "0/" followed by the level count, for example "0/3" for three
                                ' levels. removePower_Click looks for this row by name.
                                If powersDR(0) = "Mystic Armor" Then
                                    Dim gearDR As DataRow = menuOne.gearDT2.NewRow
                                    gearDR(0) = "Mystic Armor"
                                    gearDR(1) = ""
                                    gearDR(2) = "0/" & tempChange.howManyPoints.Value.ToString
                                    gearDR(3) = ""
                                    gearDR(4) = 0
                                    gearDR(5) = 0
                                    gearDR(6) = "Armor"
                                    gearDR(7) = ""
                                    gearDR(8) = "No"
                                    gearDR(9) = ""
                                    gearDR(10) = tempDR(4)
                                    menuOne.gearDT2.Rows.Add(gearDR)
                                    gearDataGrid.ClearSelection()
                                    ' The second-to-last grid row is taken as the one just added,
                                    ' with the last row treated as the grid's blank new-entry row.
                                    gearDataGrid.Rows(gearDataGrid.Rows.Count - 2).Cells(1).Selected = True
                                End If

                                ' The attribute is raised only while natural value plus levels
                                ' stays within bodyMax. This hard cap is separate from the
                                ' bodLimit text that only doubles the cost.
                                If powersDR.Item(0) = "Improved Body" Then
                                    If bodyNat.Value + tempChange.howManyPoints.Value <= bodyMax Then
                                        ' autoChanged stays True for the whole change and is
                                        ' cleared last. The spending and limits checkboxes are
                                        ' unticked during the change and re-ticked afterwards from
                                        ' spendingIsChecked and limitsIsChecked.
                                        autoChanged = True
                                        spendingCheckBox.Checked = False
                                        limitsCheckBox.Checked = False
                                        ' Value is raised before Minimum so the spinner's Value is
                                        ' never below a new, higher Minimum. The purchased levels
                                        ' become a floor that the user cannot spin below.
                                        bodyNat.Value = bodyNat.Value + tempChange.howManyPoints.Value
                                        bodyNat.Minimum = bodyNat.Minimum + tempChange.howManyPoints.Value
                                        If spendingIsChecked = True Then
                                            spendingCheckBox.Checked = True
                                        End If
                                        If limitsIsChecked = True Then
                                            limitsCheckBox.Checked = True
                                        End If
                                        autoChanged = False
                                    Else
                                        ' This failure sets stopHere after points were spent,
                                        ' which leads to the refund call at the end of this
                                        ' branch.
                                        MsgBox("You have reached your Body attribute's maximum limit.", _
                                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If

                                If powersDR.Item(0) = "Improved Quickness" Then
                                    If quickNat.Value + tempChange.howManyPoints.Value <= quickMax Then
                                        autoChanged = True
                                        spendingCheckBox.Checked = False
                                        limitsCheckBox.Checked = False
                                        quickNat.Value = quickNat.Value + tempChange.howManyPoints.Value
                                        quickNat.Minimum = quickNat.Minimum + tempChange.howManyPoints.Value
                                        If spendingIsChecked = True Then
                                            spendingCheckBox.Checked = True
                                        End If
                                        If limitsIsChecked = True Then
                                            limitsCheckBox.Checked = True
                                        End If
                                        autoChanged = False
                                    Else
                                        MsgBox("You have reached your Quickness attribute's maximum limit.", _
                                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If

                                If powersDR.Item(0) = "Improved Strength" Then
                                    If strNat.Value + tempChange.howManyPoints.Value <= strMax Then
                                        autoChanged = True
                                        spendingCheckBox.Checked = False
                                        limitsCheckBox.Checked = False
                                        strNat.Value = strNat.Value + tempChange.howManyPoints.Value
                                        strNat.Minimum = strNat.Minimum + tempChange.howManyPoints.Value
                                        If spendingIsChecked = True Then
                                            spendingCheckBox.Checked = True
                                        End If
                                        If limitsIsChecked = True Then
                                            limitsCheckBox.Checked = True
                                        End If
                                        autoChanged = False
                                    Else
                                        MsgBox("You have reached your Strength attribute's maximum limit.", _
                                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If

                                If powersDR.Item(0) = "Improved Body (Animal)" Then
                                    ' The animal attributes may only be raised when the selected
                                    ' race is "Shapeshifter". Otherwise the purchase is refused
                                    ' and refunded like a failed maximum check.
                                    If raceComBox.SelectedItem = "Shapeshifter" Then
                                        If animalBodyNat.Value + tempChange.howManyPoints.Value <= animalBodyMax Then
                                            autoChanged = True
                                            spendingCheckBox.Checked = False
                                            limitsCheckBox.Checked = False
                                            animalBodyNat.Value = animalBodyNat.Value + tempChange.howManyPoints.Value
                                            animalBodyNat.Minimum = animalBodyNat.Minimum + tempChange.howManyPoints.Value
                                            If spendingIsChecked = True Then
                                                spendingCheckBox.Checked = True
                                            End If
                                            If limitsIsChecked = True Then
                                                limitsCheckBox.Checked = True
                                            End If
                                            autoChanged = False
                                        Else
                                            MsgBox("You have reached your Animal Body attribute's maximum limit.", _
                                            MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                        End If
                                    Else
                                        MsgBox("You're not a shapeshifter - duh.", _
                                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If

                                If powersDR.Item(0) = "Improved Quickness (Animal)" Then
                                    If raceComBox.SelectedItem = "Shapeshifter" Then
                                        If animalQuickNat.Value + tempChange.howManyPoints.Value <= animalQuickMax Then
                                            autoChanged = True
                                            spendingCheckBox.Checked = False
                                            limitsCheckBox.Checked = False
                                            animalQuickNat.Value = animalQuickNat.Value + tempChange.howManyPoints.Value
                                            animalQuickNat.Minimum = animalQuickNat.Minimum + tempChange.howManyPoints.Value
                                            If spendingIsChecked = True Then
                                                spendingCheckBox.Checked = True
                                            End If
                                            If limitsIsChecked = True Then
                                                limitsCheckBox.Checked = True
                                            End If
                                            autoChanged = False
                                        Else
                                            MsgBox("You have reached your Animal Quickness attribute's maximum limit.", _
                                            MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                        End If
                                    Else
                                        MsgBox("You're not a shapeshifter - duh.", _
                                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If

                                If powersDR.Item(0) = "Improved Strength (Animal)" Then
                                    If raceComBox.SelectedItem = "Shapeshifter" Then
                                        If animalStrNat.Value + tempChange.howManyPoints.Value <= animalStrMax Then
                                            autoChanged = True
                                            spendingCheckBox.Checked = False
                                            limitsCheckBox.Checked = False
                                            animalStrNat.Value = animalStrNat.Value + tempChange.howManyPoints.Value
                                            animalStrNat.Minimum = animalStrNat.Minimum + tempChange.howManyPoints.Value
                                            If spendingIsChecked = True Then
                                                spendingCheckBox.Checked = True
                                            End If
                                            If limitsIsChecked = True Then
                                                limitsCheckBox.Checked = True
                                            End If
                                            autoChanged = False
                                        Else
                                            MsgBox("You have reached your Animal Strength attribute's maximum limit.", _
                                            MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                        End If
                                    Else
                                        MsgBox("You're not a shapeshifter - duh.", _
                                        MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If

                                ' The level count is written into column 1 only at this point, so
                                ' a stored row always records the levels actually bought.
                                If stopHere = False Then
                                    tempDR(1) = tempChange.howManyPoints.Value
                                    powersDT2.Rows.Add(tempDR)
                                    powersDataGrid.ClearSelection()
                                    powersDataGrid.Rows(powersDataGrid.Rows.Count - 2).Cells(0).Selected = True
                                Else
                                    ' Undoes the spend for a purchase refused by an attribute
                                    ' check, using tempDR(2) as it stands at this point, which
                                    ' includes any geas adjustment.
                                    spendPowerPoints(0, tempChange.howManyPoints.Value, tempDR(2))
                                End If

                            End If

                        End If
                    Else
                        ' A power without levels is charged exactly one level at its catalogue
                        ' cost.
                        spendPowerPoints(1, 0, tempDR(2))
                        ' With a geas, the stored cost is 75% of the catalogue cost, passed
                        ' through roundItUpToNearestQuarter. For example, a cost of 1 gives 0.75
                        ' before rounding.
                        If geasaUsedToBuyPower = True Then tempDR(2) = roundItUpToNearestQuarter(tempDR(2) * 0.75)

                        ' Only a stopHere already set, by the reflex check or by spendPowerPoints,
                        ' can stop a single-level purchase, and this path has no refund call.
                        If stopHere = False Then

                            ' Each reflex level adds twice its number to adaptReactionImprovement
                            ' and its number to the initiative text, so level 2 gives +4 and +2.
                            ' removePower_Click subtracts the same amounts.
                            If powersDR(0) = "Improved Reflexes Level 1" Then
                                adaptReactionImprovementOnOff = True
                                adaptReactionImprovement += 2
                                ' InitNat.Text is read as a number, incremented and written back
                                ' as text through implicit conversion.
                                InitNat.Text = InitNat.Text + 1
                            End If
                            If powersDR(0) = "Improved Reflexes Level 2" Then
                                adaptReactionImprovementOnOff = True
                                adaptReactionImprovement += 4
                                InitNat.Text = InitNat.Text + 2
                            End If
                            If powersDR(0) = "Improved Reflexes Level 3" Then
                                adaptReactionImprovementOnOff = True
                                adaptReactionImprovement += 6
                                InitNat.Text = InitNat.Text + 3
                            End If
                            ' Single-level powers are always stored with a level count of 1, which
                            ' removal later uses as the refund quantity.
                            tempDR(1) = 1
                            powersDT2.Rows.Add(tempDR)
                            powersDataGrid.ClearSelection()
                            powersDataGrid.Rows(powersDataGrid.Rows.Count - 2).Cells(0).Selected = True
                        End If

                    End If

                End If
            End If
        Next
        ' Resetting here clears a refusal from this pick so the next selection starts unblocked.
        stopHere = False
        ' The geas checkbox is cleared after every pick, whether the purchase succeeded or not, so
        ' a geas has to be ticked again for each purchase.
        buyGeasPowerCheckBox.Checked = False
        ' Disposing here is the single cleanup for the dialog created at the top, including when
        ' it was never shown.
        tempChange.Dispose()
        menuOne.tempChangeHolder = 0
        ' Runs after every pick, even a refused one, so derived values always reflect the current
        ' tables and spinners.
        calculate()
        powerToolTips()

    End Sub

    ''' <summary>
    ''' Undoes a purchase made by powersComBox_SelectedIndexChanged. It reverses each side effect by
    ''' the amounts stored in the row: the level count in column 1 and the cost per level in column
    ''' 2.
    ''' </summary>
    Private Sub removePower_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles removePower.Click

        ' With no selected cell there is nothing to remove, and only the message is shown.
        Dim selectedItem As Integer = powersDataGrid.SelectedCells.Count

        If selectedItem.Equals(0) Then
            MsgBox("Please first select a power to remove.", _
            MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
        Else
            ' An empty first cell in the selected row, such as the blank new-entry row, is treated
            ' as nothing selected.
            If powersDataGrid.SelectedRows(0).Cells(0).Value = Nothing Then
                MsgBox("Please first select a power to remove.", _
                MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
            Else
                ' The grid row index is used directly as an index into powersDT2, so this relies
                ' on the grid showing the table's rows in the same order.
                Dim row As Integer = powersDataGrid.SelectedCells(0).RowIndex
                ' Magical Power is refused here, and stopHere skips all later steps, including the
                ' refund.
                If powersDT2.Rows(row)(0) = "Magical Power" Then
                    MsgBox("You cannot remove your Magical Power.", _
                    MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Warning")
                    stopHere = True
                End If
                If stopHere = False Then
                    ' Points are refunded only while the spending checkbox is ticked. The level
                    ' count from cell 1 goes in the second argument, and the stored cost per
                    ' level, already doubled or geas-adjusted, goes in the third.
                    If spendingCheckBox.Checked = True Then
                        spendPowerPoints(0, powersDataGrid.Rows(row).Cells(1).Value, powersDataGrid.Rows(row).Cells(2).Value)
                    End If

                    ' Removes the gear row that the purchase added for Mystic Armor.
                    If powersDT2.Rows(row)(0) = "Mystic Armor" Then
                        Dim row2 As Integer = 0
                        Dim row3 As Integer = -1
                        ' row3 ends up holding the last gear row named "Mystic Armor". For
                        ' example, with matches at indexes 1 and 4, index 4 is removed. The loop
                        ' variable is menuOne.gearDR.
                        For Each menuOne.gearDR In menuOne.gearDT2.Rows
                            If menuOne.gearDR(0) = "Mystic Armor" Then
                                row3 = row2
                            End If
                            row2 += 1
                        Next
                        ' When no armor row is found, row3 stays -1 and nothing in the gear table
                        ' changes.
                        If row3 > -1 Then
                            menuOne.gearDT2.Rows.Remove(menuOne.gearDT2.Rows(row3))
                        End If
                    End If

                    ' The same autoChanged and checkbox bracketing used for purchases is used
                    ' here, undoing the levels stored in column 1.
                    If powersDT2.Rows(row)(0) = "Improved Body" Then
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        limitsCheckBox.Checked = False
                        ' Minimum is lowered before Value because a NumericUpDown rejects a Value
                        ' below its current Minimum. This is the reverse of the order used when
                        ' buying.
                        bodyNat.Minimum = bodyNat.Minimum - powersDT2.Rows(row)(1)
                        bodyNat.Value = bodyNat.Value - powersDT2.Rows(row)(1)
                        If spendingIsChecked = True Then
                            spendingCheckBox.Checked = True
                        End If
                        If limitsIsChecked = True Then
                            limitsCheckBox.Checked = True
                        End If
                        autoChanged = False
                    End If

                    If powersDT2.Rows(row)(0) = "Improved Quickness" Then
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        limitsCheckBox.Checked = False
                        quickNat.Minimum = quickNat.Minimum - powersDT2.Rows(row)(1)
                        quickNat.Value = quickNat.Value - powersDT2.Rows(row)(1)
                        If spendingIsChecked = True Then
                            spendingCheckBox.Checked = True
                        End If
                        If limitsIsChecked = True Then
                            limitsCheckBox.Checked = True
                        End If
                        autoChanged = False
                    End If

                    If powersDT2.Rows(row)(0) = "Improved Strength" Then
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        limitsCheckBox.Checked = False
                        strNat.Minimum = strNat.Minimum - powersDT2.Rows(row)(1)
                        strNat.Value = strNat.Value - powersDT2.Rows(row)(1)
                        If spendingIsChecked = True Then
                            spendingCheckBox.Checked = True
                        End If
                        If limitsIsChecked = True Then
                            limitsCheckBox.Checked = True
                        End If
                        autoChanged = False
                    End If

                    If powersDT2.Rows(row)(0) = "Improved Body (Animal)" Then
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        limitsCheckBox.Checked = False
                        animalBodyNat.Minimum = animalBodyNat.Minimum - powersDT2.Rows(row)(1)
                        animalBodyNat.Value = animalBodyNat.Value - powersDT2.Rows(row)(1)
                        If spendingIsChecked = True Then
                            spendingCheckBox.Checked = True
                        End If
                        If limitsIsChecked = True Then
                            limitsCheckBox.Checked = True
                        End If
                        autoChanged = False
                    End If

                    If powersDT2.Rows(row)(0) = "Improved Quickness (Animal)" Then
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        limitsCheckBox.Checked = False
                        animalQuickNat.Minimum = animalQuickNat.Minimum - powersDT2.Rows(row)(1)
                        animalQuickNat.Value = animalQuickNat.Value - powersDT2.Rows(row)(1)
                        If spendingIsChecked = True Then
                            spendingCheckBox.Checked = True
                        End If
                        If limitsIsChecked = True Then
                            limitsCheckBox.Checked = True
                        End If
                        autoChanged = False
                    End If

                    If powersDT2.Rows(row)(0) = "Improved Strength (Animal)" Then
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        limitsCheckBox.Checked = False
                        animalStrNat.Minimum = animalStrNat.Minimum - powersDT2.Rows(row)(1)
                        animalStrNat.Value = animalStrNat.Value - powersDT2.Rows(row)(1)
                        If spendingIsChecked = True Then
                            spendingCheckBox.Checked = True
                        End If
                        If limitsIsChecked = True Then
                            limitsCheckBox.Checked = True
                        End If
                        autoChanged = False
                    End If

                    ' Subtracts the same reaction and initiative amounts that the purchase added.
                    ' The on/off flag is cleared for any reflex level removed, which lets Improved
                    ' Reflexes be bought again.
                    If powersDT2.Rows(row)(0) = "Improved Reflexes Level 1" Then
                        adaptReactionImprovementOnOff = False
                        adaptReactionImprovement -= 2
                        InitNat.Text = InitNat.Text - 1
                    End If
                    If powersDT2.Rows(row)(0) = "Improved Reflexes Level 2" Then
                        adaptReactionImprovementOnOff = False
                        adaptReactionImprovement -= 4
                        InitNat.Text = InitNat.Text - 2
                    End If
                    If powersDT2.Rows(row)(0) = "Improved Reflexes Level 3" Then
                        adaptReactionImprovementOnOff = False
                        adaptReactionImprovement -= 6
                        InitNat.Text = InitNat.Text - 3
                    End If

                    ' The table row is removed only after all side effects have read its name and
                    ' level count.
                    powersDT2.Rows.Remove(powersDT2.Rows(row))

                    ' The selection moves to the row now at the same index, or to the one above
                    ' when that index is the blank new-entry row. For example, with three powers
                    ' the grid has 4 rows, and removing index 2 leaves 3, so index 2 equals Count
                    ' - 1 and index 1 is selected.
                    If powersDataGrid.Rows.Count > 1 Then
                        If Not row = powersDataGrid.Rows.Count - 1 Then
                            powersDataGrid.Rows(row).Cells(0).Selected = True
                        Else
                            powersDataGrid.Rows(row - 1).Cells(0).Selected = True
                        End If
                    End If

                End If

            End If

        End If

        ' Runs even when nothing was removed, and stopHere is reset afterwards so a Magical Power
        ' refusal does not block later actions.
        calculate()
        stopHere = False

    End Sub

#End Region

End Class
