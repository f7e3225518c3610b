' Handles the character updater's buttons for initiation, geasa, spirits and user-defined
' cyberware, cyberdecks and vehicles, and tracks the chosen credstick. Each handler opens a dialog
' or reads a grid selection, checks the input, then either adds a new DataRow to the matching
' table (skillsDT2, geasDT2, menuOne.cyberDT, deckDT, vehiclesDT) or removes one from geasDT2 or
' spiritsDT2. Spell-point charges and refunds go through spendSpellPoints, with the shared
' spiritOrSpell field set to "Spirit" before the call and cleared afterwards. The three add
' handlers share the form-level stopHere flag to carry a validation or duplicate-name failure from
' one step to the next, and each resets it to False before returning.
Option Explicit On
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    Private Sub initiateBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles initiateBtn.Click
        If initiation.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim initiateCost As Integer = 0

            ' The cost comes from two independent choices: RadioButton1 adds 6 and RadioButton3
            ' adds 3 to a base of 9. Both ticked gives 18, only RadioButton1 gives 15, only
            ' RadioButton3 gives 12 and neither gives 9.
            If initiation.RadioButton1.Checked = True Then
                If initiation.RadioButton3.Checked = True Then
                    initiateCost = 18
                Else
                    initiateCost = 15
                End If
            Else
                If initiation.RadioButton3.Checked = True Then
                    initiateCost = 12
                Else
                    initiateCost = 9
                End If
            End If

            ' spellPoints.Text is converted to a number for the subtraction; with 10 points and a
            ' cost of 12 the result is -2, so the warning below is shown instead.
            If spellPoints.Text - initiateCost >= 0 Then 'User can only initiate if they have enough spell points
                spiritOrSpell = "Spirit" 'Force spellPoints to all be put into spirit
                ' The cost goes in the first argument; removeSpirit passes its refund in the
                ' second.
                spendSpellPoints(initiateCost, 0)

                ' Val treats an empty grade box as 0, so the first initiation sets the grade to 1.
                initiateGrade.Text = Val(initiateGrade.Text) + 1

                ' RadioButton5, RadioButton6 and RadioButton7 are tested independently; each one
                ' that is ticked raises magicNumber by 1 and refreshes the magic box, and only
                ' RadioButton5 also asks for a metamagic.
                If initiation.RadioButton5.Checked = True Then
                    magicNumber = magicNumber + 1
                    magic.Text = magicNumber

                    ' If the metamagic dialog is cancelled, the magic increase above still stands
                    ' and no skill row is added.
                    If pickAMetamagic.ShowDialog = Windows.Forms.DialogResult.OK Then

                        'add metamagic skills
                        Dim skillsDT2DR As DataRow = skillsDT2.NewRow()

                        ' The row holds the chosen name, the fixed category Metamagic, a value of
                        ' 0 (1 for Centering and Divining), Willpower, and a book reference in
                        ' column 4; a name not matched below leaves column 4 unset.
                        skillsDT2DR(0) = pickAMetamagic.ComboBox1.SelectedItem
                        skillsDT2DR(1) = "Metamagic"
                        skillsDT2DR(2) = 0
                        skillsDT2DR(3) = "Willpower"
                        If pickAMetamagic.ComboBox1.SelectedItem = "Anchoring" Then
                            skillsDT2DR(4) = "MitS.70"
                        End If
                        If pickAMetamagic.ComboBox1.SelectedItem = "Centering" Then
                            skillsDT2DR(4) = "MitS.72"
                            skillsDT2DR(2) = 1
                        End If
                        If pickAMetamagic.ComboBox1.SelectedItem = "Cleansing" Then skillsDT2DR(4) = "MitS.74"
                        If pickAMetamagic.ComboBox1.SelectedItem = "Divining" Then
                            skillsDT2DR(4) = "MitS.74"
                            skillsDT2DR(2) = 1
                        End If
                        If pickAMetamagic.ComboBox1.SelectedItem = "Invoking" Then skillsDT2DR(4) = "MitS.75"
                        If pickAMetamagic.ComboBox1.SelectedItem = "Masking" Then skillsDT2DR(4) = "MitS.76"
                        If pickAMetamagic.ComboBox1.SelectedItem = "Possessing" Then skillsDT2DR(4) = "MitS.76"
                        If pickAMetamagic.ComboBox1.SelectedItem = "Quickening" Then skillsDT2DR(4) = "MitS.77"
                        If pickAMetamagic.ComboBox1.SelectedItem = "Reflecting" Then skillsDT2DR(4) = "MitS.78"
                        If pickAMetamagic.ComboBox1.SelectedItem = "Shielding" Then skillsDT2DR(4) = "MitS.79"

                        skillsDT2.Rows.Add(skillsDT2DR)

                        ' Count - 2 selects the second-to-last grid row, the one the code treats
                        ' as the newly added skill.
                        skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True

                        skillToolTips()
                    End If
                End If

                If initiation.RadioButton6.Checked = True Then
                    magicNumber = magicNumber + 1
                    magic.Text = magicNumber
                End If

                If initiation.RadioButton7.Checked = True Then
                    magicNumber = magicNumber + 1
                    magic.Text = magicNumber
                End If
            Else
                MsgBox("You don't have enough spell points to initiate.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If

        ' Cleared on every exit, including a cancelled dialog, so later calls to spendSpellPoints
        ' do not see the Spirit setting.
        spiritOrSpell = ""
    End Sub

    Private Sub buyGeasaBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buyGeasaBtn.Click
        ' At most willNat.Value geasa can be held: with willNat at 3 and three rows already in
        ' geasDT2, 3 < 3 fails and the purchase is refused.
        If geasDT2.Rows.Count < willNat.Value Then
            If geasa.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim geasaDR As DataRow = geasDT2.NewRow()
                geasaDR(0) = geasa.TextBox1.Text
                ' Every geas gets the same fixed book reference; the dialog text is stored without
                ' a check, so an empty name is accepted.
                geasaDR(1) = "MitS.31"
                geasDT2.Rows.Add(geasaDR)

                geasaToolTips()
            End If
        Else
            MsgBox("You have already reached your limit of geasa.", MsgBoxStyle.Exclamation, "Warning")
        End If

    End Sub

    Private Sub buyGeasPowerCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buyGeasPowerCheckBox.CheckedChanged
        ' Two checks guard the tick: some cell must be selected, and the first selected row's name
        ' cell must hold a value.
        If geasaDataGrid.SelectedCells.Count.Equals(0) = False Then

            If geasaDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                ' The flag follows the box only while a geas is selected; otherwise it keeps its
                ' old value and a tick is taken back, which runs this handler again unticked.
                If buyGeasPowerCheckBox.Checked = True Then
                    geasaUsedToBuyPower = True
                Else
                    geasaUsedToBuyPower = False
                End If
            ElseIf buyGeasPowerCheckBox.Checked = True Then
                MsgBox("You have to select a geas first", MsgBoxStyle.Exclamation, "Warning")
                buyGeasPowerCheckBox.Checked = False
            End If
        ElseIf buyGeasPowerCheckBox.Checked = True Then
            MsgBox("You have to select a geas first", MsgBoxStyle.Exclamation, "Warning")
            buyGeasPowerCheckBox.Checked = False
        End If
    End Sub

    Private Sub addCyberware_Click(ByVal sender As Object, ByVal e As EventArgs) Handles addCyberware.Click
        ' The row is created before the dialog opens and is simply never added if the dialog is
        ' cancelled or validation fails.
        Dim cyberwareDR As DataRow = menuOne.cyberDT.NewRow()

        If newWare.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Uses And rather than AndAlso, so every field is read; name, type, essence cost, cost
            ' and SI are required, while rating, ECU amount and availability may stay 0.
            If newWare.newCyberName.Text <> Nothing And newWare.essCost.Value <> 0 And newWare.cost.Value <> 0 And newWare.SI.Value <> 0 And newWare.newWareType.SelectedItem <> Nothing _
            Then

                ' A multi-rating item needs a nonzero rating; setting stopHere skips the rest, and
                ' the flag is cleared at the end of the handler.
                If newWare.multiRating.SelectedItem = "Yes" Then
                    If newWare.rating.Value = 0 Then
                        stopHere = True
                        MsgBox("All required fields must have a value - your -ware was not accepted.", MsgBoxStyle.Exclamation, "Warning")
                    End If
                End If

                If stopHere = False Then
                    cyberwareDR(0) = newWare.newCyberName.Text
                    cyberwareDR(1) = newWare.essCost.Value
                    If newWare.rating.Value = 0 Then
                        cyberwareDR(2) = 0
                    Else
                        cyberwareDR(2) = newWare.rating.Value
                    End If

                    cyberwareDR(3) = newWare.ECUamount.Value
                    ' Column 4 starts at 0 and columns 9 to 12 start as empty strings for every
                    ' new item.
                    cyberwareDR(4) = 0
                    cyberwareDR(5) = newWare.cost.Value
                    cyberwareDR(6) = newWare.SI.Value
                    cyberwareDR(7) = newWare.newWareType.SelectedItem
                    cyberwareDR(8) = newWare.multiRating.SelectedItem
                    cyberwareDR(9) = ""
                    cyberwareDR(10) = ""
                    cyberwareDR(11) = ""
                    cyberwareDR(12) = ""
                    cyberwareDR(13) = newWare.availNumBox.Value
                    cyberwareDR(14) = newWare.bookTextBox.Text

                    ' The loop uses menuOne.cyberDR as its loop variable, so afterwards that field
                    ' holds the last row scanned; a match on the name in column 0 marks a
                    ' duplicate.
                    For Each menuOne.cyberDR In menuOne.cyberDT.Rows
                        If menuOne.cyberDR(0) = cyberwareDR(0) Then
                            stopHere = True
                        End If
                    Next

                    If stopHere = False Then
                        menuOne.cyberDT.Rows.Add(cyberwareDR)
                        populateGear(cyberwareDR(7), False) 'Populate Combo boxes
                    Else
                        MsgBox("A piece of -ware with that name already exists...please check for it in one of the drop-down boxes.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                    End If

                    ' Called with the name whether the row was just added or already existed, so a
                    ' duplicate name still reaches the buy step.
                    buyCyberware(cyberwareDR(0))

                    If stopHere = False Then
                        ' Skipped after a duplicate, so a new selection is made only when a row
                        ' was added.
                        cyberDataGrid.Rows(cyberDataGrid.Rows.Count - 2).Cells(1).Selected = True
                    End If
                End If
            Else
                MsgBox("All required fields must have a value - your -ware was not accepted.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If

        stopHere = False

        ' Disposing the dialog after every click, including a cancel, discards the values entered
        ' in it.
        newWare.Dispose()
    End Sub

    Private Sub addDeck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles addDeck.Click
        Dim newDeckDR As DataRow = deckDT.NewRow()

        If newDeck.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Every numeric field except responseIncrease must be nonzero; the response increase
            ' may be 0.
            If newDeck.newDeckName.Text <> Nothing And newDeck.rating.Value <> 0 And newDeck.cost.Value <> 0 And newDeck.SI.Value <> 0 And newDeck.hardening.Value <> 0 And newDeck.activeMem.Value <> 0 And newDeck.storageMem.Value <> 0 And
            newDeck.IOSpeed.Value <> 0 And newDeck.availNumBox.Value <> 0 Then

                newDeckDR(0) = newDeck.newDeckName.Text
                newDeckDR(1) = newDeck.rating.Value
                newDeckDR(2) = newDeck.hardening.Value
                newDeckDR(3) = newDeck.activeMem.Value
                newDeckDR(4) = newDeck.storageMem.Value
                newDeckDR(5) = newDeck.IOSpeed.Value
                newDeckDR(6) = newDeck.responseIncrease.Value
                newDeckDR(7) = newDeck.cost.Value
                newDeckDR(8) = newDeck.SI.Value
                newDeckDR(9) = ""
                newDeckDR(10) = newDeck.availNumBox.Value
                newDeckDR(11) = newDeck.bookTextBox.Text

                ' Same duplicate-name scan as the cyberware handler, with deckDR as the loop
                ' variable.
                For Each deckDR In deckDT.Rows
                    If deckDR(0) = newDeckDR(0) Then
                        stopHere = True
                    End If
                Next

                If stopHere = False Then
                    deckDT.Rows.Add(newDeckDR)
                    ' Cyberware refreshes the list for its own type, but decks always refresh the
                    ' Deck list.
                    populateGear("Deck", False)
                Else
                    MsgBox("A cyberdeck with that name already exists...please check for it in one of the drop-down boxes.", MsgBoxStyle.Exclamation, "Warning")
                    stopHere = True
                End If

                ' Called for both a new and a duplicate name, as in the cyberware handler.
                buyDeck(newDeckDR(0))

                If stopHere = False Then
                    cyberdeckDataGrid.Rows(cyberdeckDataGrid.Rows.Count - 2).Cells(1).Selected = True
                End If
            Else
                MsgBox("All required fields must have a value - your cyberdeck was not accepted.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If

        stopHere = False

        newDeck.Dispose()
    End Sub

    Private Sub addVehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addVehicle.Click
        Dim newVehicleDR As DataRow = vehiclesDT.NewRow()

        If newVehicle.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Name, handel text, cost, SI, speed, acceleration, body, signature and type are
            ' required; armor, autonav, pilot, sensor, cargo, load rating and availability may be
            ' 0.
            If newVehicle.newVehicleName.Text <> Nothing And newVehicle.handel.Text <> Nothing And newVehicle.cost.Value <> 0 And newVehicle.SI.Value <> 0 And newVehicle.speed.Value <> 0 And newVehicle.accel.Value <> 0 And newVehicle.body.Value <> 0 And newVehicle.sig.Value <> 0 And
            newVehicle.Type.SelectedItem <> Nothing Then

                newVehicleDR(0) = newVehicle.newVehicleName.Text 'name
                newVehicleDR(1) = newVehicle.handel.Text 'handel
                newVehicleDR(2) = newVehicle.speed.Value 'speed
                newVehicleDR(3) = newVehicle.accel.Value 'acceleration
                newVehicleDR(4) = newVehicle.body.Value 'body
                newVehicleDR(5) = newVehicle.armor.Value ' armor
                newVehicleDR(6) = newVehicle.sig.Value 'signature
                newVehicleDR(7) = newVehicle.autonav.Value 'autonav
                newVehicleDR(8) = newVehicle.pilot.Value 'pilot
                newVehicleDR(9) = newVehicle.sensor.Value 'sensor
                newVehicleDR(10) = newVehicle.cargo.Value 'cargo
                newVehicleDR(11) = newVehicle.loadrating.Value 'load
                newVehicleDR(12) = newVehicle.cost.Value 'cost
                newVehicleDR(13) = newVehicle.SI.Value
                newVehicleDR(14) = newVehicle.Type.SelectedItem ' vehicle type
                newVehicleDR(15) = ""  'mods
                newVehicleDR(16) = newVehicle.availNumBox.Value
                newVehicleDR(17) = newVehicle.bookTextBox.Text

                For Each vehiclesDR In vehiclesDT.Rows
                    If vehiclesDR(0) = newVehicleDR(0) Then
                        stopHere = True
                    End If
                Next

                If stopHere = False Then
                    vehiclesDT.Rows.Add(newVehicleDR)
                    ' The drop-down lists are refreshed for the selected vehicle type.
                    populateVehicle(newVehicle.Type.SelectedItem, False)
                Else
                    MsgBox("A vehicle with that name already exists...please check for it in one of the drop-down boxes.", MsgBoxStyle.Exclamation, "Warning")
                    stopHere = True
                End If

                ' Called for both a new and a duplicate name, as in the other add handlers.
                buyVehicle(newVehicleDR(0))

                If stopHere = False Then
                    vehiclesDataGrid.Rows(vehiclesDataGrid.Rows.Count - 2).Cells(1).Selected = True
                End If
            Else
                MsgBox("All required fields must have a value - your vehicle was not accepted.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If

        stopHere = False

        newVehicle.Dispose()
    End Sub

    Private Sub removeGeas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeGeas.Click
        Dim geasaRow As Integer

        If geasaDataGrid.SelectedCells.Count.Equals(0) = False Then

            If geasaDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then

                ' The grid row index is used directly as a position in geasDT2, which matches only
                ' while the grid shows the table rows in their stored order.
                geasaRow = geasaDataGrid.SelectedCells(0).RowIndex

                geasDT2.Rows.Remove(geasDT2.Rows(geasaRow))
            Else
                MsgBox("There is no geas selected for removal.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else
            MsgBox("There is no geas selected for removal.", MsgBoxStyle.Exclamation, "Warning")
        End If

    End Sub

    Private Sub removeSpirit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles removeSpirit.Click
        Dim spiritRow As Integer
        ' This local hides the form's spellPoints box inside this handler, so the name here means
        ' the refund total.
        Dim spellPoints As Integer

        ' OrElse keeps SelectedRows(0) from being read when no row is selected.
        If spiritsDataGrid.SelectedRows.Count.Equals(0) OrElse spiritsDataGrid.SelectedRows(0).Cells(0).Value = Nothing Then
            MsgBox("There is no spirit selected for removal.", MsgBoxStyle.Exclamation, "Warning")
            Exit Sub
        End If

        spiritRow = spiritsDataGrid.SelectedCells(0).RowIndex

        ' Subtracting the negated product adds it, giving column 2 plus twice column 3; values 3
        ' and 2 give a refund of 3 + 4 = 7.
        spellPoints = spiritsDataGrid.SelectedRows(0).Cells(2).Value - (-(spiritsDataGrid.SelectedRows(0).Cells(3).Value * 2))

        spiritOrSpell = "Spirit" 'Force spellPoints to all be put into spirit
        ' The total goes in the second argument, the one initiation leaves at 0, with
        ' spiritOrSpell set to Spirit around the call.
        spendSpellPoints(0, spellPoints)

        ' The refund is read from the cells before the row is removed; as in removeGeas, the grid
        ' row index is used as a position in spiritsDT2.
        spiritsDT2.Rows.Remove(spiritsDT2.Rows(spiritRow))

        spiritOrSpell = ""

    End Sub

    Private Sub credstickDataGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles credstickDataGrid.SelectionChanged

        If credstickDataGrid.SelectedRows.Count <> 0 Then
            If credstickDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                ' Column 2 of the selected named row is kept in selectedCredstickFunds; with no
                ' selection or an empty name, the previous value stays.
                selectedCredstickFunds = credstickDataGrid.SelectedRows(0).Cells(2).Value
            End If
        End If

    End Sub

End Class
