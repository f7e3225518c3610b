' Handles two buttons on the character form: removing the selected gear item and adding a
' user-defined power. Removing gear calls spendNuyen with the row's cost cells. It then deletes
' one linked row, either the focus weapon from menuOne's weapons table or a matching soft from
' skillsDT2, before deleting the gear row itself and moving the grid selection. Adding a power
' reads a newPower dialog and rejects blank fields or a duplicate name. It then adds the power to
' powersDT for the drop-down, charges it through spendPowerPoints and copies it into powersDT2
' with its level. Both handlers reset a shared flag (boughtFree or stopHere) before they return.
Imports System.Data.OleDb
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only when a cell is selected and the first selected row's first cell has a value;
    ''' otherwise the same warning shows from either check.
    ''' </summary>
    Private Sub removeGear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles removeGear.Click
        If gearDataGrid.SelectedCells.Count.Equals(0) = False Then
            If (gearDataGrid.SelectedRows.Item(0).Cells(0).Value <> Nothing) Then
                Dim selIndex As Integer = gearDataGrid.SelectedCells(0).RowIndex
                ' Armor rows pass a fixed "No" and 0 to spendNuyen in place of cells 8 and 2;
                ' every other type passes those cells, while cells 4 and 5 are passed in both
                ' cases.
                If (gearDataGrid.Rows(selIndex).Cells(6).Value = "Armor") Then
                    spendNuyen(0, gearDataGrid.Rows(selIndex).Cells(4).Value, gearDataGrid.Rows(selIndex).Cells(5).Value, "No", 0)
                Else
                    spendNuyen(0, gearDataGrid.Rows(selIndex).Cells(4).Value, gearDataGrid.Rows(selIndex).Cells(5).Value, gearDataGrid.Rows(selIndex).Cells(8).Value, gearDataGrid.Rows(selIndex).Cells(2).Value)
                End If

                'Gotta check to make sure if this is a weapon that it's the focus, and if so - take it off too    
                If (gearDataGrid.Rows(selIndex).Cells(0).Value = "Focus, Weapon") Then
                    ' counter counts the non-matching rows seen so far, so at the first match
                    ' counter + 1 is that row's index; for rows A, B, Focus the loop leaves
                    ' counter at 1 and deleteLocator at 2. A value of -1 means no match, and
                    ' nothing is removed.
                    Dim counter As Integer = -1
                    Dim deleteLocator As Integer = -1
                    For Each menuOne.weaponsDR In menuOne.weaponsDT2.Rows
                        If menuOne.weaponsDR.Item(0) = whichWeaponIsFocus Then
                            deleteLocator = counter + 1
                        Else
                            counter = counter + 1
                        End If
                    Next
                    ' Removal waits until after the loop because deleting from Rows during For
                    ' Each would invalidate the enumerator.
                    If deleteLocator > -1 Then
                        menuOne.weaponsDT2.Rows.Remove(menuOne.weaponsDT2.Rows(deleteLocator))
                    End If
                End If

                'Gotta remove softs from the skills too!'
                If (gearDataGrid.Rows(selIndex).Cells(0).Value = "Activesoft") Then
                    Dim counter As Integer = -1
                    Dim deleteLocator As Integer = -1
                    ' A skill row matches when column 1 names the soft type and column 0 equals
                    ' the gear row's cell 7; the same index-counting scheme as the focus search
                    ' picks one row to delete.
                    For Each skillsDR In skillsDT2.Rows
                        If skillsDR.Item(1) = "Activesoft" And skillsDR.Item(0) = gearDataGrid.Rows(selIndex).Cells(7).Value Then
                            deleteLocator = counter + 1
                        Else
                            counter = counter + 1
                        End If
                    Next
                    If deleteLocator > -1 Then
                        skillsDT2.Rows.Remove(skillsDT2.Rows(deleteLocator))
                    End If

                End If

                ' Same search and removal for Knowsoft rows.
                If (gearDataGrid.Rows(selIndex).Cells(0).Value = "Knowsoft") Then
                    Dim counter As Integer = -1
                    Dim deleteLocator As Integer = -1
                    For Each skillsDR In skillsDT2.Rows
                        If skillsDR.Item(1) = "Knowsoft" And skillsDR.Item(0) = gearDataGrid.Rows(selIndex).Cells(7).Value Then
                            deleteLocator = counter + 1
                        Else
                            counter = counter + 1
                        End If
                    Next
                    If deleteLocator > -1 Then
                        skillsDT2.Rows.Remove(skillsDT2.Rows(deleteLocator))
                    End If

                End If

                ' Same search and removal for Linguasoft rows.
                If (gearDataGrid.Rows(selIndex).Cells(0).Value = "Linguasoft") Then
                    Dim counter As Integer = -1
                    Dim deleteLocator As Integer = -1
                    For Each skillsDR In skillsDT2.Rows
                        If skillsDR.Item(1) = "Linguasoft" And skillsDR.Item(0) = gearDataGrid.Rows(selIndex).Cells(7).Value Then
                            deleteLocator = counter + 1
                        Else
                            counter = counter + 1
                        End If
                    Next
                    If deleteLocator > -1 Then
                        skillsDT2.Rows.Remove(skillsDT2.Rows(deleteLocator))
                    End If

                End If



                ' The grid's row index is used directly as the gearDT2 index, so grid and table
                ' must list rows in the same order; this runs last because the lookups above still
                ' read cells from the grid row at selIndex.
                menuOne.gearDT2.Rows.Remove(menuOne.gearDT2.Rows(selIndex))

                'Stops them from going out into a highlighted blue space with no data, which can cause runtime crashes!'
                If (gearDataGrid.Rows.Count > 1) Then
                    ' If the removed row was at the last index, step back one; e.g. with rows now
                    ' at indices 0 to 2 and selIndex 2, row 1 is selected instead.
                    If (selIndex <> gearDataGrid.Rows.Count - 1) Then
                        gearDataGrid.Rows(selIndex).Cells(0).Selected = True
                    Else
                        gearDataGrid.Rows(selIndex - 1).Cells(0).Selected = True
                    End If
                End If
            Else
                ' Style 0 + 48 gives an OK button with an exclamation icon.
                MsgBox("There is no piece currently selected for removal.", 0 + 48, "Warning")
            End If
        Else
            MsgBox("There is no piece currently selected for removal.", 0 + 48, "Warning")
        End If
        ' Cleared on every path, warnings included, so the flag never carries into the next
        ' action.
        boughtFree = False

    End Sub

     Private Sub addPower_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles addPower.Click
        ' tempDR and tempDR2 stay detached and join their tables only when the checks below pass.
        Dim myNewPower As New newPower()
        Dim tempDR As DataRow = powersDT.NewRow()
        Dim tempDR2 As DataRow = powersDT2.NewRow()

        ' 1 is DialogResult.OK; cancelling skips straight to the cleanup at the end.
        If myNewPower.ShowDialog() = 1 Then
            ' Any other choice, including no selection, takes the variable-level branch, which
            ' also requires a level.
            If (myNewPower.newPowerLSComBox.SelectedItem = "Once you buy it you have it.") Then
                ' Comparing a String to Nothing treats an empty text box as Nothing, so a blank
                ' name or cost fails; the book field may be blank.
                If (myNewPower.newPowerNameTextBox.Text <> Nothing) And (myNewPower.newPowerCost.Text <> Nothing) Then
                    'Fun stuff here...need to:
                    'a) add it to the powers DT for the combo box
                    'b) add power to the power's own data table so saves can occur
                    'c) charge the character the power points.

                    tempDR.Item(0) = myNewPower.newPowerNameTextBox.Text
                    ' Column 1 holds the level and stays blank in the list table; column 3 flags
                    ' whether the power has variable levels.
                    tempDR.Item(1) = ""
                    tempDR.Item(2) = myNewPower.newPowerCost.Text
                    tempDR.Item(3) = "No"
                    tempDR.Item(4) = myNewPower.bookTextBox.Text


                    ' stopHere is a class field set on any name match; each of the three later
                    ' checks then skips its step, so a duplicate is neither listed, charged nor
                    ' saved.
                    For Each powersDR In powersDT.Rows
                        If powersDR.Item(0) = myNewPower.newPowerNameTextBox.Text Then
                            MsgBox("A power with that name already exists...please check for it in the powers drop-down box.", 0 + 48, "Warning")
                            stopHere = True
                        End If
                    Next

                    If stopHere <> True Then
                        Call powersDT.Rows.Add(tempDR)
                        Call populatePowers()
                    End If

                    If stopHere <> True Then
                        ' A fixed power is charged as level 1 at the entered cost.
                        Call spendPowerPoints(1, 0, myNewPower.newPowerCost.Text)
                    End If

                    If stopHere <> True Then
                        ' Copies the values into powersDT2's own row, then overwrites column 1
                        ' with the level.
                        tempDR2.ItemArray = tempDR.ItemArray
                        tempDR2.Item(1) = 1

                        Call powersDT2.Rows.Add(tempDR2)
                        ' Count - 2 picks the second-to-last grid row, which is the new power when
                        ' the grid ends with one extra empty row; e.g. with 5 rows it selects
                        ' index 3.
                        powersDataGrid.Rows(powersDataGrid.Rows.Count - 2).Cells(1).Selected = True
                    End If

                Else
                    MsgBox("All fields must have a value - your custom power was not accepted.", 0 + 48, "Warning")
                End If
            Else
                'Again - handle the variable cost version...
                If (myNewPower.newPowerNameTextBox.Text <> Nothing) And (myNewPower.newPowerCost.Text <> Nothing) And (myNewPower.newPowerLevelTextBox.Text <> Nothing) Then
                    'Fun stuff here...need to:
                    'a) add it to the powers DT for the combo box
                    'b) add power to the power's own data table so saves can occur
                    'c) charge the character the power points.

                    tempDR.Item(0) = myNewPower.newPowerNameTextBox.Text
                    tempDR.Item(1) = ""
                    tempDR.Item(2) = myNewPower.newPowerCost.Text
                    tempDR.Item(3) = "Yes"
                    tempDR.Item(4) = myNewPower.bookTextBox.Text


                    For Each powersDR In powersDT.Rows
                        If powersDR.Item(0) = myNewPower.newPowerNameTextBox.Text Then
                            MsgBox("A power with that name already exists...please check for it in the powers drop-down box.", 0 + 48, "Warning")
                            stopHere = True
                        End If
                    Next

                    If stopHere <> True Then
                        Call powersDT.Rows.Add(tempDR)
                        Call populatePowers()
                    End If

                    If stopHere <> True Then
                        ' The level text goes in the first argument, where the fixed branch passes
                        ' 1.
                        Call spendPowerPoints(myNewPower.newPowerLevelTextBox.Text, 0, myNewPower.newPowerCost.Text)
                    End If

                    If stopHere <> True Then
                        tempDR2.ItemArray = tempDR.ItemArray
                        tempDR2.Item(1) = myNewPower.newPowerLevelTextBox.Text

                        Call powersDT2.Rows.Add(tempDR2)
                        powersDataGrid.Rows(powersDataGrid.Rows.Count - 2).Cells(1).Selected = True
                    End If

                Else
                    MsgBox("All fields must have a value - your custom power was not accepted.", 0 + 48, "Warning")
                End If
            End If
        End If
        ' Reset here so a rejected duplicate does not block the next attempt.
        stopHere = False
        ' A form shown with ShowDialog is not disposed on close, so it is released here on every
        ' path.
        myNewPower.Dispose()
    End Sub

End Class
