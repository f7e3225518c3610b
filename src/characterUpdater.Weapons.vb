' Buys weapons and accessories from the catalog table menuOne.weaponsDT onto the character's sheet
' table menuOne.weaponsDT2, refunds removed items, and adds custom weapons and spells entered
' through dialogs. Each weapon drop-down passes the chosen name to buyWeapon. buyWeapon charges
' through spendNuyen, then either appends the row or splices an accessory in directly below the
' selected weapon. The custom-weapon dialog first writes its row into the catalog, then buys it
' through the same buyWeapon. The form-level flags stopHere and boughtFree carry the veto and
' free-purchase state between steps, and buyWeapon and the add handlers clear them at the end, so
' stopHere must be False when a purchase starts. Grid row indices are used directly as weaponsDT2
' row indices, and the grid's last row is its empty new-entry row, so the last data row is
' Rows.Count - 2.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

#Region "Weapons"

    ''' <summary>
    ''' Looks up every catalog row named weapon, applies the starting-availability limit, charges
    ''' through spendNuyen and places a copy on the sheet. Any step that sets stopHere skips the
    ''' rest for that row. Accessories need a selected sheet row and are inserted after it; other
    ''' items are appended.
    ''' </summary>
    Sub buyWeapon(ByVal weapon As String) 'enconsolidates all buying procedures

        ' theWeapon is built from weaponsDT2's schema so it can be added to the sheet directly.
        ' Its values come from the catalog row by ItemArray position, so both tables must keep the
        ' same column order.
        Dim theWeapon As DataRow = menuOne.weaponsDT2.NewRow

        ' The loop variable is the shared field menuOne.weaponsDR, so after this loop it still
        ' refers to a catalog row; the shading loop below reuses the same field.
        For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows

            If menuOne.weaponsDR(0) = weapon Then

                If availability = True Then
                    ' Column 14 holds availability. When the availability limit is on, an item
                    ' above menuOne.availabilityNumber is refused before any money is spent.
                    If menuOne.weaponsDR(14) > menuOne.availabilityNumber Then
                        MsgBox("The availability of this item is too high for a begining character.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                    End If
                End If

                If stopHere = False Then
                    theWeapon.ItemArray = menuOne.weaponsDR.ItemArray
                    ' Column 12 holds the item type; only "Accessory" takes the attach-to-a-weapon
                    ' path.
                    If theWeapon(12) = "Accessory" Then

                        ' An internal smartgun takes its price from the weapon it is fitted to:
                        ' column 10 of the selected row replaces the catalog cost. The selected
                        ' row must hold a name and must not itself be an accessory.
                        If theWeapon(0) = "Smartgun, Internal" Then
                            If WeaponsDataGrid.SelectedCells.Count.Equals(0) = False Then
                                If WeaponsDataGrid.Rows(WeaponsDataGrid.SelectedCells(0).RowIndex).Cells(0).Value <> Nothing Then
                                    If WeaponsDataGrid.Rows(WeaponsDataGrid.SelectedCells(0).RowIndex).Cells(12).Value <> "Accessory" Then
                                        Dim row1 As Integer = WeaponsDataGrid.SelectedCells(0).RowIndex
                                        theWeapon(10) = WeaponsDataGrid.Rows(row1).Cells(10).Value
                                    Else
                                        MsgBox("You cannot add an internal Smartgun system to that item.", MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                Else
                                    MsgBox("You must first select an item to attach this internal Smartgun system to.", MsgBoxStyle.Exclamation, "Warning")
                                    stopHere = True
                                End If
                            Else
                                MsgBox("You must first select an item to attach this internal Smartgun system to.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If

                        ' Charged only when a weapon is selected to take it (checked again below).
                        If stopHere = False And WeaponsDataGrid.SelectedCells.Count <> 0 Then

                            ' Arguments are cost (column 10), 0, street index (column 11), column
                            ' 13 and column 2; stopHere and boughtFree are read again after the
                            ' call returns.
                            spendNuyen(theWeapon(10), 0, theWeapon(11), theWeapon(13), theWeapon(2))

                        End If

                        If stopHere = False Then

                            ' boughtFree zeroes only the stored cost, after the charge, so
                            ' removing this row later passes a cost of 0 to spendNuyen.
                            If boughtFree = True Then
                                theWeapon(10) = 0
                            End If

                            If WeaponsDataGrid.SelectedCells.Count <> 0 Then

                                ' If the selected row is the empty new-entry row, the accessory is
                                ' simply appended. Otherwise the sheet is rebuilt so the accessory
                                ' lands directly under the selected weapon.
                                If WeaponsDataGrid.SelectedCells(0).RowIndex <> WeaponsDataGrid.Rows.Count - 1 Then

                                    Dim whichWeapon As Integer = WeaponsDataGrid.SelectedCells(0).RowIndex
                                    ' DT is a scratch table with the same sixteen columns in
                                    ' weaponsDT2's order, so ItemArray copies line up.
                                    Dim DT As New DataTable
                                    Dim index As Integer = 0
                                    Dim DR As DataRow

                                    DT.Columns.Add("name")
                                    DT.Columns.Add("conceal")
                                    DT.Columns.Add("strMin")
                                    DT.Columns.Add("reach")
                                    DT.Columns.Add("mode")
                                    DT.Columns.Add("damage")
                                    DT.Columns.Add("ammo")
                                    DT.Columns.Add("range")
                                    DT.Columns.Add("lbs")
                                    DT.Columns.Add("notes")
                                    DT.Columns.Add("cost")
                                    DT.Columns.Add("streetIndex")
                                    DT.Columns.Add("type")
                                    DT.Columns.Add("specialCost")
                                    DT.Columns.Add("avail")
                                    DT.Columns.Add("book")

                                    ' Copies rows 0 through the selected row. VB leaves index one
                                    ' past the end, at selected row + 1, which is where the second
                                    ' copy loop resumes.
                                    For index = 0 To WeaponsDataGrid.SelectedCells(0).RowIndex

                                        DR = DT.NewRow
                                        DR.ItemArray = menuOne.weaponsDT2.Rows(index).ItemArray
                                        DT.Rows.Add(DR)

                                    Next

                                    DR = DT.NewRow
                                    DR.ItemArray = theWeapon.ItemArray
                                    DT.Rows.Add(DR)

                                    Dim index2 As Integer = 0

                                    ' Example: three weapons on the sheet (Rows.Count = 4) with
                                    ' row 1 selected. Rows 0 and 1 are copied, then the accessory,
                                    ' then index2 runs from 2 to 2, giving four rows with the
                                    ' accessory at position 2.
                                    For index2 = index To WeaponsDataGrid.Rows.Count - 2

                                        DR = DT.NewRow
                                        DR.ItemArray = menuOne.weaponsDT2.Rows(index2).ItemArray
                                        DT.Rows.Add(DR)

                                    Next

                                    ' The sheet table is emptied and refilled from DT, which
                                    ' replaces its rows with the new order.
                                    menuOne.weaponsDT2.Clear()

                                    For index = 0 To DT.Rows.Count - 1

                                        DR = menuOne.weaponsDT2.NewRow
                                        DR.ItemArray = DT.Rows(index).ItemArray
                                        menuOne.weaponsDT2.Rows.Add(DR)

                                    Next

                                    ' whichWeapon + 1 is the inserted accessory's row.
                                    WeaponsDataGrid.Rows(whichWeapon + 1).Selected = True

                                Else

                                    menuOne.weaponsDT2.Rows.Add(theWeapon)
                                    WeaponsDataGrid.ClearSelection()
                                    ' Rows.Count - 2 is the last data row, just above the
                                    ' new-entry row, which is the row just appended.
                                    WeaponsDataGrid.Rows(WeaponsDataGrid.Rows.Count - 2).Cells(1).Selected = True

                                End If

                            Else

                                ' Nothing has been charged on this path, since the charge above
                                ' also required a selection.
                                MsgBox("Please select a weapon to add that accessory to.", MsgBoxStyle.Exclamation, "Warning")

                            End If

                        End If

                    Else    ' that is, if it's NOT an accessory

                        ' Non-accessories are charged without needing a selection; only the
                        ' availability check can stop them earlier.
                        spendNuyen(theWeapon(10), 0, theWeapon(11), theWeapon(13), theWeapon(2))

                        If stopHere = False Then

                            If boughtFree = True Then
                                theWeapon(10) = 0
                            End If

                            ' A focus gets the " - Weapon Focus" suffix on its name, and that
                            ' suffixed name is recorded in whichWeaponIsFocus.
                            If isAFocus = True Then
                                theWeapon(0) += " - Weapon Focus"
                                whichWeaponIsFocus = theWeapon(0)
                            End If

                            menuOne.weaponsDT2.Rows.Add(theWeapon)
                            WeaponsDataGrid.ClearSelection()
                            WeaponsDataGrid.Rows(WeaponsDataGrid.Rows.Count - 2).Cells(1).Selected = True

                        End If

                    End If

                End If

            End If

        Next

        ' shades the rows that match an accessory on the sheet
        If WeaponsDataGrid.Rows.Count > 1 Then
            Dim row As Integer
            For Each menuOne.weaponsDR In menuOne.weaponsDT2.Rows
                If menuOne.weaponsDR(12) = "Accessory" Then
                    row = 0
                    For row = 0 To WeaponsDataGrid.Rows.Count - 2
                        ' Matching compares the type, column 12, so every accessory row is shaded.
                        If menuOne.weaponsDR(12) = WeaponsDataGrid.Rows(row).Cells(12).Value Then
                            WeaponsDataGrid.Rows(row).DefaultCellStyle.BackColor = Color.LightGray
                        End If
                    Next
                End If
            Next
        End If

        ' Both flags are shared with the other handlers; clearing them here means the next
        ' purchase starts with no veto and at full price.
        stopHere = False
        boughtFree = False

    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice, not when code changes
    ''' SelectedIndex, so setting the list from code buys nothing.
    ''' </summary>
    Private Sub personalWComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles personalWComBox.SelectionChangeCommitted

        buyWeapon(personalWComBox.SelectedItem)
        ' weaponToolTips runs after every purchase attempt, including refused ones.
        weaponToolTips()

    End Sub

    Private Sub PistolWComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pistolWComBox.SelectionChangeCommitted

        buyWeapon(pistolWComBox.SelectedItem)
        weaponToolTips()

    End Sub

    Private Sub RifleWComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rifleWComBox.SelectionChangeCommitted

        buyWeapon(rifleWComBox.SelectedItem)
        weaponToolTips()

    End Sub

    Private Sub ShotgunWComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shotgunWComBox.SelectionChangeCommitted

        buyWeapon(shotgunWComBox.SelectedItem)
        weaponToolTips()

    End Sub

    Private Sub MGWComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MGWComBox.SelectionChangeCommitted

        buyWeapon(MGWComBox.SelectedItem)
        weaponToolTips()

    End Sub

    Private Sub CLWComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CLWComBox.SelectionChangeCommitted

        buyWeapon(CLWComBox.SelectedItem)
        weaponToolTips()

    End Sub

    Private Sub explosiveWComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles explosiveWComBox.SelectionChangeCommitted

        buyWeapon(explosiveWComBox.SelectedItem)
        weaponToolTips()

    End Sub

    Private Sub WAComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WAComBox.SelectionChangeCommitted

        buyWeapon(WAComBox.SelectedItem)
        weaponToolTips()

    End Sub

    ''' <summary>
    ''' Unlike the other lists, this one handles SelectedIndexChanged, which also fires when
    ''' SelectedIndex is changed from code, so that also triggers a purchase.
    ''' </summary>
    Private Sub miscWeaponsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miscWeaponsComBox.SelectedIndexChanged

        buyWeapon(miscWeaponsComBox.SelectedItem)
        weaponToolTips()

    End Sub

    ''' <summary>
    ''' Refunds and deletes the selected sheet row. The selection then moves to the row that took
    ''' its place, or to the one above when the last row was removed.
    ''' </summary>
    Private Sub removeWeapon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeWeapon.Click

        If WeaponsDataGrid.SelectedCells.Count.Equals(0) = False Then

            If WeaponsDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then

                Dim whichWeapon As Integer = WeaponsDataGrid.SelectedCells(0).RowIndex

                ' Mirrors the purchase call with the stored cost moved to the second argument;
                ' that cost is 0 for items bought free.
                spendNuyen(0, WeaponsDataGrid.Rows(whichWeapon).Cells(10).Value, WeaponsDataGrid.Rows(whichWeapon).Cells(11).Value, WeaponsDataGrid.Rows(whichWeapon).Cells(13).Value, WeaponsDataGrid.Rows(whichWeapon).Cells(2).Value)

                ' The grid row index is used as the weaponsDT2 row index, relying on the grid
                ' showing the table's rows in order.
                menuOne.weaponsDT2.Rows.Remove(menuOne.weaponsDT2.Rows(whichWeapon))

                ' With only the new-entry row left, nothing is selected.
                If WeaponsDataGrid.Rows.Count > 1 Then

                    ' Example: three rows, so Rows.Count is 3 after removal. Removing row 2 makes
                    ' whichWeapon equal Rows.Count - 1, the new-entry row, so row 1 is selected.
                    ' Removing row 0 selects the new row 0.
                    If Not whichWeapon = WeaponsDataGrid.Rows.Count - 1 Then

                        WeaponsDataGrid.Rows(whichWeapon).Cells(1).Selected = True

                    Else

                        WeaponsDataGrid.Rows(whichWeapon - 1).Cells(1).Selected = True

                    End If

                End If

            Else

                MsgBox("Please first select a weapon to remove.", MsgBoxStyle.Exclamation, "Warning")

            End If

        Else

            MsgBox("Please first select a weapon to remove.", MsgBoxStyle.Exclamation, "Warning")

        End If

        boughtFree = False

    End Sub

    ''' <summary>
    ''' Collects a custom weapon from the newWeapon dialog and writes it into the catalog. It is
    ''' then bought through buyWeapon, unless a catalog row already has that name.
    ''' </summary>
    Private Sub addWeapon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addWeapon.Click

        Dim newGear As New newWeapon
        Dim newWeapon As DataRow = menuOne.weaponsDT.NewRow

        If newGear.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' In VB a String compared with Nothing is compared with "", and a number with 0, so an
            ' empty name or a cost or street index of 0 fails this check.
            If newGear.newWeaponName.Text <> Nothing And newGear.newWeaponTypeComBox.SelectedItem <> Nothing And newGear.newWeaponCost.Value <> Nothing And newGear.newWeaponSI.Value <> Nothing Then

                newWeapon(0) = newGear.newWeaponName.Text
                newWeapon(1) = newGear.newWeaponConceal.Value
                newWeapon(2) = 0
                ' Damage is stored as the number followed by the chosen damage-code text.
                newWeapon(5) = newGear.newWeaponDamageNum.Value.ToString + newGear.newWeaponDamageComBox.SelectedItem
                newWeapon(7) = newGear.newWeaponRangeNum.Text
                newWeapon(8) = newGear.newWeaponWeight.Value
                newWeapon(9) = ""       ' This lets the notes cell default to a string instead of an int because... it's the only way it works
                newWeapon(10) = newGear.newWeaponCost.Value
                newWeapon(11) = newGear.newWeaponSI.Value
                newWeapon(12) = newGear.newWeaponTypeComBox.SelectedItem
                ' Custom weapons get "No" in column 13, the column buyWeapon passes as
                ' spendNuyen's fourth argument.
                newWeapon(13) = "No"
                newWeapon(14) = newGear.availNumBox.Value
                newWeapon(15) = newGear.bookTextBox.Text

                ' Only these ranged types store a firing mode (column 4) and ammo (number plus
                ' ammo-type text, column 6); all others store empty strings.
                If newGear.newWeaponTypeComBox.SelectedItem = "Pistol" Or newGear.newWeaponTypeComBox.SelectedItem = "Cannon/Launcher" Or newGear.newWeaponTypeComBox.SelectedItem = "Rifle" Or newGear.newWeaponTypeComBox.SelectedItem = "Machine Gun" Or newGear.newWeaponTypeComBox.SelectedItem = "Shotgun" Then

                    newWeapon(4) = newGear.newWeaponModeComBox.SelectedItem
                    newWeapon(6) = newGear.newWeaponAmmoNum.Value.ToString + newGear.newWeaponAmmoComBox.SelectedItem

                Else

                    newWeapon(4) = ""
                    newWeapon(6) = ""

                End If

                ' Melee and projectile items store reach. They replace the default strength
                ' minimum of 0 only when a non-zero value was entered.
                If newGear.newWeaponTypeComBox.SelectedItem = "Melee" Or newGear.newWeaponTypeComBox.SelectedItem = "Projectile" Then

                    If newGear.newWeaponStrMin.Value <> Nothing Then

                        newWeapon(2) = newGear.newWeaponStrMin.Value

                    End If

                    newWeapon(3) = newGear.newWeaponReach.Value

                End If

                ' Accessories carry no damage, so column 5, filled above, is blanked.
                If newGear.newWeaponTypeComBox.SelectedItem = "Accessory" Then

                    newWeapon(5) = ""

                End If

                ' buyWeapon finds catalog rows by name, so a name match sets stopHere and the
                ' weapon is neither added nor bought.
                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows

                    If menuOne.weaponsDR(0) = newGear.newWeaponName.Text Then

                        stopHere = True

                    End If

                Next

                If stopHere = False Then

                    menuOne.weaponsDT.Rows.Add(newWeapon)
                    ' populateWeapons receives the new row's type (column 12) and False.
                    populateWeapons(newWeapon(12), False)

                Else

                    MsgBox("A weapon with that name already exists...please check for it in one of the weapon drop-down boxes.", MsgBoxStyle.Exclamation, "Warning")
                    stopHere = True

                End If

                If stopHere = False Then

                    ' Custom weapons go through the normal purchase path, so the availability
                    ' limit and spendNuyen apply. buyWeapon also clears stopHere and boughtFree.
                    buyWeapon(newGear.newWeaponName.Text)

                End If

            Else

                MsgBox("All required fields must have a value - your weapon was not accepted.", MsgBoxStyle.Exclamation, "Warning")

            End If

        End If

        stopHere = False
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' after its values have been read.
        newGear.Dispose()

    End Sub
#End Region

#Region "Spell"

    ''' <summary>
    ''' Collects a custom spell and adds it to the spell catalog spellsDT. It then charges spell
    ''' points for its level and puts a copy on the character's spellsDT2.
    ''' </summary>
    Private Sub addSpell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addSpell.Click

        Dim newGear As New newSpell
        Dim newSpell As DataRow = spellsDT.NewRow
        Dim theSpell As DataRow = spellsDT2.NewRow

        If newGear.ShowDialog = System.Windows.Forms.DialogResult.OK Then

            ' As above, comparing the level with Nothing rejects a level of 0 along with any empty
            ' field.
            If newGear.newSpellNameTextBox.Text <> Nothing And newGear.newSpellLevel.Value <> Nothing And newGear.newSpellTypeComBox.SelectedItem <> Nothing And newGear.newSpellTarget.Text <> Nothing And newGear.newSpellDuration.SelectedItem <> Nothing And newGear.newSpellDrainNum.SelectedItem <> Nothing And newGear.newSpellDrainLevel.SelectedItem <> Nothing And newGear.newSpellType2ComBox.SelectedItem <> Nothing Then

                newSpell(0) = newGear.newSpellNameTextBox.Text
                ' Column 1 stays blank in the catalog; the level is written only into the
                ' character's copy below.
                newSpell(1) = ""
                newSpell(3) = newGear.newSpellTarget.Text
                newSpell(7) = newGear.bookTextBox.Text

                ' An "Other" drain level takes its text from the free-text box instead of the
                ' list.
                If newGear.newSpellDrainLevel.SelectedItem <> "Other" Then
                    newSpell(5) = newGear.newSpellDrainNum.SelectedItem + newGear.newSpellDrainLevel.SelectedItem
                Else
                    newSpell(5) = newGear.newSpellDrainNum.SelectedItem + newGear.newSpellOtherDLTextBox.Text
                End If

                newSpell(6) = newGear.newSpellType2ComBox.SelectedItem

                ' Any type other than "Mana" is stored as "Phys".
                If newGear.newSpellTypeComBox.SelectedItem = "Mana" Then

                    newSpell(2) = "Mana"

                Else

                    newSpell(2) = "Phys"

                End If

                ' Durations are abbreviated: Instant stays as is, Permanent becomes "Perm", and
                ' every other choice becomes "Sus".
                If newGear.newSpellDuration.SelectedItem = "Instant" Then

                    newSpell(4) = newGear.newSpellDuration.SelectedItem

                ElseIf newGear.newSpellDuration.SelectedItem = "Permanent" Then

                    newSpell(4) = "Perm"

                Else

                    newSpell(4) = "Sus"

                End If

                For Each spellsDR In spellsDT.Rows

                    If spellsDR(0) = newGear.newSpellNameTextBox.Text Then

                        stopHere = True

                    End If

                Next

                If stopHere = False Then

                    spellsDT.Rows.Add(newSpell)
                    populateSpells()

                Else

                    MsgBox("A spell with that name already exists...please check for it in the spells drop-down box.", MsgBoxStyle.Exclamation, "Warning")
                    stopHere = True

                End If

                ' The catalog entry is already added at this point. If stopHere is set once
                ' spendSpellPoints returns, the spell stays in the catalog but is not placed on
                ' the character.
                If stopHere = False Then

                    spendSpellPoints(newGear.newSpellLevel.Value, 0)

                End If

                If stopHere = False Then

                    theSpell.ItemArray = newSpell.ItemArray
                    theSpell(1) = newGear.newSpellLevel.Value
                    spellsDT2.Rows.Add(theSpell)
                    ' Selects the last data row, the spell just added, above the grid's new-entry
                    ' row.
                    spellsDataGrid.Rows(spellsDataGrid.Rows.Count - 2).Cells(1).Selected = True

                End If

            Else

                MsgBox("All fields must have a value - your custom spell was not accepted.", MsgBoxStyle.Exclamation, "Warning")

            End If

        End If

        stopHere = False
        newGear.Dispose()

    End Sub

#End Region

End Class
