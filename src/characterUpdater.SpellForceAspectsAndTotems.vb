' Handles three user actions on the character form: changing the force of a selected spell,
' choosing a magical aspect and choosing a totem. The aspect handler sets magicType from the
' aspect box index, shows or hides the spell, spirit, totem and initiate controls, then reruns the
' Essence and pool calculations. For the three shamanic aspects it resets the totem box, and the
' totem handler later picks totemText and the spirit list from the totem index and magicType. The
' handlers share form-level state: stopHere as a one-shot veto flag, essHolder as doubled
' cyberware Essence held while Eagle is chosen, and totemSelection as the last committed totem
' index.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The current force from column 1 is handed over through menuOne.tempChangeHolder, which is
    ''' cleared again at the end whether or not the dialog was shown.
    ''' </summary>
    Private Sub changeForce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles changeSpellForce.Click
        Dim changeForce As New changeANumber()
        Dim spellRow As Integer

        If spellsDataGrid.SelectedCells.Count.Equals(0) Then
            MsgBox("You have to select a spell first", vbExclamation, "Warning")
        ElseIf spellsDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
            menuOne.tempChangeHolder = CInt(spellsDataGrid.SelectedRows(0).Cells(1).Value)
            If changeForce.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                spellRow = spellsDataGrid.SelectedCells.Item(0).RowIndex
                ' spendSpellPoints receives the new force and the old force from column 1, and
                ' stopHere is read right after it; when stopHere comes back True the grid keeps
                ' the old force. For example, with old force 3 and new force 5, the cell becomes 5
                ' unless stopHere was set.
                spendSpellPoints(changeForce.howManyPoints.Value, spellsDataGrid.Rows(spellRow).Cells(1).Value)
                If Not stopHere Then
                    spellsDataGrid.Rows(spellRow).Cells(1).Value = changeForce.howManyPoints.Value
                End If
                ' Cleared here so a veto from this change cannot block the next action that reads
                ' stopHere.
                stopHere = False
            End If

        Else
            MsgBox("You have to select a spell first", vbExclamation, "Warning")
        End If
        ' The dialog is created at the top of the handler, so it is disposed on every path,
        ' including the two warning branches.
        changeForce.Dispose()
        menuOne.tempChangeHolder = Nothing
    End Sub

    Private Sub aspectedComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aspectedComBox.SelectionChangeCommitted
        ' The totem handler does not run again for a new aspect, so Eagle's extra Essence is given
        ' back and the totem cleared here.
        If essHolder > 0 Then hideTotemStuff()
        ' Any index other than 0 first shows the full set of controls, and the index blocks below
        ' hide what that aspect lacks, so the general show must come before the specific hides.
        If aspectedComBox.SelectedIndex = 0 Then
            magicType = "none"
            hideSpellStuff()
            hideSpiritStuff()
            totemsComBox.Hide()
            totemsLabel.Hide()
            hideInitiateStuff()
        Else
            showSpellStuff()
            showSpiritStuff()
            populateSpells()
            totemsComBox.Hide()
            totemsLabel.Hide()
            showInitiateStuff()
            showgeasastuff()
        End If
        ' Indexes 1 to 4 keep spells and replace the spirit list with the single elemental of
        ' their element.
        If aspectedComBox.SelectedIndex = 1 Then
            magicType = "aelementalist"
            spiritsComBox.Items.Clear()
            Me.spiritsComBox.Items.Add("Air Elemental")
        End If
        If aspectedComBox.SelectedIndex = 2 Then
            magicType = "felementalist"
            spiritsComBox.Items.Clear()
            Me.spiritsComBox.Items.Add("Fire Elemental")
        End If
        If aspectedComBox.SelectedIndex = 3 Then
            spiritsComBox.Items.Clear()
            Me.spiritsComBox.Items.Add("Water Elemental")
            magicType = "welementalist"
        End If
        If aspectedComBox.SelectedIndex = 4 Then
            magicType = "eelementalist"
            spiritsComBox.Items.Clear()
            Me.spiritsComBox.Items.Add("Earth Elemental")
        End If
        ' Indexes 5, 7 and 9 are the shamanic aspects: spells and spirits stay hidden until a
        ' totem is committed. Setting the totem box to 0 from code does not raise
        ' SelectionChangeCommitted, so the totem handler does not run here.
        If aspectedComBox.SelectedIndex = 5 Then
            magicType = "shamanist"
            hideSpellStuff()
            hideSpiritStuff()
            totemsComBox.Show()
            totemsLabel.Show()
            totemsComBox.SelectedIndex = 0
        End If
        ' The hermetic conjurer keeps the spirit controls shown earlier and fills them with the
        ' elementals list, but loses spells.
        If aspectedComBox.SelectedIndex = 6 Then
            magicType = "hconjurer"
            hideSpellStuff()
            populateSpirits("Elementals")
        End If
        If aspectedComBox.SelectedIndex = 7 Then
            magicType = "sconjurer"
            hideSpellStuff()
            hideSpiritStuff()
            totemsComBox.Show()
            totemsLabel.Show()
            totemsComBox.SelectedIndex = 0
        End If
        ' The hermetic sorcerer keeps spells and loses spirits.
        If aspectedComBox.SelectedIndex = 8 Then
            magicType = "hsorcerer"
            hideSpiritStuff()
        End If
        If aspectedComBox.SelectedIndex = 9 Then
            magicType = "ssorcerer"
            hideSpellStuff()
            hideSpiritStuff()
            totemsComBox.Show()
            totemsLabel.Show()
            totemsComBox.SelectedIndex = 0
        End If

        ' Runs once magicType holds the new aspect's value, unlike the populateSpells call in the
        ' Else branch above, which ran before any index block set it.
        populateSpells()
        ' Magic follows from the aspect, and the pools from Magic.
        calculateEssAndBioAndMP()
        calculate()
        ' The totem box may have been reset to "Choose..." above; Cancel on Gator or Snake goes back to it.
        totemSelection = totemsComBox.SelectedIndex
    End Sub

    ''' <summary>
    ''' Because this hooks SelectionChangeCommitted, code that sets totemsComBox.SelectedIndex (as
    ''' at 115 and in the Eagle block) does not re-enter this handler.
    ''' </summary>
    Private Sub totemsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles totemsComBox.SelectionChangeCommitted
        ' Gator and Snake ask for wilderness or city before anything changes, so that Cancel puts
        ' the previous totem back whole.
        If (totemsComBox.SelectedIndex = 8 Or totemsComBox.SelectedIndex = 16) AndAlso wildOrUrbanTotem.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            ' Puts back the last committed index, whether that is a real totem or the Choose...
            ' entry set by the aspect handler.
            totemsComBox.SelectedIndex = totemSelection
            Exit Sub
        End If
        ' essHolder holds twice the cyberware Essence, and half of it is the extra Eagle charged,
        ' so half is returned. For example, rows of 0.5 and 1.2 give essHolder 3.4 and a refund of
        ' 1.7. This runs before any new choice, including picking Eagle again, which then refunds
        ' and charges afresh.
        If essHolder > 0 Then
            essence.Text = CDbl(essence.Text) + essHolder / 2
            essHolder = 0
        End If
        ' Index 0 is the Choose... entry, so everything magical is hidden and the totem text
        ' cleared.
        If totemsComBox.SelectedIndex = 0 Then
            hideSpellStuff()
            hideSpiritStuff()
            hideInitiateStuff()
            totemText = ""
        Else
            ' A Shamanic Conjurer gets no spells and a Shamanic Sorcerer gets no spirits; a pure
            ' shamanist gets both, and the branches below may narrow its spirit list further.
            If Not aspectedComBox.SelectedItem = "Shamanic Conjurer" Then
                showSpellStuff()
            End If
            If Not aspectedComBox.SelectedItem = "Shamanic Sorcerer" Then
                showSpiritStuff()
                populateSpirits("Nature")
            End If
            showInitiateStuff()
            showgeasastuff()
        End If
        ' Each totem block follows the same rule: a shamanist's spirit list is cut down to the
        ' totem's favoured spirits, and any other magicType gets the full Nature list.
        If totemsComBox.SelectedIndex = 1 Then  ''bear
            totemText = "Bear Totem Advantages: +2 dice for Health spells and Forest spirits  Disadvantages: If damaged, make a willpower(4) test.  You will go berserker for 3 turns, minus 1 turn per/success."
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("Forest Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        If totemsComBox.SelectedIndex = 2 Then  ''buffalo
            totemText = "Buffalo Totem Advantages:+2 dice for Health spells and Prairie spirits  Disadvantages: -1 die for Illusion spells"
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("Prairie Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        If totemsComBox.SelectedIndex = 3 Then  ''cat
            totemText = "Cat Totem Advantages: +2 dice for Illusion spells and City spirits  Disadvantages: +1 to all mental TNs if unkempt. If unwounded, make a Willpower(6) test to cast any damage spell - if test fails, cast weakest damage spell at lowest level."
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("City Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        ' A shamanist is refused Coyote because the totem gives no favoured spirit to narrow the
        ' list to; spells and spirits are hidden while the box stays on Coyote. stopHere only
        ' keeps the totem text from being set here and is cleared before the next block.
        If totemsComBox.SelectedIndex = 4 Then  ''Coyote
            If magicType = "shamanist" Then
                MsgBox("Shamanist's cannot be selected by the Coyote totem...it does not offer any specific spell or spirit advantages.", vbExclamation, "Warning")
                stopHere = True
                hideSpiritStuff()
                hideSpellStuff()
            Else
                populateSpirits("Nature")
            End If
            If Not stopHere Then
                totemText = "Coyote Totem has no Advantages or Disadvantages"
            End If
            stopHere = False
        End If
        If totemsComBox.SelectedIndex = 5 Then  ''Dog
            totemText = "Dog Totem Advantages: +2 dice for Detection spells and Field and Hearth spirits  Disadvantages: To change your mind, make a Willpower(6) test and use up one complex action."
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("Field Spirit")
                spiritsComBox.Items.Add("Hearth Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        If totemsComBox.SelectedIndex = 6 Then  ''Dolphin
            totemText = "Dolphin Totem Advantages: +2 dice for Detection spells and Sea spirits  Disadvantages: -1 die for Combat spells"
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("Sea Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        If totemsComBox.SelectedIndex = 7 Then  ''Eagle
            ' Each cyberware row adds twice its Essence cost, as Eagle doubles cyberware costs.
            If menuOne.cyberDT2.Rows.Count > 0 Then
                For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
                    essHolder += menuOne.cyberDR.Item(1) * 2
                Next
            End If
            ' Compares the doubled total with the Essence shown in the text box. For example, rows
            ' of 1.5 and 2.0 give 7.0, and with Essence at 5.2 Eagle is refused; essHolder is then
            ' zeroed so no later refund is made for a charge never taken.
            If essHolder > essence.Text Then
                stopHere = True
                hideSpellStuff()
                hideSpiritStuff()
                MsgBox("Eagle insists that cyberware cost double, and you have already damaged your body with too much cyberware; Eagle will not choose you.", vbExclamation, "Warning")
                ' Setting SelectedIndex from code does not re-run this handler, so the hiding
                ' above and the clearing of the previous totem's text are done by hand.
                totemsComBox.SelectedIndex = 0
                totemText = ""
                essHolder = 0
            End If
            If Not stopHere Then
                ' spendEssence runs once per cyberware row, and only after the whole doubled total
                ' has passed the check above. It doubles under Eagle, so half of each row is passed
                ' and the extra charge is the plain cyberware total, which leaving Eagle refunds.
                For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
                    spendEssence(menuOne.cyberDR.Item(1) / 2, 0)
                Next

                totemText = "Eagle Totem Advantages: +2 dice for Detection spells and for all spirits of the sky  Disadvantages: Cyberware costs double Essence."
                If magicType = "shamanist" Then
                    populateSpirits("Air")
                Else
                    populateSpirits("Nature")
                End If
            End If
        End If
        If totemsComBox.SelectedIndex = 8 Then  ''Gator
            ' The wilderness or urban dialog was answered at the top of the handler.
            If wildOrUrbanTotem.DialogResult = Windows.Forms.DialogResult.OK Then
                ' Any answer other than "Wilderness" is taken as the urban form of Gator.
                If wildOrUrbanTotem.wildOrUrbanComBox.SelectedItem = "Wilderness" Then
                    totemText = "Gator Totem Advantages: +2 dice for Combat and Detection spells and for Lake, River or Swamp spirits (shaman's choice)  Disadvantages: -1 die Illusion spells and it takes a Willpower(6) test for a Gator shaman to break off an attack, chase or other direct action."
                    If magicType = "shamanist" Then
                        spiritsComBox.Items.Clear()
                        spiritsComBox.Items.Add("Lake Spirit")
                        spiritsComBox.Items.Add("River Spirit")
                        spiritsComBox.Items.Add("Swamp Spirit")
                    Else
                        populateSpirits("Nature")
                    End If
                Else
                    totemText = "Gator Totem Advantages: +2 dice for Combat and Detection spells and for City spirits  Disadvantages: -1 die Illusion spells and it takes a Willpower(6) test for a Gator shaman to break off an attack, chase or other direct action."
                    If magicType = "shamanist" Then
                        spiritsComBox.Items.Clear()
                        spiritsComBox.Items.Add("City Spirit")
                    Else
                        populateSpirits("Nature")
                    End If
                End If
            End If
        End If
        If totemsComBox.SelectedIndex = 9 Then  ''Lion
            totemText = "Lion Totem Advantages: +2 dice for Combat spells and Prairie spirits  Disadvantages: -1 die for Health spells"
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("Prairie Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        If totemsComBox.SelectedIndex = 10 Then  ''Mouse
            totemText = "Mouse Totem Advantages: +2 dice for Detection and Health spells and Hearth and Field spirits  Disadvantages: -2 dice for Combat spells."
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("Hearth Spirit")
                spiritsComBox.Items.Add("Field Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        ' Owl is refused to a shamanist for the same reason as Coyote, with the same handling of
        ' stopHere and hidden controls.
        If totemsComBox.SelectedIndex = 11 Then  ''Owl
            If magicType = "shamanist" Then
                MsgBox("Shamanist's cannot be selected by the Owl totem...it does not offer any specific spell or spirit advantages.", vbExclamation, "Warning")
                stopHere = True
                hideSpiritStuff()
                hideSpellStuff()
            Else
                populateSpirits("Nature")
            End If
            If Not stopHere Then
                totemText = "Owl Totem Advantages: +2 dice when using Sorcery or Conjuring at nighttime  Disadvantages: +2 to all magical TNs during the daytime."
            End If
            stopHere = False
        End If

        If totemsComBox.SelectedIndex = 12 Then  ''Raccoon
            totemText = "Raccoon Totem Advantages: +2 dice for Manipulation spells and City spirits  Disadvantages: -1 die for Combat spells"
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("City Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        If totemsComBox.SelectedIndex = 13 Then  ''Rat
            totemText = "Rat Totem Advantages: +2 dice for Detection and Illusion spells and City spirits  Disadvantages: -1 die for Combat spells"
            If magicType = "shamanist" Then
                spiritsComBox.Items.Clear()
                spiritsComBox.Items.Add("City Spirit")
            Else
                populateSpirits("Nature")
            End If
        End If
        ' A shamanist under Raven gets the whole Air list rather than a single named spirit,
        ' matching the "all spirits of the sky" wording; Eagle and Shark do the same with Air and
        ' Water.
        If totemsComBox.SelectedIndex = 14 Then  ''Raven
            totemText = "Raven Totem Advantages: +2 dice for Manipulation spells and for all spirits of the sky  Disadvantages: +1 to all magical TNs while not under the open sky."
            If magicType = "shamanist" Then
                populateSpirits("Air")
            Else
                populateSpirits("Nature")
            End If
        End If
        If totemsComBox.SelectedIndex = 15 Then  ''Shark
            totemText = "Shark Totem Advantages: +2 dice for Combat and Detection spells and for all spirits of the sea  Disadvantages: If damaged, make a willpower(4) test.  You will go berserker for 3 turns, minus 1 turn per/success."
            If magicType = "shamanist" Then
                populateSpirits("Water")
            Else
                populateSpirits("Nature")
            End If
        End If
        ' Snake reuses the wilderness or urban answer given at the top; the shamanist list becomes
        ' Land or Man depending on that answer.
        If totemsComBox.SelectedIndex = 16 Then  'Snake
            If wildOrUrbanTotem.DialogResult = Windows.Forms.DialogResult.OK Then
                If wildOrUrbanTotem.wildOrUrbanComBox.SelectedItem = "Wilderness" Then
                    totemText = "Snake Totem Advantages: +2 dice for Detection, Health and Illusion spells and for any one spirt of the land (shaman's choice)  Disadvantages: -1 die for all spells cast during combat"
                    If magicType = "shamanist" Then
                        populateSpirits("Land")
                    Else
                        populateSpirits("Nature")
                    End If
                Else
                    totemText = "Snake Totem Advantages: +2 dice for Detection, Health and Illusion spells and for any one spirt of man (shaman's choice)  Disadvantages: -1 die for all spells cast during combat"
                    If magicType = "shamanist" Then
                        populateSpirits("Man")
                    Else
                        populateSpirits("Nature")
                    End If
                End If
            End If
        End If
        ' Wolf sets only the text, so the spirit list stays as the Else branch above left it:
        ' Nature, unless the aspect is Shamanic Sorcerer.
        If totemsComBox.SelectedIndex = 17 Then  ''Wolf
            totemText = "Wolf Totem Advantages: +2 dice for Combat and Detection spells and +2 dice for Forest, Prairie or Mountain spirits (shaman's choice)  Disadvantages: If damaged, make a willpower(4) test.  You will go berserker for 3 turns, minus 1 turn per/success."
        End If
        ' The "none" entry clears the text but, unlike index 0, leaves the spell and spirit
        ' controls shown, filled with the general lists.
        If totemsComBox.SelectedIndex = 18 Then  ' "none"
            populateSpells()
            populateSpirits("Nature")
            totemText = ""
        End If

        ' Spells are reloaded and the notes rewritten after every totem choice, so the notes pick
        ' up the totemText set above, or the empty text for Choose... and none.
        populateSpells()
        writeToNotes()
        ' Kept so that a cancelled Gator or Snake dialog can return to this choice.
        totemSelection = totemsComBox.SelectedIndex
        ' Clears a stopHere left set by a refused Eagle, whose block does not reset it.
        stopHere = False
    End Sub
End Class
