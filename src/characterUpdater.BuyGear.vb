' Buys one gear item by name for the character on this form. It finds the matching row in
' menuOne.gearDT and copies it into a new menuOne.gearDT2 row. For a rated item it asks the
' amounts dialog for a rating, checks availability against the starting limit and recomputes the
' cost. Some items open a further dialog: pickASkill for skillsofts (adding to skillsDT2),
' multiForm for weapon foci (then calling buyWeapon), and credstickAmount for credsticks (adding
' to credstickDT2). The form-level flag stopHere carries any rejection or cancel from step to
' step, and spendNuyen is charged and the row stored only while it stays False. The flags are then
' reset, the dialogs disposed and calculate run.
Imports System.Data.SqlTypes
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The gear argument is compared with column 0 of each catalog row. If no row has that name,
    ''' nothing is bought, but the cleanup and calculate at the end still run.
    ''' </summary>
    Public Sub buyGear(ByVal gear As String)
        ' A new amounts dialog is created for each call and disposed at the end. Its rating and
        ' maxTotal values feed the availability checks and the price formulas below.
        Dim amounts As New amounts
        Dim gearDR1 As DataRow
        ' The multiForm dialog is only shown for "Focus, Weapon", where it lets the user choose
        ' the weapon the focus is bound to.
        Dim focuses As New multiForm
        Dim newgearDR As DataRow

        ' The loop variable is the shared field menuOne.gearDR, so after the loop it is left
        ' pointing at the last catalog row. There is no Exit For, so every row whose name matches
        ' is processed in turn.
        For Each menuOne.gearDR In menuOne.gearDT.Rows

            If menuOne.gearDR(0) = gear Then

                ' The availability flag turns on the starting-character limit. Column 9 holds the
                ' catalog availability, compared against menuOne.availabilityNumber. For example,
                ' with a limit of 8, an item whose column 9 is 10 is refused.
                If availability = True Then

                    If menuOne.gearDR(9) > menuOne.availabilityNumber Then

                        MsgBox("The availability of this item is too high for a begining character.", MsgBoxStyle.Exclamation + _
                               MsgBoxStyle.OkOnly, "Warning")
                        ' Setting stopHere skips every later stage for this row: the rating
                        ' prompt, pricing, spendNuyen and adding the row.
                        stopHere = True

                    End If

                End If

                If stopHere = False Then


                    ' newgearDR is the catalog row itself. Its values are copied into a fresh
                    ' gearDT2 row, so the price and rating edits below change only the copy and
                    ' never the catalog.
                    newgearDR = menuOne.gearDR
                    gearDR1 = menuOne.gearDT2.NewRow
                    ' Assigning ItemArray copies every column at once. This relies on gearDT2
                    ' having the same column layout as gearDT.
                    gearDR1.ItemArray = newgearDR.ItemArray
                    ' Column 8 equal to "Yes" marks an item that needs a rating from the user.
                    ' Each priced branch below resets it to "No" once the rating has been folded
                    ' into the cost. Column 8 is also later passed to spendNuyen.
                    If gearDR1(8) = "Yes" Then
                        If gearDR1(0) = "Skillsoft Jukebox" Then
                            ' menuOne.whatNeedsARating is set before amounts is shown, so the
                            ' dialog can read it. It is reset to "0" after the loop.
                            menuOne.whatNeedsARating = "2"
                        End If
                        ' Cancelling the rating dialog sets stopHere (the Else branch), so the
                        ' purchase ends without a charge.
                        If amounts.ShowDialog = Windows.Forms.DialogResult.OK Then

                            If availability = True Then

                                ' For these items the availability equals the chosen rating. For
                                ' example, a Scanner at rating 6 with a limit of 5 is refused.
                                If menuOne.gearDR(0) = "Chemsuit" Or menuOne.gearDR(0) = "Microtransceiver" Or _
                                    menuOne.gearDR(0) = "Transceiver" Or menuOne.gearDR(0) = "Signal Amplifier" Or _
                                    menuOne.gearDR(0) = "Scanner" Or menuOne.gearDR(0) = "Data Codebreaker" Or _
                                    menuOne.gearDR(0) = "Dataline Tap" Or menuOne.gearDR(0) = "Laser Mircophone" Or _
                                    menuOne.gearDR(0) = "Shotgun Microphone" Or menuOne.gearDR(0) = "Signal Locator, Standard" Or _
                                    menuOne.gearDR(0) = "Signal Locator, AOD" Or menuOne.gearDR(0) = "Tracking Signal, Standard" Or _
                                    menuOne.gearDR(0) = "Tracking Signal, AOD" Or menuOne.gearDR(0) = "Voice Identifer" Or _
                                    menuOne.gearDR(0) = "Bug Scanner" Or menuOne.gearDR(0) = "Dataline Scanner" Or _
                                    menuOne.gearDR(0) = "Data Encryption System" Or menuOne.gearDR(0) = "Jammer" Or _
                                    menuOne.gearDR(0) = "Voice Mask" Or menuOne.gearDR(0) = "White Noise Generator" Or _
                                    menuOne.gearDR(0) = "Chem Sniffer, Hand-Held" Or menuOne.gearDR(0) = "Chem Sniffer, Doorway" Or _
                                    menuOne.gearDR(0) = "Headjammer" Or menuOne.gearDR(0) = "ID Scanner, Thumbprint" Or _
                                    menuOne.gearDR(0) = "Maglock, Type I" Or menuOne.gearDR(0) = "Maglock, Type II" Or _
                                    menuOne.gearDR(0) = "Maglock, Type III" Or menuOne.gearDR(0) = "Maglock, Biometric" Or _
                                    menuOne.gearDR(0) = "Magnetic Anomaly Detector, Hand-Held" Or _
                                    menuOne.gearDR(0) = "Magnetic Anomaly Detector, Doorway" Or menuOne.gearDR(0) = "Virtual Instructor Chip" Or _
                                    menuOne.gearDR(0) = "Elemental Conjuring Materials" Or menuOne.gearDR(0) = "Shamanic Lodge Materials" Or _
                                    menuOne.gearDR(0) = "Hermetic Library" Or menuOne.gearDR(0) = "Biofiber" Or _
                                    menuOne.gearDR(0) = "FAB Strain II, Can" Or menuOne.gearDR(0) = "Spell Formula (L)" Or _
                                    menuOne.gearDR(0) = "Spell Formula (M)" Or menuOne.gearDR(0) = "Spell Formula (S)" Or _
                                    menuOne.gearDR(0) = "Spell Formula (D)" Or menuOne.gearDR(0) = "Credstick, Forgery Rating 13+" Or _
                                    menuOne.gearDR(0) = "Acid, 1 Dose" Or menuOne.gearDR(0) = "Nanoscanner" Then


                                    If amounts.rating.Value > menuOne.availabilityNumber Then

                                        MsgBox("The availability of this item is too high for a begining character.", _
                                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True

                                    End If

                                ElseIf menuOne.gearDR(0) = "Signal Repeater" Or _
                                menuOne.gearDR(0) = "Maglock Passkey" Or menuOne.gearDR(0) = "Sequencer" Or _
                                menuOne.gearDR(0) = "Ultrasound Emitter/Detector" Or _
                                menuOne.gearDR(0) = "FAB Strain II, Nutrient Colony" Or _
                                menuOne.gearDR(0) = "Guardian Vines" Then
                                    ' Here the availability is twice the rating. A Signal Repeater
                                    ' at rating 5 gives 10, which a limit of 8 refuses, while
                                    ' rating 4 gives 8 and passes.
                                    If (amounts.rating.Value * 2) > menuOne.availabilityNumber Then

                                        MsgBox("The availability of this item is too high for a begining character.", _
                                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True

                                    End If


                                ElseIf menuOne.gearDR(0) = "ID Scanner, Palmprint" Then
                                    ' The availability is the rating plus 1, so with a limit of 8
                                    ' the highest accepted palmprint scanner rating is 7.
                                    If (amounts.rating.Value + 1) > menuOne.availabilityNumber Then

                                        MsgBox("The availability of this item is too high for a begining character.", _
                                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True

                                    End If


                                ElseIf menuOne.gearDR(0) = "ID Scanner, Retinal" Then
                                    ' The availability is the rating plus 12, so with a limit of
                                    ' 12 even rating 1 (which gives 13) is refused.
                                    If (amounts.rating.Value + 12) > menuOne.availabilityNumber Then

                                        MsgBox("The availability of this item is too high for a begining character.", _
                                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True

                                    End If
                                ElseIf menuOne.gearDR(0) = "Gas Detection System" Then
                                    ' The availability is three times the rating. Rating 3 gives
                                    ' 9, which a limit of 8 refuses.
                                    If (amounts.rating.Value * 3) > menuOne.availabilityNumber Then

                                        MsgBox("The availability of this item is too high for a begining character.", _
                                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True

                                    End If
                                ElseIf menuOne.gearDR(0) = "Medkit" Then
                                    ' The availability is one less than the rating, so a Medkit
                                    ' can go one rating above the limit. For example, rating 9
                                    ' passes a limit of 8.
                                    If (amounts.rating.Value - 1) > menuOne.availabilityNumber Then

                                        MsgBox("The availability of this item is too high for a begining character.", _
                                               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True

                                    End If

                                End If


                            End If

                            ' The chosen rating is stored in column 2 even when the availability
                            ' check above just failed. The stopHere flag is what keeps that row
                            ' from being charged or added.
                            gearDR1(2) = amounts.rating.Value

                        Else
                            stopHere = True

                        End If


                        ' The per-item pricing below only runs for rated items that passed the
                        ' checks. Each branch overwrites column 4, the cost, from the rating and
                        ' sets column 8 to "No".
                        If stopHere = False Then


                            If gearDR1(0) = "Signal Amplifier" Then

                                ' Column 3 takes a value derived from the rating only for the
                                ' Signal Amplifier (the rating) and the Signal Repeater (twice the
                                ' rating). Other items keep the catalog value.
                                gearDR1(3) = amounts.rating.Value

                            End If

                            If gearDR1(0) = "Signal Repeater" Then

                                gearDR1(3) = amounts.rating.Value * 2

                            End If

                            '----------------------PERSONAL CYBERWARE-------------------

                            If gearDR1(0) = "Telecom" Then

                                ' Cost is rating × 20 × 1.5, so rating 3 gives 90.
                                gearDR1(4) = (amounts.rating.Value * 20) * 1.5
                                gearDR1(8) = "No"

                            End If

                            If gearDR1(0) = "PC, Pocket" Then

                                ' Cost is rating × 100, so rating 2 gives 200.
                                gearDR1(4) = amounts.rating.Value * 20 * 5
                                gearDR1(8) = "No"

                            End If

                            If gearDR1(0) = "PC, Wrist" Then

                                ' Cost is rating × 400, so rating 3 gives 1200.
                                gearDR1(4) = amounts.rating.Value * 20 * 20
                                gearDR1(8) = "No"

                            End If


                            If gearDR1(0) = "Data Display Headset" Then

                                ' Cost is rating × 40.
                                gearDR1(4) = amounts.rating.Value * 20 * 2
                                gearDR1(8) = "No"

                            End If

                            If gearDR1(0) = "Data Heads-Up Display" Then

                                ' Cost is rating × 200.
                                gearDR1(4) = amounts.rating.Value * 20 * 10
                                gearDR1(8) = "No"

                            End If

                            If gearDR1(0) = "Activesoft" Or gearDR1(0) = "Datasoft" Or _
                            gearDR1(0) = "Virtual Instructor Chip" Then

                                ' All three items cost rating × 2000, so rating 4 gives 8000. Only
                                ' the Activesoft then goes on to pick a skill.
                                gearDR1(4) = amounts.rating.Value * 20 * 100
                                gearDR1(8) = "No"

                                If gearDR1(0) = "Activesoft" Then
                                    ' A new row is made from skillsDT2 so that the skillsoft also
                                    ' appears as a skill entry. It is only added to the table if a
                                    ' skill is picked.
                                    Dim skillsDR1 As DataRow = skillsDT2.NewRow()


                                    ' menuOne.whichTypeOfSkill is set before pickASkill is shown,
                                    ' so the dialog can offer the right kind of skill. This branch
                                    ' uses "Active", Knowsoft uses "Knowledge" and Linguasoft uses
                                    ' "Language".
                                    menuOne.whichTypeOfSkill = "Active"

                                    If pickASkill.ShowDialog = Windows.Forms.DialogResult.OK Then

                                        ' The chosen skill name goes both into the gear row's
                                        ' column 7 and into the new skill row.
                                        gearDR1(7) = pickASkill.EFSkillComBox.SelectedItem
                                        skillsDR1(0) = pickASkill.EFSkillComBox.SelectedItem
                                        skillsDR1(1) = "Activesoft"
                                        ' The skill row takes the skillsoft's rating, an empty
                                        ' column 3 and the gear row's column 10.
                                        skillsDR1(2) = amounts.rating.Value
                                        skillsDR1(3) = ""
                                        skillsDR1(4) = gearDR1(10)


                                        skillsDT2.Rows.Add(skillsDR1)

                                        skillsDataGrid.ClearSelection()
                                        ' Count - 2 selects the row before the grid's last row.
                                        ' When the grid shows a trailing blank entry row, that is
                                        ' the skill just added.
                                        skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True

                                    Else
                                        ' Cancelling the skill picker stops the whole purchase. By
                                        ' this point the gear row's cost has already been changed,
                                        ' but it is never charged or stored.
                                        stopHere = True

                                    End If

                                End If


                            End If

                            If gearDR1(0) = "Knowsoft" Then

                                ' Cost is rating × 3000, so rating 2 gives 6000. A knowledge skill
                                ' is then picked, following the same pattern as the Activesoft.
                                gearDR1(4) = amounts.rating.Value * 20 * 150
                                gearDR1(8) = "No"

                                Dim skillsDR1 As DataRow = skillsDT2.NewRow()

                                menuOne.whichTypeOfSkill = "Knowledge"

                                If pickASkill.ShowDialog = Windows.Forms.DialogResult.OK Then

                                    gearDR1(7) = pickASkill.EFSkillComBox.SelectedItem
                                    skillsDR1(0) = pickASkill.EFSkillComBox.SelectedItem
                                    skillsDR1(1) = "Knowsoft"
                                    skillsDR1(2) = amounts.rating.Value
                                    skillsDR1(3) = ""
                                    skillsDR1(4) = gearDR1(10)

                                    skillsDT2.Rows.Add(skillsDR1)

                                    skillsDataGrid.ClearSelection()
                                    skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True

                                Else
                                    stopHere = True

                                End If

                            End If

                            If gearDR1(0) = "Linguasoft" Then

                                ' Cost is rating × 1000. A language skill is then picked,
                                ' following the same pattern as the Activesoft.
                                gearDR1(4) = amounts.rating.Value * 20 * 50
                                gearDR1(8) = "No"
                                Dim skillsDR1 As DataRow = skillsDT2.NewRow()

                                menuOne.whichTypeOfSkill = "Language"
                                If pickASkill.ShowDialog = Windows.Forms.DialogResult.OK Then

                                    gearDR1(7) = pickASkill.EFSkillComBox.SelectedItem
                                    skillsDR1(0) = pickASkill.EFSkillComBox.SelectedItem
                                    skillsDR1(1) = "Linguasoft"
                                    skillsDR1(2) = amounts.rating.Value
                                    skillsDR1(3) = ""
                                    skillsDR1(4) = gearDR1(10)

                                    skillsDT2.Rows.Add(skillsDR1)

                                    skillsDataGrid.ClearSelection()
                                    skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True

                                Else
                                    stopHere = True

                                End If

                            End If


                            If gearDR1(0) = "Optical Memory Chip" Then

                                ' Cost is rating × 100.
                                gearDR1(4) = amounts.rating.Value * 20 * 5
                                gearDR1(8) = "No"

                            End If

                            If gearDR1(0) = "Simlink" Then

                                ' Cost is rating × 5000 plus 25000, so rating 4 gives 45000.
                                gearDR1(4) = amounts.rating.Value * 5000 + 25000
                                gearDR1(8) = "No"

                            End If


                            If gearDR1(0) = "Data Encryption, Rating 10+" Or gearDR1(0) = "Sequencer" Then

                                ' Cost is the rating squared × 500, so a Sequencer at rating 3
                                ' costs 4500.
                                gearDR1(4) = amounts.rating.Value * amounts.rating.Value * 500
                                gearDR1(8) = "No"

                            End If

                            If gearDR1(0) = "Data Decryption, Rating 10+" Then

                                ' Cost is the rating squared × 1000, so rating 10 gives 100000.
                                gearDR1(4) = amounts.rating.Value * amounts.rating.Value * 1000
                                gearDR1(8) = "No"


                            End If


                            If gearDR1(0) = "Off-Line Data Storage" Then

                                ' Cost is rating × 5 plus 50, so rating 10 gives 100.
                                gearDR1(4) = amounts.rating.Value * 5 + 50
                                gearDR1(8) = "No"


                            End If


                            If gearDR1(0) = "Hermetic Library" Then

                                ' Cost is the rating squared × 1000. The library's availability
                                ' was already checked against its plain rating in the first list
                                ' above.
                                gearDR1(4) = amounts.rating.Value * amounts.rating.Value * 1000
                                gearDR1(8) = "No"


                            End If


                            '--------------------------MISC GEAR----------------------

                            If gearDR1(0) = "FAE Bomb" Then

                                ' Cost is the rating squared × 5, so rating 6 gives 180.
                                gearDR1(4) = amounts.rating.Value * amounts.rating.Value * 5
                                gearDR1(8) = "No"

                            End If

                            If gearDR1(0) = "Focus, Weapon" Then

                                ' menuOne.focusOrCyber is set to "focus" before multiForm is
                                ' shown, so the dialog can read it. It is cleared after the loop.
                                menuOne.focusOrCyber = "focus"

                                If focuses.ShowDialog = Windows.Forms.DialogResult.OK Then

                                    ' The loop walks the shared menuOne.weaponsDT to find the
                                    ' weapon chosen in the dialog. If nothing matches, the focus
                                    ' keeps the catalog cost with column 8 still "Yes".
                                    For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows

                                        If menuOne.weaponsDR(0) = focuses.weaponsForFocus.SelectedItem Then

                                            ' Cost is (column 3 of the weapon + 1) × 100000 plus
                                            ' rating × 90000. For example, a weapon with 1 in
                                            ' column 3 and a focus rating of 2 gives 200000 +
                                            ' 180000 = 380000.
                                            gearDR1(4) = (menuOne.weaponsDR(3) + 1) * 100000 + (amounts.rating.Value * 90000)
                                            gearDR1(8) = "No"

                                            ' autoChanged stays True while the spending checkbox
                                            ' is changed from code, and is cleared once the weapon
                                            ' purchase is done.
                                            autoChanged = True
                                            spendingCheckBox.Checked = False
                                            ' isAFocus is set before buyWeapon runs, so that call
                                            ' can tell the weapon is being bought as part of a
                                            ' focus. It is reset after the loop.
                                            isAFocus = True
                                            Call buyWeapon(focuses.weaponsForFocus.SelectedItem)
                                            ' The checkbox is only turned back on if
                                            ' spendingIsChecked is True. Otherwise it is left
                                            ' unchecked after the weapon purchase.
                                            If spendingIsChecked = True Then
                                                spendingCheckBox.Checked = True
                                            End If

                                            autoChanged = False

                                        End If

                                    Next


                                End If

                            End If

                            If gearDR1(0) = "Skillsoft Jukebox" Then

                                ' The jukebox takes its rating from maxTotal ("Number of Ports"),
                                ' not from rating, as the number of ports.
                                gearDR1(2) = amounts.maxTotal.Value

                                ' Cost is the number of ports squared × 20, so 4 ports give 320.
                                gearDR1(4) = (amounts.maxTotal.Value * amounts.maxTotal.Value) * 20

                                gearDR1(8) = "No"

                                ' Column 7 records the port count as text, for example "Number of
                                ' Ports: 4".
                                gearDR1(7) = "Number of Ports: " & amounts.maxTotal.Value

                            End If


                        End If

                    End If

                    ' This stage runs for every item that has not been stopped, whether or not it
                    ' needed a rating.
                    If stopHere = False Then

                        ' Each symbiotes level adds 20% to the price of the five lifestyles. For
                        ' example, level 2 turns 1000 into 1400.
                        If symbiotesLevel > 0 Then
                            If gearDR1(0) = "Lifestyle, Street" Then
                                gearDR1(4) = gearDR1(4) * (1 + (symbiotesLevel * 0.2))
                            End If
                            If gearDR1(0) = "Lifestyle, Low" Then
                                gearDR1(4) = gearDR1(4) * (1 + (symbiotesLevel * 0.2))
                            End If
                            If gearDR1(0) = "Lifestyle, Middle" Then
                                gearDR1(4) = gearDR1(4) * (1 + (symbiotesLevel * 0.2))
                            End If
                            If gearDR1(0) = "Lifestyle, High" Then
                                gearDR1(4) = gearDR1(4) * (1 + (symbiotesLevel * 0.2))
                            End If
                            If gearDR1(0) = "Lifestyle, Luxury" Then
                                gearDR1(4) = gearDR1(4) * (1 + (symbiotesLevel * 0.2))
                            End If
                        End If
                        ' Suprathyroid adds a further 40% after the symbiotes factor. With both
                        ' active at level 2, 1000 becomes 1000 × 1.4 × 1.4 = 1960.
                        If suprathyroid = True Then
                            If gearDR1(0) = "Lifestyle, Street" Then
                                gearDR1(4) = gearDR1(4) * 1.4
                            End If
                            If gearDR1(0) = "Lifestyle, Low" Then
                                gearDR1(4) = gearDR1(4) * 1.4
                            End If
                            If gearDR1(0) = "Lifestyle, Middle" Then
                                gearDR1(4) = gearDR1(4) * 1.4
                            End If
                            If gearDR1(0) = "Lifestyle, High" Then
                                gearDR1(4) = gearDR1(4) * 1.4
                            End If
                            If gearDR1(0) = "Lifestyle, Luxury" Then
                                gearDR1(4) = gearDR1(4) * 1.4
                            End If
                        End If
                        ' Credsticks ask for the amount to load. That amount must not exceed
                        ' selectedCredstickFunds, and each grade has its own cap: 5000 here, 20000
                        ' silver, 200000 gold, 1000000 platinum, and no cap for ebony.
                        If gearDR1(0) = "Credstick" Then

                            If credstickAmount.ShowDialog = Windows.Forms.DialogResult.OK Then

                                If credstickAmount.NumericUpDown1.Value <= selectedCredstickFunds Then

                                    If credstickAmount.NumericUpDown1.Value <= 5000 Then


                                        Dim ramCredstickDR As DataRow
                                        ramCredstickDR = credstickDT2.NewRow

                                        ramCredstickDR(0) = gearDR1(0)
                                        ' The stick's owner column takes the character name, or
                                        ' "Personal" when the name box is empty.
                                        If Not characterName.Text = Nothing Then
                                            ramCredstickDR(1) = characterName.Text
                                        Else : ramCredstickDR(1) = "Personal"
                                        End If
                                        ramCredstickDR(2) = credstickAmount.NumericUpDown1.Value
                                        ' The gear cost becomes the loaded amount, so the later
                                        ' spendNuyen call charges what was put on the stick.
                                        gearDR1(4) = credstickAmount.NumericUpDown1.Value
                                        ramCredstickDR(3) = ""

                                        ' The credstick is recorded in credstickDT2. isACredstick
                                        ' then keeps it out of the gear table, although it is
                                        ' still charged below.
                                        credstickDT2.Rows.Add(ramCredstickDR)

                                        MsgBox("Please see the 'Finishing Touches' page for your new credstick.", MsgBoxStyle.OkOnly, "New Credstick")

                                        isACredstick = True
                                    Else : MsgBox("You can't put that much nuyen on a standard credstick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True
                                    End If

                                Else : MsgBox("You don't have that much nuyen to put on this stick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                    stopHere = True
                                End If

                            Else : stopHere = True
                            End If
                        End If


                        If gearDR1(0) = "Credstick, Silver" Then

                            If credstickAmount.ShowDialog = Windows.Forms.DialogResult.OK Then

                                If credstickAmount.NumericUpDown1.Value <= selectedCredstickFunds Then

                                    ' The silver stick allows up to 20000. Apart from that cap,
                                    ' this branch matches the standard credstick.
                                    If credstickAmount.NumericUpDown1.Value <= 20000 Then


                                        Dim ramCredstickDR As DataRow
                                        ramCredstickDR = credstickDT2.NewRow

                                        ramCredstickDR(0) = gearDR1(0)
                                        If Not characterName.Text = Nothing Then
                                            ramCredstickDR(1) = characterName.Text
                                        Else : ramCredstickDR(1) = "Personal"
                                        End If
                                        ramCredstickDR(2) = credstickAmount.NumericUpDown1.Value
                                        gearDR1(4) = credstickAmount.NumericUpDown1.Value
                                        ramCredstickDR(3) = ""

                                        credstickDT2.Rows.Add(ramCredstickDR)

                                        MsgBox("Please see the 'Finishing Touches' page for your new credstick.", MsgBoxStyle.OkOnly, "New Credstick")

                                        isACredstick = True

                                    Else : MsgBox("You can't put that much nuyen on a silver credstick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True

                                    End If

                                Else : MsgBox("You don't have that much nuyen to put on this stick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                    stopHere = True
                                End If

                            Else : stopHere = True
                            End If

                        End If


                        If gearDR1(0) = "Credstick, Gold" Then

                            If credstickAmount.ShowDialog = Windows.Forms.DialogResult.OK Then

                                If credstickAmount.NumericUpDown1.Value <= selectedCredstickFunds Then

                                    ' The gold stick allows up to 200000.
                                    If credstickAmount.NumericUpDown1.Value <= 200000 Then


                                        Dim ramCredstickDR As DataRow
                                        ramCredstickDR = credstickDT2.NewRow

                                        ramCredstickDR(0) = gearDR1(0)
                                        If Not characterName.Text = Nothing Then
                                            ramCredstickDR(1) = characterName.Text
                                        Else : ramCredstickDR(1) = "Personal"
                                        End If
                                        ramCredstickDR(2) = credstickAmount.NumericUpDown1.Value
                                        gearDR1(4) = credstickAmount.NumericUpDown1.Value
                                        ramCredstickDR(3) = ""

                                        credstickDT2.Rows.Add(ramCredstickDR)

                                        MsgBox("Please see the 'Finishing Touches' page for your new credstick.", MsgBoxStyle.OkOnly, "New Credstick")

                                        isACredstick = True

                                    Else : MsgBox("You can't put that much nuyen on a gold credstick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True

                                    End If

                                Else : MsgBox("You don't have that much nuyen to put on this stick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                    stopHere = True
                                End If

                            Else : stopHere = True
                            End If

                        End If


                        If gearDR1(0) = "Credstick, Platinum" Then

                            If credstickAmount.ShowDialog = Windows.Forms.DialogResult.OK Then

                                If credstickAmount.NumericUpDown1.Value <= selectedCredstickFunds Then

                                    ' The platinum stick allows up to 1000000.
                                    If credstickAmount.NumericUpDown1.Value <= 1000000 Then


                                        Dim ramCredstickDR As DataRow
                                        ramCredstickDR = credstickDT2.NewRow

                                        ramCredstickDR(0) = gearDR1(0)
                                        If Not characterName.Text = Nothing Then
                                            ramCredstickDR(1) = characterName.Text
                                        Else : ramCredstickDR(1) = "Personal"
                                        End If
                                        ramCredstickDR(2) = credstickAmount.NumericUpDown1.Value
                                        gearDR1(4) = credstickAmount.NumericUpDown1.Value
                                        ramCredstickDR(3) = ""

                                        credstickDT2.Rows.Add(ramCredstickDR)

                                        MsgBox("Please see the 'Finishing Touches' page for your new credstick.", MsgBoxStyle.OkOnly, "New Credstick")

                                        isACredstick = True

                                    Else : MsgBox("You can't put that much nuyen on a platinum credstick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                        stopHere = True
                                    End If

                                Else : MsgBox("You don't have that much nuyen to put on this stick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                    stopHere = True
                                End If

                            Else : stopHere = True
                            End If

                        End If


                        If gearDR1(0) = "Credstick, Ebony" Then

                            If credstickAmount.ShowDialog = Windows.Forms.DialogResult.OK Then

                                ' The ebony stick has no per-stick cap, so only the available
                                ' funds limit the amount.
                                If credstickAmount.NumericUpDown1.Value <= selectedCredstickFunds Then



                                    Dim ramCredstickDR As DataRow
                                    ramCredstickDR = credstickDT2.NewRow

                                    ramCredstickDR(0) = gearDR1(0)
                                    If Not characterName.Text = Nothing Then
                                        ramCredstickDR(1) = characterName.Text
                                    Else : ramCredstickDR(1) = "Personal"
                                    End If
                                    ramCredstickDR(2) = credstickAmount.NumericUpDown1.Value
                                    gearDR1(4) = credstickAmount.NumericUpDown1.Value
                                    ramCredstickDR(3) = ""

                                    credstickDT2.Rows.Add(ramCredstickDR)

                                    MsgBox("Please see the 'Finishing Touches' page for your new credstick.", MsgBoxStyle.OkOnly, "New Credstick")

                                    isACredstick = True

                                Else : MsgBox("You don't have that much nuyen to put on this stick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                    stopHere = True

                                End If

                            Else : stopHere = True
                            End If

                        End If

                        'FALSE ID'S
                        If gearDR1(0) = "Credstick, Forgery Rating 1" Or gearDR1(0) = "Credstick, Forgery Rating 2" Or _
                        gearDR1(0) = "Credstick, Forgery Rating 3" Or gearDR1(0) = "Credstick, Forgery Rating 4" Or _
                        gearDR1(0) = "Credstick, Forgery Rating 5" Or gearDR1(0) = "Credstick, Forgery Rating 6" Or _
                        gearDR1(0) = "Credstick, Forgery Rating 7" Or gearDR1(0) = "Credstick, Forgery Rating 8" Or _
                        gearDR1(0) = "Credstick, Forgery Rating 9" Or gearDR1(0) = "Credstick, Forgery Rating 10" Or _
                        gearDR1(0) = "Credstick, Forgery Rating 11" Or gearDR1(0) = "Credstick, Forgery Rating 12" Or _
                        gearDR1(0) = "Credstick, Forgery Rating 13+" Then

                            ' menuOne.falseIDOrNot is True only while credstickAmount is shown for
                            ' a forged stick, so the dialog can read it. It is set back to False
                            ' at the end of this block, whether or not the stick was bought.
                            menuOne.falseIDOrNot = True

                            If credstickAmount.ShowDialog = Windows.Forms.DialogResult.OK Then

                                If credstickAmount.NumericUpDown1.Value <= selectedCredstickFunds Then

                                    Dim credRam As DataRow
                                    credRam = credstickDT2.NewRow()
                                    credRam(0) = gearDR1(0)
                                    ' A forged stick takes its owner name from the dialog's text
                                    ' box rather than from the character name.
                                    credRam(1) = credstickAmount.TextBox1.Text
                                    credRam(2) = credstickAmount.NumericUpDown1.Value
                                    ' Subtracting the negated amount adds it, so the cost becomes
                                    ' the catalog price plus the loaded nuyen. For example, a
                                    ' price of 500 with 1000 loaded gives 1500.
                                    gearDR1(4) = gearDR1(4) - -credstickAmount.NumericUpDown1.Value
                                    credRam(3) = ""
                                    credstickDT2.Rows.Add(credRam)
                                    MsgBox("Please see the 'Finishing Touches' page for your new credstick.", MsgBoxStyle.OkOnly, "New Credstick")

                                    isACredstick = True

                                Else : MsgBox("You don't have that much nuyen to put on this stick.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Warning")
                                    stopHere = True
                                End If

                            Else : stopHere = True
                            End If

                            menuOne.falseIDOrNot = False

                        End If

                    End If


                    If stopHere = False Then

                        ' Armor is charged with "No" and 0 in place of the rating flag and the
                        ' rating. Other items pass column 8 and the column 2 rating. Column 5 is
                        ' passed in both cases.
                        If gearDR1(6) = "Armor" Then

                            Call spendNuyen(gearDR1(4), 0, gearDR1(5), "No", 0)

                        Else

                            Call spendNuyen(gearDR1(4), 0, gearDR1(5), gearDR1(8), gearDR1(2))


                        End If

                    End If

                    If stopHere = False Then


                        ' boughtFree is read after spendNuyen has run. When it is set, the stored
                        ' row shows a cost of 0.
                        If boughtFree Then

                            gearDR1(4) = 0

                        End If

                        ' Credsticks are only recorded in credstickDT2. Everything else is added
                        ' to gearDT2 and selected in the gear grid.
                        If isACredstick = True Then
                        Else
                            menuOne.gearDT2.Rows.Add(gearDR1)

                            gearDataGrid.ClearSelection()
                            ' Count - 2 selects the row before the grid's last row. When the grid
                            ' shows a trailing blank entry row, that is the gear just added.
                            gearDataGrid.Rows(gearDataGrid.Rows.Count - 2).Cells(1).Selected = True

                        End If

                    End If

                End If

            End If

        Next
        ' These flags are form-level, so they are reset here. Otherwise a rejection or a credstick
        ' purchase would carry over into the next buy.
        stopHere = False
        boughtFree = False
        isAFocus = False
        isACredstick = False
        menuOne.focusOrCyber = ""
        menuOne.whatNeedsARating = "0"
        ' All three dialogs are disposed after every call, including credstickAmount, which this
        ' method did not create.
        amounts.Dispose()
        focuses.Dispose()
        credstickAmount.Dispose()

        ' calculate runs after every call, even when nothing was bought, so the form's totals
        ' reflect any purchase.
        Call calculate()
    End Sub

End Class
