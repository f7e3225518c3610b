' Keeps a character's magic controls and attribute ratings in step with the points and karma spent
' on them. Show/hide pairs toggle the spell, spirit, adept-power, totem, initiation and geasa
' controls. Initiation and geasa controls show only when menuOne.allowMitS is set, and several
' hide methods also empty the matching chosen-item table and spent total. Each attribute handler
' compares the new value with a stored last value (bodyPts, strPts and so on) and passes karma
' changes to spendKarmaTwo and spendKarmaOne. It then stores the value and calls calculate.
' Intelligence also recomputes the knowledge and language point budgets with the same formulas
' removeKLSkills uses, while autoChanged skips the karma bookkeeping and stopHere blocks storing
' the new value for one event.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes every skill in the Knowledge, Language or Read/Write categories from skillsDT2. When
    ''' spendingCheckBox is ticked and intelNat is at 1, it first resets both point pools to their
    ''' starting budgets.
    ''' </summary>
    Public Sub removeKLSkills()
        Dim i2 As Integer = 0
        Dim i As Integer = 0
        Dim i3 As Integer


        ' VB sizes arrays by upper bound, so this holds Rows.Count + 1 slots; the first pass fills
        ' one slot per row, in row order.
        Dim stringArray() As String = New String(skillsDT2.Rows.Count) {}
        Dim lowestPoint As Integer
        Dim j As Object


        If spendingCheckBox.Checked = True Then
            If intelNat.Value = 1 Then
                lowestPoint = 0

                ' Knowledge budget is augmented Intelligence times 5 for race indexes below 19,
                ' otherwise times 3, minus givenToLanguage plus kskillptsbought; e.g. intelAugNum
                ' 4, givenToLanguage 2, kskillptsbought 1 gives 4*5 - 2 + 1 = 19.
                If raceComBox.SelectedIndex < 19 Then
                    lowestPoint = intelAugNum * 5 - givenToLanguage + kskillptsbought
                Else
                    lowestPoint = intelAugNum * 3 - givenToLanguage + kskillptsbought
                End If

                ' Uneducated or illiterate characters get the times-3 rate whatever the race
                ' index.
                If uneducated = True Then
                    lowestPoint = intelAugNum * 3 - givenToLanguage + kskillptsbought
                End If
                If illiterate = True Then
                    lowestPoint = intelAugNum * 3 - givenToLanguage + kskillptsbought
                End If

                ' A negative budget is shown and stored as 0.
                If lowestPoint > 0 Then
                    kSkillPtsNum = lowestPoint
                    kSkillPts.Text = lowestPoint
                Else
                    kSkillPtsNum = 0
                    kSkillPts.Text = 0
                End If


                ' Language budget is floor(1.5 x Intelligence) for race indexes below 19, else
                ' Intelligence, plus givenToLanguage; e.g. intelAugNum 3, givenToLanguage 2 gives
                ' floor(4.5) + 2 = 6. givenToLanguage is subtracted from knowledge and added here,
                ' so the sum of the two pools does not depend on it.
                If raceComBox.SelectedIndex < 19 Then
                    lSkillPts.Text = Math.Floor(intelAugNum * 1.5) + givenToLanguage
                    lSkillPtsNum = Math.Floor(intelAugNum * 1.5) + givenToLanguage
                Else
                    lSkillPts.Text = intelAugNum + givenToLanguage
                    lSkillPtsNum = intelAugNum + givenToLanguage
                End If
            End If
        End If


        ' First pass only records the names to delete, and a marker string for every other row, so
        ' no row is removed while this indexed scan runs.
        For i2 = 0 To skillsDT2.Rows.Count - 1 Step 1
            If skillsDT2.Rows(i2).Item(1) = "Knowledge" Or skillsDT2.Rows(i2).Item(1) = "Language" Or skillsDT2.Rows(i2).Item(1) = "Read/Write" Then
                stringArray(i) = skillsDT2.Rows(i2).Item(0)
                i = i + 1
            Else
                stringArray(i) = "nOneWEsetTSNtwoThis"
                i = i + 1
            End If
        Next

        i3 = skillsDT2.Rows.Count
        ' Second pass deletes by name; each name is checked against every remaining row, so all
        ' rows sharing that name go.
        For i3 = 0 To stringArray.Length - 1 Step 1
            j = skillsDT2.Rows.Count - 1
            ' Walks from the last row to the first, so removing row j leaves rows 0 to j-1, not
            ' yet visited, at their indexes.
            Do While j <> -1
                If stringArray(i3) <> "nOneWEsetTSNtwoThis" Then

                    If skillsDT2.Rows(j).Item(0) = stringArray.GetValue(i3) Then
                        skillsDT2.Rows.Remove(skillsDT2.Rows(j))

                    End If
                End If

                j = j - 1
            Loop

        Next

    End Sub

    ''' <summary>
    ''' The hide counterpart below hides these controls without checking allowMitS.
    ''' </summary>
    Public Sub showInitiateStuff()
        If menuOne.allowMitS = True Then
            Label111.Visible = True
            Label112.Visible = True
            initiateBtn.Visible = True
            initiateGrade.Visible = True
        End If
    End Sub
    Public Sub hideInitiateStuff()
        Label111.Visible = False
        Label112.Visible = False
        initiateBtn.Visible = False
        initiateGrade.Visible = False
    End Sub
    ''' <summary>
    ''' Like initiation, the geasa grid and button appear only when menuOne.allowMitS is set.
    ''' </summary>
    Public Sub showgeasastuff()
        If menuOne.allowMitS = True Then
            geasaDataGrid.Visible = True
            buyGeasaBtn.Visible = True
        End If
    End Sub
    Public Sub hidegeasastuff()
        geasaDataGrid.Visible = False
        buyGeasaBtn.Visible = False
    End Sub
    Public Sub showSpellStuff()
        buySpellPt.Show()
        irrevers.Show()
        spellslabel.Show()
        spellsComBox.Show()
        removeSpell.Show()
        changeSpellForce.Show()
        spellsDataGrid.Show()
        SPtsLabel.Show()
        spellPoints.Show()
        addSpell.Show()
    End Sub
    ''' <summary>
    ''' Besides hiding the controls, this discards all chosen spells in spellsDT2 and zeros
    ''' totalMagicPointsSpent, so showing spells again starts with an empty list and nothing spent.
    ''' </summary>
    Public Sub hideSpellStuff()
        buySpellPt.Hide()
        irrevers.Hide()
        spellslabel.Hide()
        ' ResetText clears any text left typed or selected in the spell combo before it is hidden.
        spellsComBox.ResetText()
        spellsComBox.Hide()
        removeSpell.Hide()
        changeSpellForce.Hide()
        spellsDataGrid.Hide()
        SPtsLabel.Hide()
        spellPoints.Hide()

        spellsDT2.Clear()

        totalMagicPointsSpent = 0
        addSpell.Hide()
    End Sub
    Public Sub showSpiritStuff()
        spiritslabel.Show()
        spiritsComBox.Show()
        spiritsDataGrid.Show()
        removeSpirit.Show()
        changeSpiritForce.Show()
    End Sub
    ''' <summary>
    ''' Chosen spirits in spiritsDT2 are discarded along with hiding the controls.
    ''' </summary>
    Public Sub hideSpiritStuff()
        spiritslabel.Hide()
        spiritsComBox.Hide()
        spiritsDT2.Clear()


        spiritsDataGrid.Hide()
        removeSpirit.Hide()
        changeSpiritForce.Hide()
    End Sub
    Public Sub showAdeptStuff()
        powerslabel.Show()
        powersComBox.Show()
        powersDataGrid.Show()
        PPtsLabel.Show()
        PowerPoints.Show()
        changePowerLevel.Show()
        removePower.Show()
        addPower.Show()
        buyGeasPowerCheckBox.Show()

    End Sub
    ''' <summary>
    ''' Same pattern for adept powers: powersDT2 is emptied and totalPowerPointsSpent zeroed, and
    ''' the combo's text is reset.
    ''' </summary>
    Public Sub hideAdeptStuff()

        powerslabel.Hide()
        powersComBox.Hide()
        powersComBox.ResetText()

        powersDataGrid.Hide()
        PPtsLabel.Hide()
        changePowerLevel.Hide()
        removePower.Hide()
        PowerPoints.Hide()
        powersDT2.Clear()
        totalPowerPointsSpent = 0
        addPower.Hide()

        buyGeasPowerCheckBox.Hide()
    End Sub



    Public Sub hideTotemStuff()
        totemsComBox.Hide()
        totemsLabel.Hide()
        ' Eagle's extra cyberware Essence is given back, as choosing another totem does.
        If essHolder > 0 Then
            ' Half of essHolder goes back onto the displayed Essence, e.g. essHolder 1.2 adds 0.6;
            ' essence.Text is read with CDbl, so it must hold a number.
            essence.Text = CDbl(essence.Text) + essHolder / 2
            essHolder = 0
        End If
        ' totemText is emptied before writeToNotes is called, so that call sees no totem text.
        totemText = ""
        writeToNotes()
        ' Both the combo and totemSelection return to index 0, matching what showTotemStuff sets
        ' on show.
        totemsComBox.SelectedIndex = 0
        totemSelection = 0
    End Sub

    Public Sub showTotemStuff()
        totemsComBox.Show()
        totemsLabel.Show()
        totemsComBox.SelectedIndex = 0
        totemSelection = 0
    End Sub

    ''' <summary>
    ''' Refills spellsComBox with every spell name in spellsDT whose book passes checkBooks, which
    ''' reports through the shared skipItemFromDisallowedBook flag.
    ''' </summary>
    Public Sub addAllSpells()
        spellsComBox.Items.Clear()
        For Each spellsDR In spellsDT.Rows
            checkBooks(spellsDR("book"))
            If skipItemFromDisallowedBook = False Then
                spellsComBox.Items.Add(spellsDR.Item(0))
            End If
        Next
        ' The flag is cleared after the loop so the last row's result does not carry over to the
        ' next code that reads it.
        skipItemFromDisallowedBook = False
    End Sub
    ''' <summary>
    ''' Only the exact string "yes" clears the list first; any other value appends, so repeated
    ''' calls can build one list covering several types. Column 6 of spellsDT is what is compared
    ''' with type.
    ''' </summary>
    Public Sub addSpellsOfType(ByVal type As String, ByVal clear As String)
        If clear = "yes" Then
            spellsComBox.Items.Clear()
        End If
        For Each spellsDR In spellsDT.Rows
            If spellsDR.Item(6) = type Then
                checkBooks(spellsDR("book"))
                If skipItemFromDisallowedBook = False Then
                    spellsComBox.Items.Add(spellsDR.Item(0))
                End If
            End If
        Next
        skipItemFromDisallowedBook = False
    End Sub

    ''' <summary>
    ''' Reaction only adjusts the cost of skills linked to Reaction; unlike the other attributes it
    ''' charges no attribute karma and does not call calculate. The Text is compared with numbers
    ''' through VB's implicit conversion, so it must hold a number. reactPts is updated even when
    ''' autoChanged is set, keeping the baseline for the next edit.
    ''' </summary>
    Private Sub ReactNat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReactNat.TextChanged
        If autoChanged = False Then
            If ReactNat.Text > reactPts Then
                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Reaction" Then
                        ' On a raise, skills rated at or above the new value count (<=); on a
                        ' drop, skills rated above it (<). A skill rated 4 counts for 3 to 4 (4 <=
                        ' 4) and for 4 to 3 (3 < 4), so both directions count the same step. The
                        ' cost difference goes in the second argument on a raise and the first on
                        ' a drop.
                        If ReactNat.Text <= skillsDR.Item(2) Then
                            spendKarmaOne(0, menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, "none", 0)
                        End If
                    End If
                Next
            Else
                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Reaction" Then
                        If ReactNat.Text < skillsDR.Item(2) Then
                            spendKarmaOne(menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, 0, "none", 0)
                        End If
                    End If
                Next
            End If
        End If
        reactPts = ReactNat.Text
    End Sub

    Private Sub InitNat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitNat.TextChanged
        ' With a numeric string and a number, VB's + adds numerically, so the augmented value is
        ' the natural value plus totalInitAugments.
        InitAug.Text = InitNat.Text + totalInitAugments
    End Sub

    ''' <summary>
    ''' bodyPts holds the last accepted value, so comparing with it tells a raise from a drop. On a
    ''' raise the skill adjustments run before spendKarmaTwo gets attributeCost; on a drop
    ''' spendKarmaTwo gets the negative cost first.
    ''' </summary>
    Private Sub bodyNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bodyNat.ValueChanged
        If autoChanged = False Then
            If bodyNat.Value > bodyPts Then

                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Body" Then
                        If bodyNat.Value <= skillsDR.Item(2) Then
                            spendKarmaOne(0, menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, "none", 0)
                        End If
                    End If
                Next
                spendKarmaTwo(menuOne.attributeCost, "body")
            Else
                spendKarmaTwo(-menuOne.attributeCost, "body")

                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Body" Then
                        If bodyNat.Value < skillsDR.Item(2) Then
                            spendKarmaOne(menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, 0, "none", 0)
                        End If
                    End If
                Next

            End If
        End If
        ' If stopHere was set during this event, bodyPts keeps the old value and calculate is
        ' skipped; the flag is then cleared, so it affects only this one change.
        If stopHere = False Then
            bodyPts = bodyNat.Value
            calculate()
        End If
        stopHere = False
    End Sub
    ''' <summary>
    ''' Same raise/drop and stopHere pattern as Body, for Quickness and quickPts.
    ''' </summary>
    Private Sub quickNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles quickNat.ValueChanged
        If autoChanged = False Then
            If quickNat.Value > quickPts Then
                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Quickness" Then
                        If quickNat.Value <= skillsDR.Item(2) Then
                            spendKarmaOne(0, menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, "none", 0)
                        End If
                    End If
                Next
                spendKarmaTwo(menuOne.attributeCost, "quick")
            Else
                spendKarmaTwo(-menuOne.attributeCost, "quick")

                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Quickness" Then
                        If quickNat.Value < skillsDR.Item(2) Then
                            spendKarmaOne(menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, 0, "none", 0)
                        End If
                    End If
                Next

            End If
        End If
        If stopHere = False Then
            quickPts = quickNat.Value
            calculate()
        End If
        stopHere = False
    End Sub
    ''' <summary>
    ''' Same pattern as Body, for Strength and strPts.
    ''' </summary>
    Private Sub strNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles strNat.ValueChanged
        If autoChanged = False Then
            If strNat.Value > strPts Then
                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Strength" Then
                        If strNat.Value <= skillsDR.Item(2) Then
                            spendKarmaOne(0, menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, "none", 0)
                        End If
                    End If
                Next
                spendKarmaTwo(menuOne.attributeCost, "str")
            Else
                spendKarmaTwo(-menuOne.attributeCost, "str")
                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Strength" Then
                        If strNat.Value < skillsDR.Item(2) Then
                            spendKarmaOne(menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, 0, "none", 0)
                        End If
                    End If
                Next

            End If
        End If

        If stopHere = False Then
            strPts = strNat.Value
            calculate()
        End If
        stopHere = False
    End Sub
    ''' <summary>
    ''' Same pattern as Body, for Charisma and charPts.
    ''' </summary>
    Private Sub charNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles charNat.ValueChanged
        If autoChanged = False Then
            If charNat.Value > charPts Then
                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Charisma" Then
                        If charNat.Value <= skillsDR.Item(2) Then
                            spendKarmaOne(0, menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, "none", 0)
                        End If
                    End If
                Next
                spendKarmaTwo(menuOne.attributeCost, "char")
            Else
                spendKarmaTwo(-menuOne.attributeCost, "char")

                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Charisma" Then
                        If charNat.Value < skillsDR.Item(2) Then
                            spendKarmaOne(menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, 0, "none", 0)
                        End If
                    End If
                Next

            End If
        End If

        If stopHere = False Then
            charPts = charNat.Value
            calculate()
        End If
        stopHere = False
    End Sub
    ''' <summary>
    ''' Before any karma is charged, recomputes both skill point budgets for the new Intelligence
    ''' and refuses the change if either would go negative. All of this, including intelAugNum, is
    ''' skipped when autoChanged is set.
    ''' </summary>
    Private Sub intelNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles intelNat.ValueChanged
        Dim number As Int32
        Dim number2 As Int32
        If autoChanged = False Then
            intelAugNum = intelNat.Value + totalIntelAugments
            IntelAug.Text = intelAugNum

            number = 0
            number2 = 0

            If raceComBox.SelectedIndex < 19 Then
                number = intelAugNum * 5 - givenToLanguage + kskillptsbought
            Else
                number = intelAugNum * 3 - givenToLanguage + kskillptsbought
            End If

            If uneducated = True Then
                number = intelAugNum * 3 - givenToLanguage + kskillptsbought
            End If
            If illiterate = True Then
                number = intelAugNum * 3 - givenToLanguage + kskillptsbought
            End If


            ' Each Knowledge skill costs skillCostUnderLA per level up to intelAugNum and
            ' skillCostAboveLA per level beyond it. Example: intelAugNum 4, budget 20, a skill
            ' rated 6, costs 1 and 2: 4*1 + 2*2 = 8, leaving 12.
            For Each skillsDR In skillsDT2.Rows
                If skillsDR.Item(1) = "Knowledge" Then
                    If skillsDR.Item(2) > intelAugNum Then
                        number = number - ((intelAugNum * menuOne.skillCostUnderLA) + ((skillsDR.Item(2) - intelAugNum) * menuOne.skillCostAboveLA))
                    Else
                        number = number - (skillsDR.Item(2) * menuOne.skillCostUnderLA)


                    End If
                End If
            Next
            If number >= 0 Then
                kSkillPtsNum = number
                kSkillPts.Text = number
            Else
                ' A negative budget sets stopHere, which below skips the karma step and puts the
                ' control back to intelPts.
                stopHere = True
                MsgBox("You have already spent too many Knowledge or Language points to be able to lower your intelligence any further.", MsgBoxStyle.Exclamation, "Warning")
            End If

            If raceComBox.SelectedIndex < 19 Then
                number2 = Math.Floor(intelAugNum * 1.5) + givenToLanguage
                number2 = Math.Floor(intelAugNum * 1.5) + givenToLanguage
            Else
                number2 = intelAugNum + givenToLanguage
                number2 = intelAugNum + givenToLanguage

            End If

            ' Language skills are charged against the language budget with the same under/above
            ' split; uneducated and illiterate do not change this budget's base.
            For Each skillsDR In skillsDT2.Rows
                If skillsDR.Item(1) = "Language" Then
                    If skillsDR.Item(2) > intelAugNum Then
                        number2 = number2 - ((intelAugNum * menuOne.skillCostUnderLA) + ((skillsDR.Item(2) - intelAugNum) * menuOne.skillCostAboveLA))
                    Else
                        number2 = number2 - (skillsDR.Item(2) * menuOne.skillCostUnderLA)


                    End If
                End If
            Next
            If number2 >= 0 Then
                lSkillPtsNum = number2
                lSkillPts.Text = number2
            Else
                stopHere = True
                MsgBox("You have already spent too many Knowledge or Language points to be able to lower your intelligence any further.", MsgBoxStyle.Exclamation, "Warning")
            End If


            ' Karma is handled only when both budgets fit. On a raise, spendKarmaTwo runs first
            ' and stopHere is checked again, so the skill adjustments run only if that call did
            ' not set it.
            If stopHere = False Then
                If intelNat.Value > intelPts Then
                    spendKarmaTwo(menuOne.attributeCost, "intel")
                    If stopHere = False Then
                        For Each skillsDR In skillsDT2.Rows
                            ' Only Active skills linked to Intelligence get the <= / < adjustment
                            ' the other attributes use; Knowledge and Language skills were covered
                            ' by the budgets above.
                            If skillsDR.Item(1) = "Active" Then
                                If skillsDR.Item(3) = "Intelligence" Then
                                    If intelNat.Value <= skillsDR.Item(2) Then
                                        spendKarmaOne(0, menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, "none", 0)
                                    End If
                                End If
                            End If
                        Next
                    End If
                Else
                    spendKarmaTwo(-menuOne.attributeCost, "intel")
                    If stopHere = False Then
                        For Each skillsDR In skillsDT2.Rows
                            If skillsDR.Item(1) = "Active" Then
                                If skillsDR.Item(3) = "Intelligence" Then
                                    If intelNat.Value < skillsDR.Item(2) Then
                                        spendKarmaOne(menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, 0, "none", 0)
                                    End If
                                End If
                            End If
                        Next

                    End If
                End If
            Else
                ' Returns the control to the last accepted value.
                intelNat.Value = intelPts
            End If
        End If

        ' The value is stored and calculate runs only when nothing in this event set stopHere; the
        ' flag is then cleared.
        If stopHere = False Then
            intelPts = intelNat.Value
            calculate()
        End If
        stopHere = False
    End Sub

End Class
