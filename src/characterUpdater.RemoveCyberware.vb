' Removes the selected cyberware or bioware item from the character and undoes what installing it
' set up. The click first refuses the removal if another item names this one as its host. It then
' optionally refunds nuyen and returns essence or bio index, with a floor for items seated in
' replacement eyes or ears. Next it reverses the attribute augment counters and feature flags tied
' to the item's name, drops any linked deck, weapon or armor row, and deletes the row from
' menuOne.cyberDT2. Prices, essence and the host link come from the selected cyberDataGrid row,
' while the name checks read cyberDT2 at the same index, so the grid and the table must list items
' in the same order. Every click ends by recalculating through calculateEssAndBioAndMP and
' calculate and by clearing the shared stopHere and boughtFree fields.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every path through this handler, including both "nothing selected" warnings, falls through
    ''' to the recalculation and flag reset at the end. The grid row supplies the refund values. The
    ''' item's name is then read from menuOne.cyberDT2 at the same rowIndex, so all augment and flag
    ''' updates depend on the grid row and the table row at that position being the same item.
    ''' </summary>
    Private Sub removeCyberware_Click(ByVal sender As Object, ByVal e As EventArgs) Handles removeCyberware.Click
        Dim rowIndex, cost As Integer
        Dim earReplacement, eyeReplacement As Boolean
        ' The essence copies used for the floor tests may be doubled below. The refunds themselves
        ' are always computed from the undoubled cell value in column 1.
        Dim installedEss, removedEss, pairEss As Double
        ' The remainders are declared Object because they hold arithmetic done directly on raw
        ' cell values. Their later comparisons and divisions therefore resolve at run time.
        Dim pairRemainder As Object
        Dim leftEss As Double
        Dim leftRemainder As Object
        Dim rightEss As Double
        Dim rightRemainder As Object
        Dim earEss As Double
        Dim earRemainder As Object
        Dim deckCounter, deckIndex, weaponCounter, weaponIndex As Integer

        ' An empty selection and a selected row with no name in column 0 both lead to the same
        ' warning. Nothing is removed in either case, but the recalculation at the end still runs.
        If cyberDataGrid.SelectedCells.Count <> 0 Then
            If cyberDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                ' rowIndex is taken from the first selected cell. It indexes both cyberDataGrid
                ' and menuOne.cyberDT2 for the rest of the handler.
                rowIndex = cyberDataGrid.SelectedCells(0).RowIndex
                ' Column 12 of a row names the item it is installed in. Any row whose host equals
                ' the selected item's name blocks the removal, so children must be removed before
                ' their host. The loop variable is the shared field menuOne.cyberDR, which is left
                ' pointing at the table's last row.
                For Each My.Forms.menuOne.cyberDR In My.Forms.menuOne.cyberDT2.Rows
                    If My.Forms.menuOne.cyberDR(12) = cyberDataGrid.Rows(rowIndex).Cells(0).Value Then
                        MsgBox("Cannot remove cyberware - there is cyberware installed in this item that will have to be removed first.", MsgBoxStyle.Exclamation, "Warning")
                        ' The warning appears once for each child row found, and stopHere stays
                        ' set until the final lines of this handler clear it.
                        stopHere = True
                    End If
                Next
                If Not stopHere Then
                    ' The nuyen refund happens only while spendingCheckBox is ticked. With the box
                    ' cleared, removing the item returns no money.
                    If spendingCheckBox.Checked Then
                        ' Column 5 already holds the graded and discounted price that was
                        ' charged, so it comes back as it was bought: with column 8 and the
                        ' rating in column 2.
                        cost = CInt(cyberDataGrid.Rows(rowIndex).Cells(5).Value)
                        spendNuyen(0, cost, CDbl(cyberDataGrid.Rows(rowIndex).Cells(6).Value), cyberDataGrid.Rows(rowIndex).Cells(8).Value, cyberDataGrid.Rows(rowIndex).Cells(2).Value)
                    End If
                    ' A "Yes" in column 11 marks an item installed inside a host. Essence for such
                    ' items goes through the host and eye/ear rules below rather than through the
                    ' column 7 category test.
                    If cyberDataGrid.Rows(rowIndex).Cells(11).Value = "Yes" Then
                        For Each My.Forms.menuOne.cyberDR In My.Forms.menuOne.cyberDT2.Rows
                            ' The host is found by name, so every host row with that name
                            ' gets back the child's ECU from column 3, which is stored negative.
                            ' With the host at 0 and a -4 child, the host is back at 4.
                            If My.Forms.menuOne.cyberDR(0) = cyberDataGrid.Rows(rowIndex).Cells(12).Value Then
                                installedEss = CDbl(My.Forms.menuOne.cyberDR(3))
                                removedEss = CDbl(cyberDataGrid.Rows(rowIndex).Cells(3).Value)
                                My.Forms.menuOne.cyberDR(3) = installedEss - removedEss
                            End If
                        Next
                        ' These flags record whether the host was a replacement eye or ear. The
                        ' check further down uses them so that the full essence refund runs only
                        ' when no floor rule applied.
                        eyeReplacement = False
                        earReplacement = False
                        ' For a cyber-replacement pair of eyes, the first 0.5 of essence spent on
                        ' eye work is a floor, and only essence above it is returned. The host
                        ' name in column 12 selects this branch.
                        If cyberDataGrid.Rows(rowIndex).Cells(12).Value = "Eye, Cyber Replacement - Pair" Then
                            eyeReplacement = True
                            pairEss = CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value)
                            ' When sensSystem is set or the totem at index 7 is chosen, the item's
                            ' essence counts double in the floor test. The amount refunded is
                            ' halved instead.
                            If sensSystem Or totemsComBox.SelectedIndex = 7 Then pairEss *= 2
                            ' Example: the eyes total 1.0 and the item is 0.3. Then 1.0 - 0.3 =
                            ' 0.7, which is above 0.5, so the whole 0.3 is returned.
                            If totalEssenceUsedInEyes - pairEss > 0.5 Then
                                spendEssence(0, CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value))
                            Else
                                ' Example: the eyes total 0.7 and the item is 0.3. Then 0.3 - (0.5
                                ' - 0.4) = 0.2 is returned. With a total of 0.4 and an item of
                                ' 0.2, the result is -0.1 and nothing is returned.
                                pairRemainder = cyberDataGrid.Rows(rowIndex).Cells(1).Value - (0.5 - (totalEssenceUsedInEyes - pairEss))
                                If pairRemainder > 0 Then
                                    If sensSystem Or totemsComBox.SelectedIndex = 7 Then
                                        spendEssence(0, CDbl(pairRemainder / 2))
                                    Else
                                        spendEssence(0, CDbl(pairRemainder))
                                    End If
                                End If
                            End If
                            ' The running eye total always drops by the undoubled column 1 value,
                            ' whichever refund branch was taken.
                            totalEssenceUsedInEyes = CDbl(totalEssenceUsedInEyes - cyberDataGrid.Rows(rowIndex).Cells(1).Value)
                        End If
                        ' A single left replacement eye has a floor of 0.25. Example: the total is
                        ' 0.4 and the item is 0.2, so 0.2 - (0.25 - 0.2) = 0.15 is returned.
                        ' Unlike the pair, spendEssence is still called when the clamped remainder
                        ' is 0.
                        If cyberDataGrid.Rows(rowIndex).Cells(12).Value = "Eye, Cyber Replacement - Left" Then
                            eyeReplacement = True
                            leftEss = CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value)
                            If sensSystem Or totemsComBox.SelectedIndex = 7 Then leftEss *= 2
                            If totalEssenceUsedInLeftEye - leftEss > 0.25 Then
                                spendEssence(0, CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value))
                            Else
                                leftRemainder = cyberDataGrid.Rows(rowIndex).Cells(1).Value - (0.25 - (totalEssenceUsedInLeftEye - leftEss))
                                ' As for the pair, a removal inside the floor returns nothing.
                                If leftRemainder < 0 Then leftRemainder = 0
                                If sensSystem Or totemsComBox.SelectedIndex = 7 Then
                                    spendEssence(0, CDbl(leftRemainder / 2))
                                Else
                                    spendEssence(0, CDbl(leftRemainder))
                                End If
                            End If
                            totalEssenceUsedInLeftEye = CDbl(totalEssenceUsedInLeftEye - cyberDataGrid.Rows(rowIndex).Cells(1).Value)
                        End If
                        ' The right eye mirrors the left, with its own running total and the same
                        ' 0.25 floor.
                        If cyberDataGrid.Rows(rowIndex).Cells(12).Value = "Eye, Cyber Replacement - Right" Then
                            eyeReplacement = True
                            rightEss = CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value)
                            If sensSystem Or totemsComBox.SelectedIndex = 7 Then rightEss *= 2
                            If totalEssenceUsedInRightEye - rightEss > 0.25 Then
                                spendEssence(0, CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value))
                            Else
                                rightRemainder = cyberDataGrid.Rows(rowIndex).Cells(1).Value - (0.25 - (totalEssenceUsedInRightEye - rightEss))
                                ' As for the pair, a removal inside the floor returns nothing.
                                If rightRemainder < 0 Then rightRemainder = 0
                                If sensSystem Or totemsComBox.SelectedIndex = 7 Then
                                    spendEssence(0, CDbl(rightRemainder / 2))
                                Else
                                    spendEssence(0, CDbl(rightRemainder))
                                End If
                            End If
                            totalEssenceUsedInRightEye = CDbl(totalEssenceUsedInRightEye - cyberDataGrid.Rows(rowIndex).Cells(1).Value)
                        End If
                        ' A pair of cyber-replacement ears uses the same 0.5 floor and the same
                        ' doubling as the eye pair, tracked in totalEssenceUsedInEars.
                        If cyberDataGrid.Rows(rowIndex).Cells(12).Value = "Ear, Cyber Replacement - Pair" Then
                            earReplacement = True
                            earEss = CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value)
                            If sensSystem Or totemsComBox.SelectedIndex = 7 Then earEss *= 2
                            If totalEssenceUsedInEars - earEss > 0.5 Then
                                spendEssence(0, CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value))
                            Else
                                earRemainder = cyberDataGrid.Rows(rowIndex).Cells(1).Value - (0.5 - (totalEssenceUsedInEars - earEss))
                                If earRemainder > 0 Then
                                    If sensSystem Or totemsComBox.SelectedIndex = 7 Then
                                        spendEssence(0, CDbl(earRemainder / 2))
                                    Else
                                        spendEssence(0, CDbl(earRemainder))
                                    End If
                                End If
                            End If
                            totalEssenceUsedInEars = CDbl(totalEssenceUsedInEars - cyberDataGrid.Rows(rowIndex).Cells(1).Value)
                        End If
                        ' A child of any host other than these four replacement items gets its
                        ' full column 1 essence back.
                        If Not eyeReplacement And Not earReplacement Then spendEssence(0, CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value))
                    Else
                        ' For a free-standing item, the column 7 category decides which pool is
                        ' refunded. spendEssence gets 0 and the positive amount, as in every other
                        ' refund here, while spendBio gets the amount negated. A row whose
                        ' category is neither "Cyberware" nor "Bioware" refunds nothing.
                        If cyberDataGrid.Rows(rowIndex).Cells(7).Value = "Cyberware" Then spendEssence(0, CDbl(cyberDataGrid.Rows(rowIndex).Cells(1).Value))
                        If cyberDataGrid.Rows(rowIndex).Cells(7).Value = "Bioware" Then spendBio(CDbl(-cyberDataGrid.Rows(rowIndex).Cells(1).Value))
                    End If
                    ' These two checks read the name from the grid cell. From the next check on,
                    ' the name is read from menuOne.cyberDT2 at the same index.
                    If cyberDataGrid.Rows(rowIndex).Cells(0).Value = "Adrenal Pump, Level 1" Or
                        cyberDataGrid.Rows(rowIndex).Cells(0).Value = "Adrenal Pump, Level 2" Then adrenalPump = False
                    If cyberDataGrid.Rows(rowIndex).Cells(0).Value = "Eye, Cyber Replacement - Pair" Or
                        cyberDataGrid.Rows(rowIndex).Cells(0).Value = "Eye, Cyber Replacement - Left" Or
                        cyberDataGrid.Rows(rowIndex).Cells(0).Value = "Eye, Cyber Replacement - Right" Then cyberEyes = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Math SPU, Rating 1" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Math SPU, Rating 2" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Math SPU, Rating 3" Then mathSpu = 0
                    ' Each bone lacing grade takes back the body augment it added and deletes the
                    ' armor row named "Bone Lacing Armor" through removeArmorRow4Cyberware.
                    ' Plastic, aluminum, ceramic and kevlar take back 1 body; titanium takes back
                    ' 2.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Bone Lacing, Plastic" Then
                        totalBodyAugments = totalBodyAugments - 1
                        removeArmorRow4Cyberware("Bone Lacing Armor")
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Bone Lacing, Aluminum" Then
                        totalBodyAugments = totalBodyAugments - 1
                        removeArmorRow4Cyberware("Bone Lacing Armor")
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Bone Lacing, Ceramic" Then
                        totalBodyAugments = totalBodyAugments - 1
                        removeArmorRow4Cyberware("Bone Lacing Armor")
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Bone Lacing, Kevlar" Then
                        totalBodyAugments = totalBodyAugments - 1
                        removeArmorRow4Cyberware("Bone Lacing Armor")
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Bone Lacing, Titanium" Then
                        totalBodyAugments = totalBodyAugments - 2
                        removeArmorRow4Cyberware("Bone Lacing Armor")
                    End If
                    ' Boosted Reflexes subtracts 1, 1 or 2 from the initiative augments for levels
                    ' 1 to 3. Levels 2 and 3 also subtract 1 or 2 from reaction.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Boosted Reflexes, Level 1" Then totalInitAugments = totalInitAugments - 1 : boostedReflexes = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Boosted Reflexes, Level 2" Then
                        totalInitAugments = totalInitAugments - 1
                        boostedReflexes = False
                        totalReactAugments = totalReactAugments - 1
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Boosted Reflexes, Level 3" Then
                        totalInitAugments = totalInitAugments - 2
                        boostedReflexes = False
                        totalReactAugments = totalReactAugments - 2
                    End If
                    ' Dermal Sheathing takes back 2, 3 or 4 body for levels 1 to 3. Dermal Plating
                    ' below takes back 1, 2 or 3.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Dermal Sheathing, Level 1" Then
                        totalBodyAugments = totalBodyAugments - 2
                        dermalSheathing = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Dermal Sheathing, Level 2" Then
                        totalBodyAugments = totalBodyAugments - 3
                        dermalSheathing = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Dermal Sheathing, Level 3" Then
                        totalBodyAugments = totalBodyAugments - 4
                        dermalSheathing = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Dermal Plating, Level 1" Then
                        totalBodyAugments = totalBodyAugments - 1
                        dermalPlating = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Dermal Plating, Level 2" Then
                        totalBodyAugments = totalBodyAugments - 2
                        dermalPlating = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Dermal Plating, Level 3" Then
                        totalBodyAugments = totalBodyAugments - 3
                        dermalPlating = False
                    End If
                    ' reactEnhance is decremented as a count rather than cleared, so other
                    ' Reaction Enhancer rows still installed keep their share.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Reaction Enhancer" Then
                        totalReactAugments = totalReactAugments - 1
                        reactEnhance = reactEnhance - 1
                    End If
                    ' Wired Reflexes at level n subtracts n from initiative and 2n from reaction.
                    ' For example, level 3 subtracts 3 and 6.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Wired Reflexes, Level 1" Then
                        totalInitAugments = totalInitAugments - 1
                        totalReactAugments = totalReactAugments - 2
                        wiredReflexes = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Wired Reflexes, Level 2" Then
                        totalInitAugments = totalInitAugments - 2
                        totalReactAugments = totalReactAugments - 4
                        wiredReflexes = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Wired Reflexes, Level 3" Then
                        totalInitAugments = totalInitAugments - 3
                        totalReactAugments = totalReactAugments - 6
                        wiredReflexes = False
                    End If
                    ' Muscle Augmentation and Cerebral Booster subtract their level from strength
                    ' or intelligence augments.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Augmentation, Level 1" Then totalStrAugments = totalStrAugments - 1 : muscleAugmentation = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Augmentation, Level 2" Then totalStrAugments = totalStrAugments - 2 : muscleAugmentation = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Augmentation, Level 3" Then totalStrAugments = totalStrAugments - 3 : muscleAugmentation = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Augmentation, Level 4" Then totalStrAugments = totalStrAugments - 4 : muscleAugmentation = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cerebral Booster, Level 1" Then totalIntelAugments = totalIntelAugments - 1
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cerebral Booster, Level 2" Then totalIntelAugments = totalIntelAugments - 2
                    ' Muscle Replacement at rating n subtracts n from both quickness and strength
                    ' and zeroes muscleReplaceAmount.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Replacement, Rating 1" Then
                        totalQuickAugments = totalQuickAugments - 1
                        totalStrAugments = totalStrAugments - 1
                        muscleReplace = False
                        muscleReplaceAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Replacement, Rating 2" Then
                        totalQuickAugments = totalQuickAugments - 2
                        totalStrAugments = totalStrAugments - 2
                        muscleReplace = False
                        muscleReplaceAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Replacement, Rating 3" Then
                        totalQuickAugments = totalQuickAugments - 3
                        totalStrAugments = totalStrAugments - 3
                        muscleReplace = False
                        muscleReplaceAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Replacement, Rating 4" Then
                        totalQuickAugments = totalQuickAugments - 4
                        totalStrAugments = totalStrAugments - 4
                        muscleReplace = False
                        muscleReplaceAmount = 0
                    End If
                    ' checkCyberlimbs may already have taken the reaction back and cleared the flag.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Enhanced Articulation" And enhancedArticulation Then totalReactAugments = totalReactAugments - 1 : enhancedArticulation = False
                    ' Synaptic Accelerator takes back 1 or 2 initiative for levels 1 and 2.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Synaptic Accelerator, Level 1" Then
                        synapticAccelerator = False
                        totalInitAugments = totalInitAugments - 1
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Synaptic Accelerator, Level 2" Then
                        synapticAccelerator = False
                        totalInitAugments = totalInitAugments - 2
                    End If
                    ' Move-by-Wire at level n subtracts n from quickness, 2n from reaction and n
                    ' from initiative, and zeroes moveByWireAmount. For example, level 4 subtracts
                    ' 4, 8 and 4.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Move-by-Wire, Level 1" Then
                        totalQuickAugments = totalQuickAugments - 1
                        totalReactAugments = totalReactAugments - 2
                        totalInitAugments = totalInitAugments - 1
                        moveByWire = False
                        moveByWireAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Move-by-Wire, Level 2" Then
                        totalQuickAugments = totalQuickAugments - 2
                        totalReactAugments = totalReactAugments - 4
                        totalInitAugments = totalInitAugments - 2
                        moveByWire = False
                        moveByWireAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Move-by-Wire, Level 3" Then
                        totalQuickAugments = totalQuickAugments - 3
                        totalReactAugments = totalReactAugments - 6
                        totalInitAugments = totalInitAugments - 3
                        moveByWire = False
                        moveByWireAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Move-by-Wire, Level 4" Then
                        totalQuickAugments = totalQuickAugments - 4
                        totalReactAugments = totalReactAugments - 8
                        totalInitAugments = totalInitAugments - 4
                        moveByWire = False
                        moveByWireAmount = 0
                    End If
                    ' Any Symbiotes level resets symbiotesLevel to 0, because only one level is
                    ' recorded.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Symbiotes, Level 1" Then symbiotesLevel = 0
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Symbiotes, Level 2" Then symbiotesLevel = 0
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Symbiotes, Level 3" Then symbiotesLevel = 0
                    ' Muscle Toner at level n subtracts n from quickness and zeroes
                    ' muscleTonerAmount.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Toner, Level 1" Then
                        totalQuickAugments = totalQuickAugments - 1
                        muscleToner = False
                        muscleTonerAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Toner, Level 2" Then
                        totalQuickAugments = totalQuickAugments - 2
                        muscleToner = False
                        muscleTonerAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Toner, Level 3" Then
                        totalQuickAugments = totalQuickAugments - 3
                        muscleToner = False
                        muscleTonerAmount = 0
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Muscle Toner, Level 4" Then
                        totalQuickAugments = totalQuickAugments - 4
                        muscleToner = False
                        muscleTonerAmount = 0
                    End If
                    ' Suprathyroid Gland takes back one point each of body, strength, quickness
                    ' and reaction.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Suprathyroid Gland" Then
                        totalBodyAugments = totalBodyAugments - 1
                        totalStrAugments = totalStrAugments - 1
                        totalQuickAugments = totalQuickAugments - 1
                        totalReactAugments = totalReactAugments - 1
                        suprathyroid = False
                    End If
                    ' Every Orthoskin level deletes the armor row named "Orthoskin Armor" and
                    ' clears the flag.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Orthoskin, Level 1" Then
                        removeArmorRow4Cyberware("Orthoskin Armor")
                        orthoskin = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Orthoskin, Level 2" Then
                        removeArmorRow4Cyberware("Orthoskin Armor")
                        orthoskin = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Orthoskin, Level 3" Then
                        removeArmorRow4Cyberware("Orthoskin Armor")
                        orthoskin = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye, Cyber Replacement - Pair" Then cyberEyes = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cat's Eyes" Then catsEyes = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Nictitating Membranes" Then nictitatingMembranes = False
                    ' Flare Compensation both clears its own flag and counts against cyberEyeMods.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Flare Compensation" Then
                        flareComp = False
                        cyberEyeMods = cyberEyeMods - 1
                    End If
                    ' Each of these eye modifications lowers cyberEyeMods by one. Eye Dart, Eye
                    ' Gun and Eye Tool Laser also appear in the weapon list further down, so
                    ' removing one of them updates both the eye count and the weapon table.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye, Camera" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye, Cosmetic Modification" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Display Link" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Dart" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye, Datajack" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Gun" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Laser, Low Power" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Laser, Medium Power" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Laser, High Power" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Laser, Designator" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Laser, Microphone" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Optiscan Link" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Optiscan Remote Adapter" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Tool Laser" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Light System" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Image Link" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Lowlight Vision" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Microscopic Vision" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Opticam" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Retinal Clock" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Retinal Duplication" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Thermographic Vision" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Ultrasound Vision" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Electronic Vision Magnification, Level 1" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Electronic Vision Magnification, Level 2" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Electronic Vision Magnification, Level 3" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Optical Vision Magnification, Level 1" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Optical Vision Magnification, Level 2" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Optical Vision Magnification, Level 3" Then cyberEyeMods = cyberEyeMods - 1
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Digestive Expansion" Then digestiveExpansion = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Filtration System, Ingested Toxin" Then toxinFilter = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Internal Air Tank" Then internalAirTank = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Extended Volume, Level 1" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Extended Volume, Level 2" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Extended Volume, Level 3" Then extendedVolume = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Chloroplast Skin" Then chloroplast = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Sensitive Skin" Then sensitiveSkin = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Skin Pigmentation" Then skinPigment = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Skillwires" Then skillwires = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Reflex Recorder, Base Skill" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Reflex Recorder, Specialization" Then reflexRecorder = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Filtration System, Air" Then airFilter = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "OXSYS Cybergill" Then oxsys = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Tracheal Filter" Then trachealFilter = False
                    ' A body bonus of 2 belongs to having two full cyber legs. It is taken back
                    ' only if the other leg is still full. Example: with both legs full, removing
                    ' the left subtracts 2; removing the right afterwards subtracts nothing,
                    ' because the left flag is already cleared.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Full Leg, Cyber-Obvious, Left" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Full Leg, Cyber-Synthetic, Left" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Kid Stealth Leg, Left" Then
                        fullCyberLeftLeg = False
                        If fullCyberRightLeg Then totalBodyAugments = totalBodyAugments - 2
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Full Leg, Cyber-Obvious, Right" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Full Leg, Cyber-Synthetic, Right" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Kid Stealth Leg, Right" Then
                        fullCyberRightLeg = False
                        If fullCyberLeftLeg Then totalBodyAugments = totalBodyAugments - 2
                    End If
                    ' Full cyber arms follow the same pairing with a bonus of 1. Each arm checks
                    ' the other arm's flag, so whether its own flag is cleared first or last does
                    ' not matter.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Full Arm, Cyber-Obvious, Left" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Full Arm, Cyber-Synthetic, Left" Then
                        If fullCyberRightArm Then totalBodyAugments = totalBodyAugments - 1
                        fullCyberLeftArm = False
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Full Arm, Cyber-Obvious, Right" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Full Arm, Cyber-Synthetic, Right" Then
                        If fullCyberLeftArm Then totalBodyAugments = totalBodyAugments - 1
                        fullCyberRightArm = False
                    End If
                    ' A cyberdeck installed as cyberware also has a row in deckDT2, and that row
                    ' is removed here.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Allegiance Sigma" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Sony CTY-360-D" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "NovaTech Hyperdeck-6" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "CMT Avatar" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Renraku Kraftwerk-8" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Transys Highlander" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Novatech Slimcase-10" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Fairlight Excalibur" Then
                        deckCounter = -1
                        deckIndex = -1
                        ' deckCounter counts non-matching rows. On a match, deckIndex becomes
                        ' that row's position when exactly one deck row has the name with the
                        ' " (Cyber)" that buyCyberware adds, and stays -1 when none does.
                        For Each deckDR In deckDT2.Rows
                            If deckDR(0) = My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) + " (Cyber)" Then
                                deckIndex = deckCounter + 1
                            Else
                                deckCounter = deckCounter + 1
                            End If
                        Next
                        ' At most one deck row is removed per removal, and the table is left
                        ' unchanged when no name matched.
                        If deckIndex > -1 Then deckDT2.Rows.Remove(deckDT2.Rows(deckIndex))
                    End If
                    ' Cyber weapons and natural weapons also have a row in menuOne.weaponsDT2,
                    ' matched by the plain item name without any suffix.
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber Dartgun" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber Taser" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber Hold-Out Pistol" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber Light Pistol" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber Machine Pistol" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber Heavy Pistol" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber SMG" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber Shotgun" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cybersquirt" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Fangs, Standard" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Fangs, Extendable" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Horns, Standard" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Horns, Retractable" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Cyber Shock Hand" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Oral Dart" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Oral Gun" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Oral Slasher" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Dart" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Gun" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Spur" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Spur, Retractable" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Hand Blade, Standard" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Hand Blade, Retractable" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Hand Razors" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Hand Razors, Improved" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Hand Razors, Retractable" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Hand Razors, Improved, Retractable" Or
                        My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Eye Tool Laser" Then
                        weaponCounter = -1
                        weaponIndex = -1
                        ' The counting works as for decks. Example: with rows "X" then the item,
                        ' the counter moves from -1 to 0 on "X", and the match sets weaponIndex to
                        ' 1. The loop variable is the shared field menuOne.weaponsDR.
                        For Each My.Forms.menuOne.weaponsDR In My.Forms.menuOne.weaponsDT2.Rows
                            If My.Forms.menuOne.weaponsDR(0) = My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) Then
                                weaponIndex = weaponCounter + 1
                            Else
                                weaponCounter = weaponCounter + 1
                            End If
                        Next
                        ' Only the single located weapon row is removed.
                        If weaponIndex > -1 Then My.Forms.menuOne.weaponsDT2.Rows.Remove(My.Forms.menuOne.weaponsDT2.Rows(weaponIndex))
                    End If
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "Orientation System" Then orientationSystem = False
                    If My.Forms.menuOne.cyberDT2.Rows(rowIndex)(0) = "High Frequency Ear Modification" Then highFreqHearing = False
                    ' The table row is removed last because every name check above reads
                    ' menuOne.cyberDT2 at rowIndex. Removing it earlier would make those checks
                    ' read the following item.
                    My.Forms.menuOne.cyberDT2.Rows.Remove(My.Forms.menuOne.cyberDT2.Rows(rowIndex))
                    ' Selection stays at the same position, where the next item now sits. If
                    ' rowIndex is now the last index, it steps back one instead. For example, with
                    ' four grid rows and rowIndex 3, row 2 is selected.
                    If cyberDataGrid.Rows.Count > 1 Then
                        If rowIndex <> cyberDataGrid.Rows.Count - 1 Then
                            cyberDataGrid.Rows(rowIndex).Cells(0).Selected = True
                        Else
                            cyberDataGrid.Rows(rowIndex - 1).Cells(0).Selected = True
                        End If
                    End If
                End If
            Else
                MsgBox("There is no piece of cyberware/bioware currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else
            MsgBox("There is no piece of cyberware/bioware currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
        End If
        ' The recalculation runs on every click, whether or not anything was removed, so the
        ' displayed totals reflect any refunds and cleared flags above.
        calculateEssAndBioAndMP()
        calculate()
        ' stopHere is cleared so that a block caused by a child item does not carry over to the
        ' next click. boughtFree is also cleared at the end of every removal.
        stopHere = False
        boughtFree = False
    End Sub

End Class
