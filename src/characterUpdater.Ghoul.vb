' Makes this form a ghoul, or refuses to undo it, whenever the ghoul box is toggled. Checking the
' box charges the race cost and essence, attaches the required flaw, rolls dice to lower
' Intelligence and Charisma (or substitutes picked in a dialog), adds three fixed zero-point flaws
' and shifts the racial limit fields. Any failure sets stopHere, gives back the player's own
' converted flaw and unchecks the box. Unchecking re-enters the same handler through its unchecked
' branch, which refunds the cost, strips the rows tagged " - Ghoul" and returns the essence,
' unless skipGhoul marks that nothing was charged. Once the change succeeds, ghoulOn stays set and
' any uncheck is turned back. Every pass ends with setMax, a reset of stopHere, skipGhoul and the
' menuOne fields, and a rewrite of the notes box through writeToNotes.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs for both directions of the checkbox, and re-enters itself whenever the code sets
    ''' GhoulCheckBox.Checked, since WinForms raises CheckedChanged on any change of that property.
    ''' Both dialogs are created fresh on every call, nested calls included, and disposed at the
    ''' end.
    ''' </summary>
    Private Sub GhoulCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GhoulCheckBox.CheckedChanged
        Dim ghoulFlaw As New pickRacialFlaw
        Dim ghoulAttForm As New ghoul
        ' The player's own copy of the required flaw and the points it gave, kept so that a failed
        ' ghoul step can put them back.
        Dim ownFlawDR As DataRow = Nothing
        Dim ownFlawPoints As Integer = 0
        ' Checked means an attempt to become a ghoul. Unchecked means either a refusal (ghoulOn
        ' still True) or the clean-up after a failed attempt (ghoulOn False).
        If GhoulCheckBox.Checked = True Then
            ' ghoulOn blocks a repeat. When the unchecked branch re-checks the box, ghoulOn is
            ' already True, so that nested pass charges nothing and goes straight to the common
            ' ending.
            If ghoulOn = False Then
                ghoulOn = True
                ' Set before the flaw dialog opens and cleared to Nothing at the end of every
                ' pass.
                menuOne.albinoOrSS = "ghoul"
                ' Cancelling the flaw dialog goes to the Else below. It sets both stopHere and
                ' skipGhoul, so the box is unchecked without any refund.
                If ghoulFlaw.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Example: goodKarma 3 and raceCostGhoul 5 gives -2, so the change is refused
                    ' before anything is charged. skipGhoul then keeps the nested unchecked pass
                    ' from refunding a cost that was never paid.
                    If goodKarma.Value - menuOne.raceCostGhoul < 0 Then
                        MsgBox("You do not have enough points left to become a Ghoul.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                        skipGhoul = True
                    Else
                        goodKarma.Value = goodKarma.Value - menuOne.raceCostGhoul
                        totalPointsSpent = totalPointsSpent + menuOne.raceCostGhoul
                        ' Charged before the required flaw is bought, whose Sensitive System would
                        ' double it. Paired with spendEssence(0.0, 0.5) in the unchecked branch.
                        spendEssence(0.5, 0.0)
                        ' spendEssence runs before this test, so ghoulEssencePaid is set only when
                        ' stopHere is still clear after it. The unchecked branch gives the essence
                        ' back only when this flag is True.
                        If stopHere = False Then ghoulEssencePaid = True
                    End If
                    If stopHere = False Then
                        ' The required flaw is looked up by name in column 0 of edgesFlawsDT2. If
                        ' the player already owns it, their row is converted rather than a second
                        ' copy being bought.
                        Dim alreadyGot As Boolean
                        alreadyGot = False
                        For Each edgesFlawsDR In edgesFlawsDT2.Rows
                            If edgesFlawsDR.Item(0) = ghoulFlaw.ghoulAdditionalFlaw.SelectedItem Then
                                alreadyGot = True
                            End If
                        Next
                        If alreadyGot = True Then
                            For Each edgesFlawsDR In edgesFlawsDT2.Rows
                                If edgesFlawsDR.Item(0) = ghoulFlaw.ghoulAdditionalFlaw.SelectedItem Then
                                    ' Subtracting the negated column 1 removes the points the flaw
                                    ' gave when they are held as a negative number. With goodKarma
                                    ' 5 and a flaw at -3, 5 - -(-3) = 2, so the conversion goes
                                    ' ahead. With goodKarma 2 the result is -1, so it is refused
                                    ' and the raceCostGhoul already charged is refunded by the
                                    ' nested unchecked pass.
                                    If goodKarma.Value - -edgesFlawsDR.Item(1) < 0 Then
                                        stopHere = True
                                        MsgBox("You have already spent the build points given to you by that flaw...if you really want to be a ghoul, then please replace the points that the required flaw gave you so that Ghoul can take them away.", MsgBoxStyle.Exclamation, "Warning")
                                    Else
                                        goodKarma.Value = goodKarma.Value - -edgesFlawsDR.Item(1)
                                        ' The row and its points are remembered before it is
                                        ' zeroed and tagged " - Ghoul". This lets the failure path
                                        ' restore the name and points and return the points to
                                        ' goodKarma.
                                        ownFlawDR = edgesFlawsDR
                                        ownFlawPoints = edgesFlawsDR.Item(1)
                                        edgesFlawsDR.Item(1) = 0
                                        edgesFlawsDR.Item(0) = edgesFlawsDR.Item(0) + " - Ghoul"
                                    End If
                                End If
                            Next
                        Else
                            ' spendingCheckBox is unchecked around the purchase with autoChanged
                            ' raised. Afterwards it is re-checked only when spendingIsChecked is
                            ' set, and autoChanged is lowered again.
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            buyEdgeFlaw(CStr(ghoulFlaw.ghoulAdditionalFlaw.SelectedItem))
                            If stopHere = False Then
                                ' The row buyEdgeFlaw added is taken to be the last one in the
                                ' table. Tagging it " - Ghoul" lets the unchecked clean-up remove
                                ' it when its name is one of the Sensitive System names listed
                                ' there.
                                edgesFlawsDT2.Rows(edgesFlawsDT2.Rows.Count - 1).Item(0) = edgesFlawsDT2.Rows(edgesFlawsDT2.Rows.Count - 1).Item(0) + " - Ghoul"
                            End If
                            If spendingIsChecked = True Then
                                spendingCheckBox.Checked = True
                            End If
                            autoChanged = False
                        End If
                        ' The dice step runs under the same autoChanged and spendingCheckBox
                        ' arrangement as the purchase, which is restored once every attribute
                        ' change is done.
                        If stopHere = False Then
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            Dim rollArray(willAugNum + 2) As Integer
                            Dim numOfSix As Integer
                            Dim a As Integer
                            Dim altAttributeIs As String
                            altAttributeIs = ""
                            numOfSix = 0
                            a = 0
                            ' rollD6 is asked for willAugNum + 2 dice, but only the first
                            ' willAugNum results are counted as sixes. The count picks the
                            ' outcome: 0 lowers Intelligence and Charisma by 2, 1 lowers both by
                            ' 1, 2 lowers only Charisma by 1, 3 changes nothing, and more than 3
                            ' raises Willpower. Example: willAugNum 4 rolling 6, 2, 6, 5 gives 2,
                            ' so only Charisma drops by 1.
                            rollArray = rollD6(willAugNum + 2, False)
                            For a = 0 To willAugNum - 1
                                If rollArray(a) = 6 Then
                                    numOfSix = numOfSix + 1
                                End If
                            Next
                            If numOfSix = 0 Then
                                ' If Intelligence would reach 0 or less (2 minus 2 is 0), the
                                ' attribute dialog lets the player pick another attribute to lose
                                ' the 2 points instead. Cancelling it ends the change with nothing
                                ' yet lowered. altAttributeIs records whichever attribute paid, so
                                ' a later cancel can reverse it.
                                If intelNat.Value - 2 <= 0 Then
                                    menuOne.charOrIntel = "intel1"
                                    If ghoulAttForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                        If ghoulAttForm.altAttribute.SelectedItem = "Body" Then
                                            ' Minimum is lowered before Value throughout, so the
                                            ' reduced Value never falls under the control's floor.
                                            bodyNat.Minimum = bodyNat.Minimum - 2
                                            bodyNat.Value = bodyNat.Value - 2
                                            altAttributeIs = "Body"
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Strength" Then
                                            strNat.Minimum = strNat.Minimum - 2
                                            strNat.Value = strNat.Value - 2
                                            altAttributeIs = "Strength"
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Quickness" Then
                                            quickNat.Minimum = quickNat.Minimum - 2
                                            quickNat.Value = quickNat.Value - 2
                                            altAttributeIs = "Quickness"
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Charisma" Then
                                            charNat.Minimum = charNat.Minimum - 2
                                            charNat.Value = charNat.Value - 2
                                            altAttributeIs = "Charisma"
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Willpower" Then
                                            willNat.Minimum = willNat.Minimum - 2
                                            willNat.Value = willNat.Value - 2
                                            altAttributeIs = "Willpower"
                                        End If
                                    Else
                                        MsgBox("Your attributes are too low to become a ghoul...if you were to become infected with HMHVV, you'd die.", MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                Else
                                    ' Floor and value drop together, e.g. Intelligence 5 becomes 3
                                    ' and its Minimum falls by the same 2.
                                    intelNat.Minimum = intelNat.Minimum - 2
                                    intelNat.Value = intelNat.Value - 2
                                    altAttributeIs = "Intelligence"
                                End If
                                If stopHere = False Then
                                    ' The Charisma step mirrors the Intelligence one under
                                    ' charOrIntel "char1". Its substitute choices include
                                    ' Intelligence but not Charisma.
                                    If charNat.Value - 2 <= 0 Then
                                        menuOne.charOrIntel = "char1"
                                        If ghoulAttForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                            If ghoulAttForm.altAttribute.SelectedItem = "Body" Then
                                                bodyNat.Minimum = bodyNat.Minimum - 2
                                                bodyNat.Value = bodyNat.Value - 2
                                            End If
                                            If ghoulAttForm.altAttribute.SelectedItem = "Strength" Then
                                                strNat.Minimum = strNat.Minimum - 2
                                                strNat.Value = strNat.Value - 2
                                            End If
                                            If ghoulAttForm.altAttribute.SelectedItem = "Quickness" Then
                                                quickNat.Minimum = quickNat.Minimum - 2
                                                quickNat.Value = quickNat.Value - 2
                                            End If
                                            If ghoulAttForm.altAttribute.SelectedItem = "Intelligence" Then
                                                intelNat.Minimum = intelNat.Minimum - 2
                                                intelNat.Value = intelNat.Value - 2
                                            End If
                                            If ghoulAttForm.altAttribute.SelectedItem = "Willpower" Then
                                                willNat.Minimum = willNat.Minimum - 2
                                                willNat.Value = willNat.Value - 2
                                            End If
                                        Else
                                            MsgBox("Your attributes are too low to become a ghoul...if you were to become infected with HMHVV, you'd die.", MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                            ' Cancelling the Charisma dialog undoes the
                                            ' Intelligence step (Intelligence or the substitute
                                            ' picked for it), as recorded in altAttributeIs.
                                            If altAttributeIs = "Body" Then
                                                bodyNat.Minimum = bodyNat.Minimum + 2
                                                bodyNat.Value = bodyNat.Value + 2
                                            End If
                                            If altAttributeIs = "Strength" Then
                                                strNat.Minimum = strNat.Minimum + 2
                                                strNat.Value = strNat.Value + 2
                                            End If
                                            If altAttributeIs = "Quickness" Then
                                                quickNat.Minimum = quickNat.Minimum + 2
                                                quickNat.Value = quickNat.Value + 2
                                            End If
                                            If altAttributeIs = "Charisma" Then
                                                charNat.Minimum = charNat.Minimum + 2
                                                charNat.Value = charNat.Value + 2
                                            End If
                                            If altAttributeIs = "Willpower" Then
                                                willNat.Minimum = willNat.Minimum + 2
                                                willNat.Value = willNat.Value + 2
                                            End If
                                            If altAttributeIs = "Intelligence" Then
                                                intelNat.Value = intelNat.Value + 2
                                                intelNat.Minimum = intelNat.Minimum + 2
                                            End If
                                            ' Each attribute's handler clears stopHere, so it is set again.
                                            stopHere = True
                                            altAttributeIs = ""
                                        End If
                                    Else
                                        ' Charisma 4 with no sixes becomes 2, its Minimum dropping
                                        ' by the same amount.
                                        charNat.Minimum = charNat.Minimum - 2
                                        charNat.Value = charNat.Value - 2
                                    End If
                                End If
                            End If
                            ' One six halves the losses to 1 point each. It uses the same
                            ' substitute dialogs under charOrIntel "intel2" and "char2", and the
                            ' same undo of the Intelligence step if the Charisma dialog is
                            ' cancelled. Example: Intelligence 1 minus 1 is 0, so the substitute
                            ' dialog opens.
                            If numOfSix = 1 Then
                                If intelNat.Value - 1 <= 0 Then
                                    menuOne.charOrIntel = "intel2"
                                    If ghoulAttForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                        If ghoulAttForm.altAttribute.SelectedItem = "Body" Then
                                            bodyNat.Minimum = bodyNat.Minimum - 1
                                            bodyNat.Value = bodyNat.Value - 1
                                            altAttributeIs = "Body"
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Strength" Then
                                            strNat.Minimum = strNat.Minimum - 1
                                            strNat.Value = strNat.Value - 1
                                            altAttributeIs = "Strength"
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Quickness" Then
                                            quickNat.Minimum = quickNat.Minimum - 1
                                            quickNat.Value = quickNat.Value - 1
                                            altAttributeIs = "Quickness"
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Charisma" Then
                                            charNat.Minimum = charNat.Minimum - 1
                                            charNat.Value = charNat.Value - 1
                                            altAttributeIs = "Charisma"
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Willpower" Then
                                            willNat.Minimum = willNat.Minimum - 1
                                            willNat.Value = willNat.Value - 1
                                            altAttributeIs = "Willpower"
                                        End If
                                    Else
                                        MsgBox("Your attributes are too low to become a ghoul...if you were to become infected with HMHVV, you'd die.", MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                Else
                                    intelNat.Minimum = intelNat.Minimum - 1
                                    intelNat.Value = intelNat.Value - 1
                                    altAttributeIs = "Intelligence"
                                End If
                                If stopHere = False Then
                                    ' Runs only if the Intelligence step succeeded; a 1-point
                                    ' Charisma drop that would reach 0 needs a substitute.
                                    If charNat.Value - 1 <= 0 Then
                                        menuOne.charOrIntel = "char2"
                                        If ghoulAttForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                            If ghoulAttForm.altAttribute.SelectedItem = "Body" Then
                                                bodyNat.Minimum = bodyNat.Minimum - 1
                                                bodyNat.Value = bodyNat.Value - 1
                                            End If
                                            If ghoulAttForm.altAttribute.SelectedItem = "Strength" Then
                                                strNat.Minimum = strNat.Minimum - 1
                                                strNat.Value = strNat.Value - 1
                                            End If
                                            If ghoulAttForm.altAttribute.SelectedItem = "Quickness" Then
                                                quickNat.Minimum = quickNat.Minimum - 1
                                                quickNat.Value = quickNat.Value - 1
                                            End If
                                            If ghoulAttForm.altAttribute.SelectedItem = "Intelligence" Then
                                                intelNat.Minimum = intelNat.Minimum - 1
                                                intelNat.Value = intelNat.Value - 1
                                            End If
                                            If ghoulAttForm.altAttribute.SelectedItem = "Willpower" Then
                                                willNat.Minimum = willNat.Minimum - 1
                                                willNat.Value = willNat.Value - 1
                                            End If
                                        Else
                                            MsgBox("Your attributes are too low to become a ghoul...if you were to become infected with HMHVV, you'd die.", MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                            ' Reverses exactly the 1 point taken in the
                                            ' Intelligence step, from whichever attribute
                                            ' altAttributeIs names.
                                            If altAttributeIs = "Body" Then
                                                bodyNat.Minimum = bodyNat.Minimum + 1
                                                bodyNat.Value = bodyNat.Value + 1
                                            End If
                                            If altAttributeIs = "Strength" Then
                                                strNat.Minimum = strNat.Minimum + 1
                                                strNat.Value = strNat.Value + 1
                                            End If
                                            If altAttributeIs = "Quickness" Then
                                                quickNat.Minimum = quickNat.Minimum + 1
                                                quickNat.Value = quickNat.Value + 1
                                            End If
                                            If altAttributeIs = "Charisma" Then
                                                charNat.Minimum = charNat.Minimum + 1
                                                charNat.Value = charNat.Value + 1
                                            End If
                                            If altAttributeIs = "Willpower" Then
                                                willNat.Minimum = willNat.Minimum + 1
                                                willNat.Value = willNat.Value + 1
                                            End If
                                            If altAttributeIs = "Intelligence" Then
                                                intelNat.Value = intelNat.Value + 1
                                                intelNat.Minimum = intelNat.Minimum + 1
                                            End If
                                            ' Each attribute's handler clears stopHere, so it is set again.
                                            stopHere = True
                                            altAttributeIs = ""
                                        End If
                                    Else
                                        charNat.Minimum = charNat.Minimum - 1
                                        charNat.Value = charNat.Value - 1
                                    End If
                                End If
                            End If
                            ' Two sixes leave Intelligence alone and cost Charisma 1 point, or a
                            ' substitute chosen under charOrIntel "char". Cancelling here has no
                            ' earlier attribute change to undo.
                            If numOfSix = 2 Then
                                If charNat.Value - 1 <= 0 Then
                                    menuOne.charOrIntel = "char"
                                    If ghoulAttForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                        If ghoulAttForm.altAttribute.SelectedItem = "Body" Then
                                            bodyNat.Minimum = bodyNat.Minimum - 1
                                            bodyNat.Value = bodyNat.Value - 1
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Strength" Then
                                            strNat.Minimum = strNat.Minimum - 1
                                            strNat.Value = strNat.Value - 1
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Quickness" Then
                                            quickNat.Minimum = quickNat.Minimum - 1
                                            quickNat.Value = quickNat.Value - 1
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Intelligence" Then
                                            intelNat.Minimum = intelNat.Minimum - 1
                                            intelNat.Value = intelNat.Value - 1
                                        End If
                                        If ghoulAttForm.altAttribute.SelectedItem = "Willpower" Then
                                            willNat.Minimum = willNat.Minimum - 1
                                            willNat.Value = willNat.Value - 1
                                        End If
                                    Else
                                        MsgBox("Your attributes are too low to become a ghoul...if you were to become infected with HMHVV, you'd die.", MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                Else
                                    charNat.Minimum = charNat.Minimum - 1
                                    charNat.Value = charNat.Value - 1
                                End If
                            End If
                            ' Exactly three sixes match no branch and leave every attribute as it
                            ' was. Above three, Willpower's floor and value rise by 1. When Value
                            ' is already at Maximum, only the floor rises and
                            ' menuOne.attributeCost is added to goodKarma instead, e.g. 10 becomes
                            ' 12 for a cost of 2.
                            If numOfSix > 3 Then
                                If willNat.Value < willNat.Maximum Then
                                    willNat.Minimum = willNat.Minimum + 1
                                    willNat.Value = willNat.Value + 1
                                Else
                                    willNat.Minimum = willNat.Minimum + 1
                                    goodKarma.Value = goodKarma.Value - -menuOne.attributeCost
                                End If
                            End If
                            ' Restores the spending box's earlier state before any commit or
                            ' failure handling below.
                            If spendingIsChecked = True Then
                                spendingCheckBox.Checked = True
                            End If
                            autoChanged = False
                            ' Only a pass with no failure commits the fixed traits. These rows and
                            ' the limit changes are never reversed, because ghoulOn stays True and
                            ' any later uncheck is turned back.
                            If stopHere = False Then
                                stopRaceCusOfGhoul = True
                                ' Read by writeToNotes at the end of this pass, which puts it into
                                ' the notes box.
                                ghoulText = "Dietary Requirement (raw flesh), Dual-Natured Character, Immunity: VITAS plague"

                                ' Each trait is added at 0 points with a " - Ghoul" name that the
                                ' unchecked clean-up list matches exactly. Column 2 carries the
                                ' Physical or Mental category.
                                Dim sunDR As DataRow = edgesFlawsDT2.NewRow
                                sunDR(0) = "Mild Allergy to Sunlight - Ghoul"
                                sunDR(1) = 0
                                sunDR(2) = "Physical"
                                sunDR(3) = ""
                                edgesFlawsDT2.Rows.Add(sunDR)

                                Dim blindDR As DataRow = edgesFlawsDT2.NewRow
                                blindDR(0) = "Blind - Ghoul"
                                blindDR(1) = 0
                                blindDR(2) = "Physical"
                                blindDR(3) = ""
                                edgesFlawsDT2.Rows.Add(blindDR)

                                Dim enhnDR As DataRow = edgesFlawsDT2.NewRow
                                enhnDR(0) = "Enhanced Hearing and Smell - Ghoul"
                                enhnDR(1) = 0
                                enhnDR(2) = "Mental"
                                enhnDR(3) = ""
                                edgesFlawsDT2.Rows.Add(enhnDR)

                                ' The limit fields move by +2 Body, +1 Strength, -1 Intelligence
                                ' and -1 Charisma, ahead of the setMax call that ends the handler.
                                ' When raceComBox index 19 is selected, the animal Body and
                                ' Strength limits rise as well.
                                originalBodyLimitNum = originalBodyLimitNum + 2
                                originalStrLimitNum = originalStrLimitNum + 1
                                originalIntelLimitNum = originalIntelLimitNum - 1
                                originalCharLimitNum = originalCharLimitNum - 1
                                If raceComBox.SelectedIndex = 19 Then
                                    originalAnimalBodyLimitNum = originalAnimalBodyLimitNum + 2
                                    originalAnimalStrLimitNum = originalAnimalStrLimitNum + 1
                                End If
                            End If
                        End If
                    End If
                Else
                    stopHere = True
                    skipGhoul = True
                End If
            End If
            ' stopHere here always comes from this pass, because every pass ends by clearing it.
            If stopHere = True Then
                ' The player's own flaw gets its name and points back before the clean-up below
                ' removes the rows marked " - Ghoul".
                If ownFlawDR IsNot Nothing Then
                    ownFlawDR.Item(0) = ghoulFlaw.ghoulAdditionalFlaw.SelectedItem
                    ownFlawDR.Item(1) = ownFlawPoints
                    goodKarma.Value = goodKarma.Value - ownFlawPoints
                End If
                ghoulOn = False
                ' Setting Checked re-enters this handler through its unchecked branch. With
                ' skipGhoul clear, it refunds raceCostGhoul, removes the " - Ghoul" rows and
                ' returns the essence. With skipGhoul set (points short or flaw dialog cancelled),
                ' nothing was charged and it skips the refund.
                GhoulCheckBox.Checked = False
            End If
        Else
            ' A successful ghoul cannot be undone. The box is re-checked, the nested checked pass
            ' does nothing because ghoulOn is set, and the refund below is skipped by the same
            ' flag.
            If ghoulOn = True Then
                MsgBox("Sorry chummer - no matter how many times you uncheck this box, you're still gonna be infected.  That's just how it is.", MsgBoxStyle.Exclamation, "Warning:  HMHVV Outbreak")
                GhoulCheckBox.Checked = True
            End If
            If skipGhoul = False Then
                If ghoulOn = False Then
                    ghoulText = ""
                    ' Subtracting the negated cost adds raceCostGhoul back, reversing the charge
                    ' made in the checked branch.
                    goodKarma.Value = goodKarma.Value - -menuOne.raceCostGhoul
                    totalPointsSpent = totalPointsSpent - menuOne.raceCostGhoul
                    Dim edgeFlawTwo As Integer
                    Dim edgeFlawThree As Integer
                    ' The array has Rows.Count + 1 slots, since VB array bounds are inclusive: one
                    ' per row plus a last one left Nothing. Each slot holds the row's name when it
                    ' is one of the five ghoul names, and a marker string otherwise.
                    Dim skipFlawArray(edgesFlawsDT2.Rows.Count) As String
                    edgeFlawTwo = 0
                    edgeFlawThree = 0
                    For edgeFlawTwo = 0 To edgesFlawsDT2.Rows.Count - 1
                        If edgesFlawsDT2.Rows(edgeFlawTwo).Item(0) = "Mild Allergy to Sunlight - Ghoul" Or edgesFlawsDT2.Rows(edgeFlawTwo).Item(0) = "Blind - Ghoul" Or edgesFlawsDT2.Rows(edgeFlawTwo).Item(0) = "Sensitive System Non-Magical - Ghoul" Or edgesFlawsDT2.Rows(edgeFlawTwo).Item(0) = "Sensitive System Magical - Ghoul" Or edgesFlawsDT2.Rows(edgeFlawTwo).Item(0) = "Enhanced Hearing and Smell - Ghoul" Then
                            skipFlawArray(edgeFlawThree) = edgesFlawsDT2.Rows(edgeFlawTwo).Item(0)
                            edgeFlawThree = edgeFlawThree + 1
                        Else
                            skipFlawArray(edgeFlawThree) = "nOneWEsetTSNtwoThis"
                            edgeFlawThree = edgeFlawThree + 1
                        End If
                    Next
                    For edgeFlawTwo = 0 To skipFlawArray.Length - 1
                        ' Rows are scanned from last to first, so removing one does not shift the
                        ' indexes still to be visited. All rows bearing a recorded name go on its
                        ' first pass, so a repeated name later finds nothing.
                        For edgeFlawThree = (edgesFlawsDT2.Rows.Count) - 1 To 0 Step -1
                            If skipFlawArray(edgeFlawTwo) <> "nOneWEsetTSNtwoThis" Then
                                If edgesFlawsDT2.Rows(edgeFlawThree).Item(0) = skipFlawArray.GetValue(edgeFlawTwo) Then
                                    ' Removing either Sensitive System row also clears sensSystem.
                                    If edgesFlawsDT2.Rows(edgeFlawThree).Item(0) = "Sensitive System Non-Magical - Ghoul" Or edgesFlawsDT2.Rows(edgeFlawThree).Item(0) = "Sensitive System Magical - Ghoul" Then
                                        sensSystem = False
                                    End If
                                    edgesFlawsDT2.Rows.Remove(edgesFlawsDT2.Rows(edgeFlawThree))
                                End If
                            End If
                        Next
                    Next
                    ' Given back once the required flaw is gone, as it was charged before the flaw.
                    If ghoulEssencePaid = True Then spendEssence(0.0, 0.5)
                    ghoulEssencePaid = False
                End If
            End If
        End If
        ' Reached on every pass, nested ones included. The resets mean stopHere and skipGhoul
        ' never carry over to the next toggle.
        setMax()
        stopHere = False
        skipGhoul = False
        ' Both dialogs are disposed, and the menuOne fields set for them are cleared.
        ghoulFlaw.Dispose()
        ghoulAttForm.Dispose()
        menuOne.albinoOrSS = Nothing
        menuOne.charOrIntel = Nothing
        writeToNotes()
    End Sub

    ''' <summary>
    ''' Replaces the whole notes box with totemText followed directly by ghoulText, with no
    ''' separator. Anything else typed there is lost on every ghoul toggle.
    ''' </summary>
    Public Sub writeToNotes()
        notesTextBox.Clear()
        notesTextBox.Text = totemText + ghoulText
    End Sub

End Class
