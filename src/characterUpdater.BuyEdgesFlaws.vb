' Buys one edge or flaw for the character by name: its row is copied from the edgesFlawsDT
' catalogue, and one that the points can't pay for is refused first. Then each block whose name
' matches applies its effect. The effects are attribute raises, limit raises, skill or allergy
' dialogs, essence and cyberware rules, education and infirm flags, and free contacts. Any block
' can refuse by setting the shared stopHere field. After the effects, a single step charges
' goodKarma, calls setMax, appends the row to edgesFlawsDT2 and selects it in edgesFlawsDataGrid.
' The Exceptional edges raise the limits that the Bonus blocks compare against, so the order of
' purchases changes which path a bonus point takes.
Imports System.Data.OleDb
Partial Public Class characterUpdater
    Inherits Form
#Region "Buy Edges/Flaws"
    ''' <summary>
    ''' Column 0 of a catalogue row holds the name and column 1 its point cost. Every block below
    ''' either applies its effect or sets stopHere. The row is added only if stopHere is still False
    ''' when the spend step runs.
    ''' </summary>
    Public Sub buyEdgeFlaw(ByVal whichEdgeFlaw As String)
        ' Both dialogs are created on every call, whatever is bought. Only Aptitude shows
        ' pickASkill, and only Allergy and Phobia show allergyPhobia.
        Dim pickASkill As New pickASkill
        Dim allergyPhobia As New allergyPhobia
        ' The new row takes edgesFlawsDT2's schema and is filled with the whole ItemArray of the
        ' catalogue row whose first column equals whichEdgeFlaw. If several rows share that name,
        ' the last one wins. Later steps rename column 0 or change column 1 on this copy only.
        Dim newEFRow As DataRow = edgesFlawsDT2.NewRow
        For Each edgesFlawsDR In edgesFlawsDT.Rows
            If edgesFlawsDR(0) = whichEdgeFlaw Then
                newEFRow.ItemArray = edgesFlawsDR.ItemArray
            End If
        Next
        ' With spending on, an edge that the points cannot pay for is refused here, before the
        ' blocks below raise an attribute, set a flag or add a free contact for it.
        If spendingCheckBox.Checked = True AndAlso goodKarma.Value - newEFRow(1) < 0 Then
            MsgBox("You do not have enough points left to buy that edge.", 48, "Warning")
            pickASkill.Dispose()
            allergyPhobia.Dispose()
            Exit Sub
        End If

        '#######EDGES########
        '##############################Body Attibute Edges##############################
        If newEFRow(0) = "Bonus Body Point" Then
            ' Three gates run in order: this attribute's bonus is not yet used, the natural value
            ' is below bodyMax, and then whether the value is still under the racial limit plus
            ' the Exceptional Body raise. Example: bodyLimitNum 6 with bodyEdgeHolder 1 gives 7,
            ' so bodyNat 6 takes the normal raise and bodyNat 7 takes the above-limit path.
            If Not bonusBodyPtUsed Then
                If bodyNat.Value < bodyMax Then
                    If bodyNat.Value < (bodyLimitNum + (bodyEdgeHolder)) Then
                        bonusBodyPtUsed = True
                        ' The control is moved with autoChanged True and the spending box off, and
                        ' the edge's own cost is charged once at the spend step below. Afterwards
                        ' the box is turned back on only when spendingIsChecked is True, not from
                        ' its state before this block.
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        bodyNat.Value += 1
                        ' Minimum is raised after Value, so the bonus point can't be dialled back
                        ' down. Raising Minimum first would push a value sitting at its minimum up
                        ' by itself before the += 1, adding two.
                        bodyNat.Minimum += 1
                        ' bodyEdgeHolder2 counts bonus points put into Body. It is separate from
                        ' bodyEdgeHolder, which counts the Exceptional raise of Body's limit.
                        bodyEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        ' Only one bonus point, across all attributes including the animal ones,
                        ' may go above a limit. bonusAttPtRaisedAttAboveLimit is that single
                        ' shared flag, and whichBonusAttPt records which edge used it.
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Body Point"
                            bonusBodyPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            ' The limits box is also switched off for this raise, then turned back
                            ' on only when limitsIsChecked is True.
                            limitsCheckBox.Checked = False
                            bodyNat.Value += 1
                            bodyNat.Minimum += 1
                            bodyEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            ' stopHere is a form field, not a local. The spend step tests it, and
                            ' it stays set until the reset at the end of the method.
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Body attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Body attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If
        ' Same gates and steps as Body, using quickNat, quickMax, quickLimitNum plus
        ' quickEdgeHolder, and quickEdgeHolder2 as the bonus count.
        If newEFRow(0) = "Bonus Quickness Point" Then
            If Not bonusQuickPtUsed Then
                If quickNat.Value < quickMax Then
                    If quickNat.Value < (quickLimitNum + (quickEdgeHolder)) Then
                        bonusQuickPtUsed = True
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        quickNat.Value += 1
                        quickNat.Minimum += 1
                        quickEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Quickness Point"
                            bonusQuickPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            limitsCheckBox.Checked = False
                            quickNat.Value += 1
                            quickNat.Minimum += 1
                            quickEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Quickness attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Quickness attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If
        ' Same gates and steps as Body, using strNat, strMax, strLimitNum plus strEdgeHolder, and
        ' strEdgeHolder2.
        If newEFRow(0) = "Bonus Strength Point" Then
            If Not bonusStrPtUsed Then
                If strNat.Value < strMax Then
                    If strNat.Value < (strLimitNum + (strEdgeHolder)) Then
                        bonusStrPtUsed = True
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        strNat.Value += 1
                        strNat.Minimum += 1
                        strEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Strength Point"
                            bonusStrPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            limitsCheckBox.Checked = False
                            strNat.Value += 1
                            strNat.Minimum += 1
                            strEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Strength attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Strength attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If
        ' Same gates and steps as Body, using intelNat, intelMax, intelLimitNum plus
        ' intelEdgeHolder, and intelEdgeHolder2.
        If newEFRow(0) = "Bonus Intelligence Point" Then
            If Not bonusIntelPtUsed Then
                If intelNat.Value < intelMax Then
                    If intelNat.Value < (intelLimitNum + (intelEdgeHolder)) Then
                        bonusIntelPtUsed = True
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        intelNat.Value += 1
                        intelNat.Minimum += 1
                        intelEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Intelligence Point"
                            bonusIntelPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            limitsCheckBox.Checked = False
                            intelNat.Value += 1
                            intelNat.Minimum += 1
                            intelEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Intelligence attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Intelligence attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If
        ' Same gates and steps as Body, using charNat, charMax, charLimitNum plus charEdgeHolder,
        ' and charEdgeHolder2.
        If newEFRow(0) = "Bonus Charisma Point" Then
            If Not bonusCharPtUsed Then
                If charNat.Value < charMax Then
                    If charNat.Value < (charLimitNum + (charEdgeHolder)) Then
                        bonusCharPtUsed = True
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        charNat.Value += 1
                        charNat.Minimum += 1
                        charEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Charisma Point"
                            bonusCharPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            limitsCheckBox.Checked = False
                            charNat.Value += 1
                            charNat.Minimum += 1
                            charEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Charisma attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Charisma attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If
        ' Same gates and steps as Body, using willNat, willMax, willLimitNum plus willEdgeHolder,
        ' and willEdgeHolder2.
        If newEFRow(0) = "Bonus Willpower Point" Then
            If Not bonusWillPtUsed Then
                If willNat.Value < willMax Then
                    If willNat.Value < (willLimitNum + (willEdgeHolder)) Then
                        bonusWillPtUsed = True
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        willNat.Value += 1
                        willNat.Minimum += 1
                        willEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Willpower Point"
                            bonusWillPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            limitsCheckBox.Checked = False
                            willNat.Value += 1
                            willNat.Minimum += 1
                            willEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Willpower attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Willpower attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If


        ' Each animal attribute has its own used-flag, maximum, limit and holders. All of them
        ' share the one above-limit flag with the character's own attributes, so using it here
        ' blocks an above-limit raise there, and the reverse.
        If newEFRow(0) = "Bonus Body Point (Animal)" Then
            If Not bonusAnimalBodyPtUsed Then
                If animalBodyNat.Value < animalBodyMax Then
                    If animalBodyNat.Value < (animalBodyLimitNum + (animalBodyEdgeHolder)) Then
                        bonusAnimalBodyPtUsed = True
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        animalBodyNat.Value += 1
                        animalBodyNat.Minimum += 1
                        animalBodyEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Body Point (Animal)"
                            bonusAnimalBodyPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            limitsCheckBox.Checked = False
                            animalBodyNat.Value += 1
                            animalBodyNat.Minimum += 1
                            animalBodyEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Animal Body attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Animal Body attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Bonus Quickness Point (Animal)" Then
            If Not bonusAnimalQuickPtUsed Then
                If animalQuickNat.Value < animalQuickMax Then
                    If animalQuickNat.Value < (animalQuickLimitNum + (animalQuickEdgeHolder)) Then
                        bonusAnimalQuickPtUsed = True
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        animalQuickNat.Value += 1
                        animalQuickNat.Minimum += 1
                        animalQuickEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Quickness Point (Animal)"
                            bonusAnimalQuickPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            limitsCheckBox.Checked = False
                            animalQuickNat.Value += 1
                            animalQuickNat.Minimum += 1
                            animalQuickEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Animal Quickness attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Animal Quickness attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Bonus Strength Point (Animal)" Then
            If Not bonusAnimalStrPtUsed Then
                If animalStrNat.Value < animalStrMax Then
                    If animalStrNat.Value < (animalStrLimitNum + animalStrEdgeHolder) Then
                        bonusAnimalStrPtUsed = True
                        autoChanged = True
                        spendingCheckBox.Checked = False
                        animalStrNat.Value += 1
                        animalStrNat.Minimum += 1
                        animalStrEdgeHolder2 += 1
                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                        autoChanged = False
                    Else
                        If bonusAttPtRaisedAttAboveLimit = False Then
                            bonusAttPtRaisedAttAboveLimit = True
                            whichBonusAttPt = "Bonus Strength Point (Animal)"
                            bonusAnimalStrPtUsed = True
                            autoChanged = True
                            spendingCheckBox.Checked = False
                            limitsCheckBox.Checked = False
                            animalStrNat.Value += 1
                            animalStrNat.Minimum += 1
                            animalStrEdgeHolder2 += 1
                            If limitsIsChecked = True Then limitsCheckBox.Checked = True
                            If spendingIsChecked = True Then spendingCheckBox.Checked = True
                            autoChanged = False
                        Else
                            MsgBox("You have already used the 'Bonus Attribute Point' edge to raise an attribute above it's limit.", 48, "Warning")
                            stopHere = True
                        End If
                    End If
                Else
                    MsgBox("You have already reached your Animal Strength attribute's maximum limit.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You have already used the 'Bonus Attribute Point' edge to raise your Animal Strength attribute once.", 48, "Warning")
                stopHere = True
            End If
        End If

        ' An Exceptional edge moves its holder from 0 to 1, which lifts by one the limit the
        ' matching Bonus block compares against. A second purchase is refused because the holder
        ' is no longer 0. Example: with strLimitNum 6, buying Exceptional Strength lets a later
        ' Bonus Strength Point take the normal path at strNat 6 instead of using up the shared
        ' above-limit flag.
        If newEFRow(0) = "Exceptional Body" Then
            If bodyEdgeHolder = 0 Then
                bodyEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Body's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Exceptional Quickness" Then
            If quickEdgeHolder = 0 Then
                quickEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Quickness's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Exceptional Strength" Then
            If strEdgeHolder = 0 Then
                strEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Strength's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Exceptional Intelligence" Then
            If intelEdgeHolder = 0 Then
                intelEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Intelligence's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Exceptional Charisma" Then
            If charEdgeHolder = 0 Then
                charEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Charisma's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Exceptional Willpower" Then
            If willEdgeHolder = 0 Then
                willEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Willpower's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If


        ' The animal Exceptional edges work the same way on animalBodyEdgeHolder,
        ' animalQuickEdgeHolder and animalStrEdgeHolder.
        If newEFRow(0) = "Exceptional Body (Animal)" Then
            If animalBodyEdgeHolder = 0 Then
                animalBodyEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Animal Body's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Exceptional Quickness (Animal)" Then
            If animalQuickEdgeHolder = 0 Then
                animalQuickEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Animal Quickness's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Exceptional Strength (Animal)" Then
            If animalStrEdgeHolder = 0 Then
                animalStrEdgeHolder += 1
            Else
                MsgBox("You have already used the 'Exceptional Attribute Point' edge once to raise your Animal Strength's racial limit.", 48, "Warning")
                stopHere = True
            End If
        End If


        If newEFRow(0) = "Aptitude" Then
            ' menuOne.whichTypeOfSkill is set to "Active" before the skill dialog opens.
            menuOne.whichTypeOfSkill = "Active"
            If pickASkill.ShowDialog = DialogResult.OK Then
                ' On OK the chosen skill is appended to the name, giving "Aptitude - " followed by
                ' the selected item. The stored name then differs from the catalogue name. Cancel
                ' sets stopHere.
                newEFRow(0) += " - " + pickASkill.EFSkillComBox.SelectedItem
            Else
                stopHere = True
            End If
        End If

        '#######FLAWS########
        '##############################ALLERGIES, PHOBIAS, CYBER/BIO, EDUCATION, INFIRMS##############################
        If newEFRow(0) = "Allergy" Or newEFRow(0) = "Phobia" Then
            ' Allergy and Phobia are renamed from the dialog, and their cost in column 1 is
            ' lowered by severity and by how common the trigger is. Example: a Moderate, Common
            ' allergy takes 2 and then 2 more off, so a catalogue cost of 0 becomes -4, and the
            ' spend step then adds 4 to goodKarma.
            If allergyPhobia.ShowDialog = DialogResult.OK Then
                ' In VB a string compared with Nothing also counts as equal when it is empty, so
                ' an empty name is refused here.
                If Not allergyPhobia.allergyPhobName.Text = Nothing Then
                    If newEFRow(0) = "Allergy" Then
                        ' Once renamed, column 0 no longer equals "Allergy" or "Phobia", so none
                        ' of the later name checks match this row.
                        newEFRow(0) = allergyPhobia.severeComBox.SelectedItem + " Allergy to " + allergyPhobia.allergyPhobName.Text
                    Else
                        newEFRow(0) = allergyPhobia.severeComBox.SelectedItem + " Phobia of " + allergyPhobia.allergyPhobName.Text
                    End If
                    If allergyPhobia.severeComBox.SelectedItem = "Mild" Then
                        newEFRow(1) -= 1
                    End If
                    If allergyPhobia.severeComBox.SelectedItem = "Moderate" Then
                        newEFRow(1) -= 2
                    End If
                    If allergyPhobia.severeComBox.SelectedItem = "Severe" Then
                        newEFRow(1) -= 3
                    End If
                    ' Any choice other than "Uncommon" takes 2 off, including no selection at all.
                    ' A severity matching none of the three names takes nothing off.
                    If allergyPhobia.commonComBox.SelectedItem = "Uncommon" Then
                        newEFRow(1) -= 1
                    Else
                        newEFRow(1) -= 2
                    End If
                Else
                    MsgBox("One or more fields were left blank - your phobia/allergy was not accepted.", 48, "Warning")
                    stopHere = True
                End If
            Else
                stopHere = True
            End If
        End If
        ' Bio-Rejection is refused while Sensitive System is held or while menuOne.cyberDT2 has
        ' any rows. Taking it hides Label78 and CyberComBox and sets bioReject, which in turn
        ' blocks Sensitive System.
        If newEFRow(0) = "Bio-Rejection Non-Magical" Or newEFRow(0) = "Bio-Rejection Magical" Then
            If sensSystem = False Then
                If menuOne.cyberDT2.Rows.Count = 0 Then
                    Label78.Hide()
                    CyberComBox.Hide()
                    bioReject = True
                Else
                    MsgBox("You already have some cyberware.  Please remove it before attempting to take Bio-Rejection.", 48, "Warning")
                    stopHere = True
                End If
            Else
                MsgBox("You already have the Sensitive System flaw - you cannot also take Bio-Rejection.", 48, "Warning")
                stopHere = True
            End If
        End If

        If newEFRow(0) = "Sensitive System Non-Magical" Or newEFRow(0) = "Sensitive System Magical" Then
            If bioReject = False Then
                ' Sensitive System charges the essence of existing cyberware a second time: column
                ' 1 of every row in menuOne.cyberDT2 is summed and taken off essence.Text.
                ' Example: essence 3.5 with cyberware totalling 2 leaves 1.5 and adds 2 to
                ' totalEssenceSpent, while essence 1.5 would give -0.5 and is refused.
                Dim addedEssen As Double = 0
                For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
                    addedEssen += menuOne.cyberDR(1)
                Next
                ' The test is <= 0, so a result of exactly zero is refused too.
                If essence.Text - addedEssen <= 0 Then
                    MsgBox("Sensitive System doubles essence cost for cyberware...you have already taken so much cyberware that taking the Sensitive System flaw would kill you.", 48, "Warning")
                    stopHere = True
                Else
                    essence.Text -= addedEssen
                    totalEssenceSpent += addedEssen
                End If
                If stopHere = False Then
                    ' calculateEssAndBioAndMP runs after the essence change, and stopHere is
                    ' tested again afterwards. sensSystem is set only if that call leaves stopHere
                    ' False.
                    calculateEssAndBioAndMP()
                    If stopHere = False Then
                        sensSystem = True
                    End If
                End If
            Else
                MsgBox("You already have the Bio-Rejection flaw - you cannot also take Sensitive System.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Technical School Education" Or newEFRow(0) = "College Education" Then
            ' Both education edges need uneducated and illiterate to be False. Taking one sets
            ' educated, which blocks the Uneducated and Illiterate flaws below.
            If uneducated = False And illiterate = False Then
                educated = True
            Else
                If uneducated = True Then
                    MsgBox("You have already chosen to be uneducated...you idiot.", 48, "Warning")
                Else
                    MsgBox("You have already chosen to be illiterate...you idiot.", 48, "Warning")
                End If
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Uneducated" Then
            If educated = False Then
                ' Style 1 shows OK and Cancel buttons, and any answer other than OK sets stopHere.
                If MsgBox("If you take the Uneducated flaw, your knowledge and language skills will be erased.", 1, "Warning") = MsgBoxResult.Ok Then
                    ' The knowledge pool is three times IntelAug plus kskillptsbought, less
                    ' givenToLanguage. Example: IntelAug 4, 2 points bought and 5 given to
                    ' language gives 12 + 2 - 5 = 9. A negative result refuses the flaw.
                    If (IntelAug.Text * 3) + kskillptsbought - givenToLanguage < 0 Then
                        MsgBox("You have already given too many knowlege points to language to take the Uneducated flaw.", 48, "Warning")
                        stopHere = True
                    Else
                        uneducated = True
                        removeKLSkills()
                        ' kSkillPts is written after removeKLSkills, so the pool computed here is
                        ' what the box holds when the method goes on.
                        kSkillPts.Text = (IntelAug.Text * 3) + kskillptsbought - givenToLanguage
                    End If
                Else
                    stopHere = True
                End If
            Else
                MsgBox("You are already quite educated, sir.  If you wish to 'slum-it' instead, please first remove any education edges you have already taken.", 48, "Warning")
                stopHere = True
            End If
        End If
        ' Same confirmation, pool test and steps as Uneducated, setting illiterate instead.
        If newEFRow(0) = "Illiterate" Then
            If educated = False Then
                If MsgBox("If you take the Illiterate flaw, your knowledge and language skills will be erased.", 1, "Warning") = MsgBoxResult.Ok Then
                    If (IntelAug.Text * 3) + kskillptsbought - givenToLanguage < 0 Then
                        MsgBox("You have already given too many points to language to take the Illiterate flaw.", 48, "Warning")
                        stopHere = True
                    Else
                        illiterate = True
                        removeKLSkills()
                        kSkillPts.Text = (IntelAug.Text * 3) + kskillptsbought - givenToLanguage
                    End If
                Else
                    stopHere = True
                End If
            Else
                MsgBox("You are already quite educated, sir.  If you wish to 'slum-it' instead, please first remove any education edges you have already taken.", 48, "Warning")
                stopHere = True
            End If
        End If
        If newEFRow(0) = "Infirm -1" Then
            ' Each Infirm level only sets its own flag. Nothing here checks whether another level
            ' is already held.
            infirmOne = True
        End If
        If newEFRow(0) = "Infirm -2" Then
            infirmTwo = True
        End If
        If newEFRow(0) = "Infirm -3" Then
            infirmThree = True
        End If
        If newEFRow(0) = "Infirm -4" Then
            infirmFour = True
        End If
        If newEFRow(0) = "Infirm -5" Then
            infirmFive = True
        End If

        '##############################FREE CONTACTS##############################
        If newEFRow(0) = "Extra Contact" Then
            ' When contactsCount already exceeds freeContactsAmount, spendNuyen is called with
            ' these fixed arguments before the free count grows. Example: contactsCount 3 and
            ' freeContactsAmount 2 makes the call, then the free amount becomes 3. With
            ' contactsCount 2 only the count rises.
            If contactsCount > freeContactsAmount Then
                spendNuyen(0, 5000, 1, "No", 1)
            End If
            freeContactsAmount += 1
        End If
        If newEFRow(0) = "Friends Abroad" Then
            ' Friends Abroad is handled the same way as Extra Contact.
            If contactsCount > freeContactsAmount Then
                spendNuyen(0, 5000, 1, "No", 1)
            End If
            freeContactsAmount += 1
        End If

        '##############################SPENDING POINTS##############################
        'add points spent to total and spend if box is checked
        If stopHere = False Then
            ' Nothing is charged or added when any step above set stopHere.
            If spendingCheckBox.Checked = True Then
                ' The cost is checked again using the final value in column 1, which the Allergy
                ' and Phobia step may have lowered since the early check. A negative cost always
                ' passes and raises goodKarma when subtracted.
                If goodKarma.Value - newEFRow(1) < 0 Then
                    MsgBox("You do not have enough points left to buy that edge.", 48, "Warning")
                    stopHere = True
                Else
                    goodKarma.Value -= newEFRow(1)
                    totalPointsSpent += newEFRow(1)
                End If
            Else
                ' With spending off, the row is stored with a cost of 0, so the table records no
                ' points spent on it.
                newEFRow(1) = 0
            End If

            If stopHere = False Then
                ' setMax runs after all effects above are applied and before the row joins
                ' edgesFlawsDT2.
                setMax()
                edgesFlawsDT2.Rows.Add(newEFRow)
                edgesFlawsDataGrid.ClearSelection()
                ' Selection moves to the first cell of the second-to-last grid row. That row is
                ' the new entry when the grid ends with its empty new-row line.
                edgesFlawsDataGrid.Rows(edgesFlawsDataGrid.Rows.Count - 2).Cells(0).Selected = True
            End If
        End If
        ' Only the refusal for points above leaves the method early, so both dialogs are
        ' otherwise disposed here.
        pickASkill.Dispose()
        allergyPhobia.Dispose()
        ' stopHere and boughtFree are reset here (the early refusal above changes neither) so the
        ' next purchase starts clean.
        stopHere = False
        boughtFree = False
    End Sub
#End Region
End Class
