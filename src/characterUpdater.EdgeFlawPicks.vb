' Runs the edges-and-flaws page of the character form, along with the dialogs for custom edges,
' flaws, gear and contacts. Each of the eight category boxes passes the chosen name to buyEdgeFlaw
' and then refreshes the tooltips through efToolTips. Removing an owned entry first undoes the
' side effects it had on attribute spinners, maximums, limits, essence, knowledge points and the
' free-contact allowance. It then refunds the entry's karma when spending is on, deletes the row
' from edgesFlawsDT2 and calls setMax. Custom edges, flaws and gear are read from modal dialogs,
' checked against the master tables for duplicate names, added and then bought. The form-level
' stopHere flag carries an abort signal out of spendNuyen and the name checks, and the add, remove
' and contact handlers reset it when they exit.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

#Region "Edge & Flaw Information - EFNatAttBox_SelectedIndexChanged"
    ' Edge & Flaw Information - EFNatAttBox_SelectedIndexChanged
    ''' <summary> Handles most of the logic involved in adding, removing, and changing
    ''' edges and flaws. </summary>
    Private Sub EFAttribComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFAttribComBox.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user commits a choice, not when code sets
        ' SelectedIndex. The selected item is the edge or flaw name that buyEdgeFlaw looks up.
        ' Tooltips are refreshed after the purchase so they reflect the new state. All eight
        ' category boxes follow this same pattern.
        buyEdgeFlaw(EFAttribComBox.SelectedItem)
        efToolTips()
    End Sub
    Private Sub EFSkillsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFSkillsComBox.SelectionChangeCommitted
        buyEdgeFlaw(EFSkillsComBox.SelectedItem)
        efToolTips()
    End Sub
    Private Sub EFPhysicalComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFPhysicalComBox.SelectionChangeCommitted
        buyEdgeFlaw(EFPhysicalComBox.SelectedItem)
        efToolTips()
    End Sub
    Private Sub EFMentalComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFMentalComBox.SelectionChangeCommitted
        buyEdgeFlaw(EFMentalComBox.SelectedItem)
        efToolTips()
    End Sub
    Private Sub EFSocialComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFSocialComBox.SelectionChangeCommitted
        buyEdgeFlaw(EFSocialComBox.SelectedItem)
        efToolTips()
    End Sub
    Private Sub EFMagicalComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFMagicalComBox.SelectionChangeCommitted
        buyEdgeFlaw(EFMagicalComBox.SelectedItem)
        efToolTips()
    End Sub
    Private Sub EFMatrixComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFMatrixComBox.SelectionChangeCommitted
        buyEdgeFlaw(EFMatrixComBox.SelectedItem)
        efToolTips()
    End Sub
    'Then, we have the Miscelaneous, basically unique edges:
    Private Sub EFMiscComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EFMiscComBox.SelectionChangeCommitted
        buyEdgeFlaw(EFMiscComBox.SelectedItem)
        efToolTips()
    End Sub
#End Region


    Private Sub removeEdgeFlaw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeEdgeFlaw.Click
        ' A count of zero means no cell is selected, so there is nothing to remove and only a
        ' warning is shown.
        Dim numSelected As Integer = edgesFlawsDataGrid.SelectedCells.Count
        If numSelected.Equals(0) Then
            MsgBox("You must first select an edge or a flaw to remove.", MsgBoxStyle.Exclamation, "Warning")
        Else
            'Then, we verify that one of the currently owned edges or flaws is selected:
            If Not edgesFlawsDataGrid.SelectedRows(0).Cells(0).Value = Nothing Then
                ' myLoop is the grid row index, and it is used directly as an index into
                ' edgesFlawsDT2. Removal depends on the grid rows staying in the same order as
                ' that table.
                Dim myLoop As Integer
                'Then, we find the equivilent edge or flaw in the DataTable and its member variables:
                myLoop = edgesFlawsDataGrid.SelectedCells(0).RowIndex
                'Then, we perform pertinent actions for specific edges and flaws:
                autoChanged = True
                ' The spinner edits below run with autoChanged set to True and the spending box
                ' unchecked. Once the bonus-point block is done, the box is restored from
                ' spendingIsChecked and autoChanged is cleared.
                spendingCheckBox.Checked = False

                ' whichBonusAttPt holds the name of the entry that let an attribute exceed its
                ' limit. Removing that entry clears both the name and the over-limit flag.
                If edgesFlawsDT2.Rows(myLoop).Item(0) = whichBonusAttPt Then
                    bonusAttPtRaisedAttAboveLimit = False
                    whichBonusAttPt = ""
                End If
                ' Each bonus-point edge lowers the spinner's Minimum before its Value, which keeps
                ' Value in range. Take Body with minimum 4 and value 4: the minimum goes to 3,
                ' then the value goes to 3. Lowering the value first would fall below the minimum
                ' and throw. The holder counter drops by one and the used flag is cleared.
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Body Point" Then
                    bodyEdgeHolder2 = bodyEdgeHolder2 - 1
                    bodyNat.Minimum = bodyNat.Minimum - 1
                    bodyNat.Value = bodyNat.Value - 1
                    bonusBodyPtUsed = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Quickness Point" Then
                    quickEdgeHolder2 = quickEdgeHolder2 - 1
                    quickNat.Minimum = quickNat.Minimum - 1
                    quickNat.Value = quickNat.Value - 1
                    bonusQuickPtUsed = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Strength Point" Then
                    strEdgeHolder2 = strEdgeHolder2 - 1
                    strNat.Minimum = strNat.Minimum - 1
                    strNat.Value = strNat.Value - 1
                    bonusStrPtUsed = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Intelligence Point" Then
                    intelEdgeHolder2 = intelEdgeHolder2 - 1
                    intelNat.Minimum = intelNat.Minimum - 1
                    intelNat.Value = intelNat.Value - 1
                    bonusIntelPtUsed = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Charisma Point" Then
                    charEdgeHolder2 = charEdgeHolder2 - 1
                    charNat.Minimum = charNat.Minimum - 1
                    charNat.Value = charNat.Value - 1
                    bonusCharPtUsed = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Willpower Point" Then
                    willEdgeHolder2 = willEdgeHolder2 - 1
                    willNat.Minimum = willNat.Minimum - 1
                    willNat.Value = willNat.Value - 1
                    bonusWillPtUsed = False
                End If
                'And the animal attributes:
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Body Point (Animal)" Then
                    animalBodyEdgeHolder2 = animalBodyEdgeHolder2 - 1
                    animalBodyNat.Minimum = animalBodyNat.Minimum - 1
                    animalBodyNat.Value = animalBodyNat.Value - 1
                    bonusAnimalBodyPtUsed = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Quickness Point (Animal)" Then
                    animalQuickEdgeHolder2 = animalQuickEdgeHolder2 - 1
                    animalQuickNat.Minimum = animalQuickNat.Minimum - 1
                    animalQuickNat.Value = animalQuickNat.Value - 1
                    bonusAnimalQuickPtUsed = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bonus Strength Point (Animal)" Then
                    animalStrEdgeHolder2 = animalStrEdgeHolder2 - 1
                    animalStrNat.Minimum = animalStrNat.Minimum - 1
                    animalStrNat.Value = animalStrNat.Value - 1
                    bonusAnimalStrPtUsed = False
                End If

                If spendingIsChecked = True Then
                    spendingCheckBox.Checked = True
                End If
                autoChanged = False

                ' The Exceptional edges only decrement a holder counter and touch no spinner here.
                ' setMax runs after the row is deleted.
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Body" Then
                    bodyEdgeHolder = bodyEdgeHolder - 1
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Quickness" Then
                    quickEdgeHolder = quickEdgeHolder - 1
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Strength" Then
                    strEdgeHolder = strEdgeHolder - 1
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Intelligence" Then
                    intelEdgeHolder = intelEdgeHolder - 1
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Charisma" Then
                    charEdgeHolder = charEdgeHolder - 1
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Willpower" Then
                    willEdgeHolder = willEdgeHolder - 1
                End If
                'And the animal versions:
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Body (Animal)" Then
                    animalBodyEdgeHolder = animalBodyEdgeHolder - 1
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Quickness (Animal)" Then
                    animalQuickEdgeHolder = animalQuickEdgeHolder - 1
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Exceptional Strength (Animal)" Then
                    animalStrEdgeHolder = animalStrEdgeHolder - 1
                End If
                ' Both Bio-Rejection variants bring back the cyberware label and combo box and
                ' clear bioReject.
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Bio-Rejection Non-Magical" Or edgesFlawsDT2.Rows(myLoop).Item(0) = "Bio-Rejection Magical" Then
                    Label78.Show()
                    CyberComBox.Show()
                    bioReject = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Sensitive System Non-Magical" Or edgesFlawsDT2.Rows(myLoop).Item(0) = "Sensitive System Magical" Then
                    ' The loop variable is menuOne's own cyberDR field, so that field is left on
                    ' the last cyberware row. Each row's column-1 value is applied to the essence
                    ' text and taken off totalEssenceSpent, and then calculateEssAndBioAndMP
                    ' recomputes the derived values.
                    For Each My.Forms.menuOne.cyberDR In My.Forms.menuOne.cyberDT2.Rows
                        essence.Text = essence.Text + My.Forms.menuOne.cyberDR(1)
                        totalEssenceSpent = totalEssenceSpent - My.Forms.menuOne.cyberDR(1)
                    Next
                    calculateEssAndBioAndMP()
                    sensSystem = False
                End If
                ' Both education edges share one flag, so removing either one clears it.
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Technical School Education" Or edgesFlawsDT2.Rows(myLoop).Item(0) = "College Education" Then
                    educated = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Uneducated" Then
                    uneducated = False
                    ' Knowledge points are recomputed as five per augmented Intelligence, plus the
                    ' points bought, minus the points given to language. For example, Intelligence
                    ' 4, 3 bought and 6 given gives 20 + 3 - 6 = 17. Illiterate below uses the
                    ' same formula.
                    kSkillPts.Text = (IntelAug.Text * 5 + kskillptsbought) - givenToLanguage
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Illiterate" Then
                    illiterate = False
                    kSkillPts.Text = (IntelAug.Text * 5 + kskillptsbought) - givenToLanguage
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Infirm -1" Then
                    ' Infirm -N raises the Body, Quickness and Strength maximums by N and resets
                    ' their limit numbers to the saved originals. For example, Infirm -2 with
                    ' bodyMax 4 gives 6.
                    bodyMax = bodyMax + 1
                    quickMax = quickMax + 1
                    strMax = strMax + 1
                    bodyLimitNum = originalBodyLimitNum
                    strLimitNum = originalStrLimitNum
                    quickLimitNum = originalQuickLimitNum
                    ' Race index 19 also has animal attributes, so their maximums and limits are
                    ' restored the same way.
                    If raceComBox.SelectedIndex = 19 Then
                        animalBodyMax = animalBodyMax + 1
                        animalQuickMax = animalQuickMax + 1
                        animalStrMax = animalStrMax + 1
                        animalBodyLimitNum = originalAnimalBodyLimitNum
                        animalQuickLimitNum = originalAnimalQuickLimitNum
                        animalStrLimitNum = originalAnimalStrLimitNum
                    End If
                    infirmOne = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Infirm -2" Then
                    ' The step is 2 here, and the -3, -4 and -5 blocks below add 3, 4 and 5 to
                    ' every maximum in the same pattern.
                    bodyMax = bodyMax + 2
                    quickMax = quickMax + 2
                    strMax = strMax + 2
                    bodyLimitNum = originalBodyLimitNum
                    strLimitNum = originalStrLimitNum
                    quickLimitNum = originalQuickLimitNum
                    If raceComBox.SelectedIndex = 19 Then
                        animalBodyMax = animalBodyMax + 2
                        animalQuickMax = animalQuickMax + 2
                        animalStrMax = animalStrMax + 2
                        animalBodyLimitNum = originalAnimalBodyLimitNum
                        animalQuickLimitNum = originalAnimalQuickLimitNum
                        animalStrLimitNum = originalAnimalStrLimitNum
                    End If
                    infirmTwo = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Infirm -3" Then
                    bodyMax = bodyMax + 3
                    quickMax = quickMax + 3
                    strMax = strMax + 3
                    bodyLimitNum = originalBodyLimitNum
                    strLimitNum = originalStrLimitNum
                    quickLimitNum = originalQuickLimitNum
                    If raceComBox.SelectedIndex = 19 Then
                        animalBodyMax = animalBodyMax + 3
                        animalQuickMax = animalQuickMax + 3
                        animalStrMax = animalStrMax + 3
                        animalBodyLimitNum = originalAnimalBodyLimitNum
                        animalQuickLimitNum = originalAnimalQuickLimitNum
                        animalStrLimitNum = originalAnimalStrLimitNum
                    End If
                    infirmThree = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Infirm -4" Then
                    bodyMax = bodyMax + 4
                    quickMax = quickMax + 4
                    strMax = strMax + 4
                    bodyLimitNum = originalBodyLimitNum
                    strLimitNum = originalStrLimitNum
                    quickLimitNum = originalQuickLimitNum
                    If raceComBox.SelectedIndex = 19 Then
                        animalBodyMax = animalBodyMax + 4
                        animalQuickMax = animalQuickMax + 4
                        animalStrMax = animalStrMax + 4
                        animalBodyLimitNum = originalAnimalBodyLimitNum
                        animalQuickLimitNum = originalAnimalQuickLimitNum
                        animalStrLimitNum = originalAnimalStrLimitNum
                    End If
                    infirmFour = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Infirm -5" Then
                    bodyMax = bodyMax + 5
                    quickMax = quickMax + 5
                    strMax = strMax + 5
                    bodyLimitNum = originalBodyLimitNum
                    strLimitNum = originalStrLimitNum
                    quickLimitNum = originalQuickLimitNum
                    If raceComBox.SelectedIndex = 19 Then
                        animalBodyMax = animalBodyMax + 5
                        animalQuickMax = animalQuickMax + 5
                        animalStrMax = animalStrMax + 5
                        animalBodyLimitNum = originalAnimalBodyLimitNum
                        animalQuickLimitNum = originalAnimalQuickLimitNum
                        animalStrLimitNum = originalAnimalStrLimitNum
                    End If
                    infirmFive = False
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Extra Contact" Then
                    ' Losing this edge shrinks the free-contact allowance by one, and if the owned
                    ' contacts then exceed it, 5000 nuyen is charged. For example, with 3 free and
                    ' 3 owned, the allowance drops to 2 and 3 > 2 triggers the charge. If
                    ' spendNuyen sets stopHere, the allowance is put back and the row is kept.
                    freeContactsAmount = freeContactsAmount - 1
                    If contactsCount > freeContactsAmount Then
                        spendNuyen(5000, 0, 1, "No", 1)
                        If stopHere = True Then
                            freeContactsAmount = freeContactsAmount + 1
                        End If
                    End If
                End If
                If edgesFlawsDT2.Rows(myLoop).Item(0) = "Friends Abroad" Then
                    ' Friends Abroad follows the same allowance-and-charge rule as Extra Contact.
                    freeContactsAmount = freeContactsAmount - 1
                    If contactsCount > freeContactsAmount Then
                        spendNuyen(5000, 0, 1, "No", 1)
                        If stopHere = True Then
                            freeContactsAmount = freeContactsAmount + 1
                        End If
                    End If
                End If
                'Finally, we refund the correct number of karma points and delete that line:
                If Not stopHere = True Then
                    ' The refund happens only while spending is on. Column 1 of the grid holds the
                    ' entry's cost, and subtracting its negation adds it back. A cost of 5 raises
                    ' goodKarma by 5 and lowers totalPointsSpent by 5, while a flaw worth -3
                    ' lowers goodKarma by 3.
                    If spendingCheckBox.Checked = True Then
                        goodKarma.Value = goodKarma.Value - (-edgesFlawsDataGrid.Rows(myLoop).Cells(1).Value)
                        totalPointsSpent = totalPointsSpent - edgesFlawsDataGrid.Rows(myLoop).Cells(1).Value
                    End If
                    edgesFlawsDT2.Rows.Remove(edgesFlawsDT2.Rows(myLoop))
                    ' After the deletion, the same index is reselected unless it is now the final
                    ' grid row, in which case the row above it is selected. The reselection is
                    ' skipped when the grid has one row or fewer.
                    If edgesFlawsDataGrid.Rows.Count > 1 Then
                        If myLoop <> edgesFlawsDataGrid.Rows.Count - 1 Then
                            edgesFlawsDataGrid.Rows(myLoop).Cells(1).Selected = True
                        Else
                            edgesFlawsDataGrid.Rows(myLoop - 1).Cells(1).Selected = True
                        End If
                    End If
                    ' setMax runs only after a successful removal, once all the holder counters
                    ' and limits above have been adjusted.
                    setMax()
                End If
            Else
                ' This is reached when a cell is selected but the first column of the selected row
                ' is empty.
                MsgBox("You must first select an edge or a flaw to remove.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If
        ' Both flags are cleared on every path, so the next operation never starts out aborted.
        stopHere = False
        boughtFree = False
    End Sub

    Private Sub addEdgeFlaw_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addEdgeFlaw.Click
        'This will create a brand new Edge or Flaw and add it to 
        'the table of edges and flaws.
        Dim newEdgeFlawM As New newEdgeFlaw
        ' The row is created from the master edgesFlawsDT before the dialog opens, and it is
        ' simply dropped if the dialog is cancelled.
        Dim newEdgeFlawDR As DataRow = edgesFlawsDT.NewRow
        If newEdgeFlawM.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the name is checked for emptiness. The rating, type and book fields are copied
            ' as they are.
            If Not newEdgeFlawM.newEFName.Text = Nothing Then
                newEdgeFlawDR.Item(0) = newEdgeFlawM.newEFName.Text
                newEdgeFlawDR.Item(1) = newEdgeFlawM.newEFRatingComBox.SelectedItem
                newEdgeFlawDR.Item(2) = newEdgeFlawM.newEFTypeComBox.SelectedItem
                newEdgeFlawDR.Item(3) = newEdgeFlawM.bookTextBox.Text
                ' The new name is compared with every master row, and a match sets stopHere so the
                ' row is not added.
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(0) = newEdgeFlawM.newEFName.Text Then
                        stopHere = True
                    End If
                Next
                If Not stopHere = True Then
                    edgesFlawsDT.Rows.Add(newEdgeFlawDR)
                    ' The new entry is listed in its type's drop-down before buyEdgeFlaw runs, so
                    ' the purchase uses the same name lookup as a normal pick.
                    populateEdgesFlaws(newEdgeFlawDR.Item(2), False)
                    buyEdgeFlaw(newEdgeFlawDR.Item(0))
                    ' Selecting the second-to-last grid row puts the focus on the entry that was
                    ' just bought.
                    edgesFlawsDataGrid.Rows(edgesFlawsDataGrid.Rows.Count - 2).Cells(0).Selected = True
                Else
                    MsgBox("An edge or a flaw with that name already exists...please check for it in one of the drop-down boxes.", MsgBoxStyle.Exclamation, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("All fields must have a value - your custom edge or flaw was not accepted.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If
        stopHere = False
        newEdgeFlawM.Dispose()
    End Sub

    Private Sub addGear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addGear.Click
        Dim pageMax As New newEquipment
        Dim newGearDT As DataRow = My.Forms.menuOne.gearDT.NewRow
        If pageMax.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Name, cost, SI and type are always required. Multi-rating gear that is not Armor
            ' also needs a rating, which is checked just below.
            If Not pageMax.newGearName.Text = Nothing And Not pageMax.newGearCost.Value = Nothing And Not pageMax.newGearSI.Value = Nothing And pageMax.newGearType.SelectedItem <> Nothing Then
                If pageMax.newGearMultiRating.SelectedItem = "Yes" And pageMax.newGearType.SelectedItem <> "Armor" Then
                    If pageMax.newGearRating.Value = Nothing Then
                        stopHere = True
                        MsgBox("All required fields must have a value - your piece of equipment was not accepted.", MsgBoxStyle.Exclamation, "Warning")
                    End If
                End If
                If Not stopHere = True Then
                    newGearDT.Item(0) = pageMax.newGearName.Text
                    newGearDT.Item(1) = pageMax.newGearConceal.Value
                    ' An empty rating is stored as 0. For Armor, column 2 is then overwritten with
                    ' the text of the armor rating box, and multi-rating is forced to No.
                    If pageMax.newGearRating.Value = Nothing Then
                        newGearDT.Item(2) = 0
                    Else
                        newGearDT.Item(2) = pageMax.newGearRating.Value
                    End If
                    newGearDT.Item(3) = pageMax.newGearWeight.Value
                    newGearDT.Item(4) = pageMax.newGearCost.Value
                    newGearDT.Item(5) = pageMax.newGearSI.Value
                    newGearDT.Item(6) = pageMax.newGearType.SelectedItem
                    newGearDT.Item(7) = ""

                    If pageMax.newGearType.SelectedItem = "Armor" Then
                        newGearDT.Item(8) = "No"
                        newGearDT.Item(2) = pageMax.armorRatingText.Text
                    Else
                        newGearDT.Item(8) = pageMax.newGearMultiRating.SelectedItem
                    End If
                    newGearDT.Item(9) = pageMax.availNumBox.Value
                    newGearDT.Item(10) = pageMax.bookTextBox.Text

                    ' The duplicate scan uses menuOne's gearDR field as its loop variable and
                    ' compares column 0 of each row with the new name.
                    For Each My.Forms.menuOne.gearDR In My.Forms.menuOne.gearDT.Rows
                        If My.Forms.menuOne.gearDR(0) = newGearDT.Item(0) Then
                            stopHere = True
                        End If
                    Next
                    If Not stopHere = True Then
                        My.Forms.menuOne.gearDT.Rows.Add(newGearDT)
                        populateGear(newGearDT.Item(6), False)
                    Else
                        MsgBox("A piece of equipment with that name already exists...please check for it in one of the drop-down boxes.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                    End If
                    ' buyGear is called with the name whether or not the row was added. The grid
                    ' selection only moves when no duplicate was found.
                    buyGear(newGearDT.Item(0))
                    If Not stopHere = True Then
                        gearDataGrid.Rows(gearDataGrid.Rows.Count - 2).Cells(1).Selected = True
                    End If
                End If
            Else
                MsgBox("All required fields must have a value - your piece of equipment was not accepted.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If
        ' stopHere is cleared and the dialog is disposed on every path, including a cancel.
        stopHere = False
        pageMax.Dispose()
    End Sub

#Region "Contacts"
    Private Sub contactsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contactsComBox.SelectionChangeCommitted
        Dim addSSMod As New contacts
        Dim addContact As DataRow = contactsDT2.NewRow
        ' A rating-1 contact costs 5000 nuyen only once the owned contacts reach the free
        ' allowance. For example, with 2 free, the first two are free and the third is charged.
        ' contactsCount grows only if spendNuyen did not set stopHere.
        If contactsComBox.SelectedIndex = 0 Then
            addContact.Item(1) = 1
            addContact.Item(2) = "Contact"
            If contactsCount >= freeContactsAmount Then
                spendNuyen(5000, 0, 1, "No", 1)
            End If
            If Not stopHere = True Then
                contactsCount = contactsCount + 1
            End If
        End If
        If contactsComBox.SelectedIndex = 1 Then
            addContact.Item(1) = 2
            addContact.Item(2) = "Contact"
            ' A rating-2 contact always costs 10000 and a rating-3 contact always costs 200000,
            ' and neither changes contactsCount.
            spendNuyen(10000, 0, 1, "No", 1)
        End If
        If contactsComBox.SelectedIndex = 2 Then
            addContact.Item(1) = 3
            addContact.Item(2) = "Contact"
            spendNuyen(200000, 0, 1, "No", 1)
        End If
        If contactsComBox.SelectedIndex = 3 Then
            ' Indices 3 through 9 are enemies with ratings 0 through 6. They charge nothing, so
            ' the refund path below ignores them.
            addContact.Item(1) = 0
            addContact.Item(2) = "Enemy"
        End If
        If contactsComBox.SelectedIndex = 4 Then
            addContact.Item(1) = 1
            addContact.Item(2) = "Enemy"
        End If
        If contactsComBox.SelectedIndex = 5 Then
            addContact.Item(1) = 2
            addContact.Item(2) = "Enemy"
        End If
        If contactsComBox.SelectedIndex = 6 Then
            addContact.Item(1) = 3
            addContact.Item(2) = "Enemy"
        End If
        If contactsComBox.SelectedIndex = 7 Then
            addContact.Item(1) = 4
            addContact.Item(2) = "Enemy"
        End If
        If contactsComBox.SelectedIndex = 8 Then
            addContact.Item(1) = 5
            addContact.Item(2) = "Enemy"
        End If
        If contactsComBox.SelectedIndex = 9 Then
            addContact.Item(1) = 6
            addContact.Item(2) = "Enemy"
        End If
        addContact.Item(3) = ""
        If Not stopHere = True Then
            ' tempTypeHolder tells the shared contacts dialog which kind of entry is being named.
            ' It is reset to Nothing after the dialog closes.
            My.Forms.menuOne.tempTypeHolder = "contact"
            If addSSMod.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Pressing OK with an empty name is treated like a cancel: stopHere is set and no
                ' row is added.
                If Not addSSMod.SStypeName.Text = Nothing Then
                    addContact.Item(0) = addSSMod.SStypeName.Text
                Else
                    MsgBox("You must enter a name for your contact/enemy.", MsgBoxStyle.Exclamation, "Warning")
                    stopHere = True
                End If
            Else
                stopHere = True
            End If
            If Not stopHere = True Then
                contactsDT2.Rows.Add(addContact)
            Else
                ' With no name, whatever this contact was charged above is given back.
                If contactsComBox.SelectedIndex = 0 Then
                    ' For rating 1, the refund depends on the count after the increment. With 2
                    ' free and 2 owned, the contact was charged and the count rose to 3, so 3 > 2
                    ' refunds 5000 and the count returns to 2. With 1 owned, it was free, the
                    ' count became 2, and 2 > 2 correctly refunds nothing.
                    If contactsCount > freeContactsAmount Then spendNuyen(0, 5000, 1, "No", 1)
                    contactsCount = contactsCount - 1
                End If
                If contactsComBox.SelectedIndex = 1 Then spendNuyen(0, 10000, 1, "No", 1)
                If contactsComBox.SelectedIndex = 2 Then spendNuyen(0, 200000, 1, "No", 1)
            End If
        End If
        My.Forms.menuOne.tempTypeHolder = Nothing
        addSSMod.Dispose()
        ' stopHere and boughtFree are cleared on every path, including when spendNuyen aborted
        ' before the dialog was shown.
        stopHere = False
        boughtFree = False
    End Sub

#End Region

End Class
