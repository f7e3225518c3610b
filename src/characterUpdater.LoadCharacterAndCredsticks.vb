Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads a .jpf XML file and fills every control from the first row of its "character" table.
    ''' It also assigns the list tables. A cancelled dialog leaves the form untouched.
    ''' </summary>
    Private Sub loadCharacter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadCharacter.Click

        OpenFileDialog1.FileName = "Character"
        OpenFileDialog1.Filter = "Character Files (*.jpf)|*.jpf"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters"

        ' Cancelling exits here, before the checkboxes or autoChanged are changed.
        If (OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            ' With InferSchema, table and column names come from the file's element names and
            ' every inferred column is a String. Each assignment below therefore converts text to
            ' the control's type.
            characterDS = New DataSet
            characterDS.ReadXml(OpenFileDialog1.FileName, XmlReadMode.InferSchema)
            characterDT = characterDS.Tables("character")
        Else
            Exit Sub
        End If
        ' Both boxes are unchecked and autoChanged is set before any field is written. They are
        ' restored only after the last table is assigned.
        spendingCheckBox.Checked = False
        limitsCheckBox.Checked = False
        autoChanged = True
        'Return the values from the datasets
        ' Put generic information into the correct fields
        playerName.Text = characterDT.Rows(0).Item("realName")
        characterName.Text = characterDT.Rows(0).Item("name")
        raceTextBox.Text = characterDT.Rows(0).Item("race")
        GenderTextBox.Text = characterDT.Rows(0).Item("gender")
        AgeTextBox.Text = characterDT.Rows(0).Item("age")
        magicTypeTextBox.Text = characterDT.Rows(0).Item("magicType")
        descriptTextBox.Text = characterDT.Rows(0).Item("descrip")
        notesTextBox.Text = characterDT.Rows(0).Item("notes")
        ' Put attribute info into the correct fields
        bodyNat.Value = characterDT.Rows(0).Item("body")
        BodAug.Text = characterDT.Rows(0).Item("augBody")
        quickNat.Value = characterDT.Rows(0).Item("quick")
        QuickAug.Text = characterDT.Rows(0).Item("augQuick")
        strNat.Value = characterDT.Rows(0).Item("str")
        StrAug.Text = characterDT.Rows(0).Item("augStr")
        charNat.Value = characterDT.Rows(0).Item("char")
        CharAug.Text = characterDT.Rows(0).Item("augChar")
        intelNat.Value = characterDT.Rows(0).Item("intel")
        IntelAug.Text = characterDT.Rows(0).Item("augIntel")
        willNat.Value = characterDT.Rows(0).Item("will")
        WillAug.Text = characterDT.Rows(0).Item("augWill")
        ReactNat.Text = characterDT.Rows(0).Item("react")
        ReactAug.Text = characterDT.Rows(0).Item("augReact")
        InitNat.Text = characterDT.Rows(0).Item("initDice")
        InitAug.Text = characterDT.Rows(0).Item("augInitDice")
        ' Handle animal attributes (if any). Their maximums stay 1 until Shapeshifter is picked in the race
        ' box, which a load does not do, so they are raised to the saved values first.
        animalBodyNat.Maximum = Math.Max(animalBodyNat.Maximum, CDec(characterDT.Rows(0).Item("animalBody")))
        animalStrNat.Maximum = Math.Max(animalStrNat.Maximum, CDec(characterDT.Rows(0).Item("animalStr")))
        animalQuickNat.Maximum = Math.Max(animalQuickNat.Maximum, CDec(characterDT.Rows(0).Item("animalQuick")))
        animalBodyNat.Value = characterDT.Rows(0).Item("animalBody")
        animalStrNat.Value = characterDT.Rows(0).Item("animalStr")
        animalQuickNat.Value = characterDT.Rows(0).Item("animalQuick")
        animalReactNat.Text = characterDT.Rows(0).Item("animalReact")
        ' Add info about essence, magic, etc to the correct fields
        essence.Text = characterDT.Rows(0).Item("essence")
        essenceNumber = essence.Text
        essIndex.Text = characterDT.Rows(0).Item("essenceIndex")
        bioIndex.Text = characterDT.Rows(0).Item("bioIndex")
        magic.Text = characterDT.Rows(0).Item("magic")
        adeptMagic.Text = characterDT.Rows(0).Item("adeptMagic")
        initiateGrade.Text = characterDT.Rows(0).Item("initiateGrade")
        goodKarma.Text = characterDT.Rows(0).Item("goodKarma")
        totalKarma.Text = characterDT.Rows(0).Item("totalKarma")
        ' Add various dice pools
        CombatP.Text = characterDT.Rows(0).Item("combatPool")
        SpellP.Text = characterDT.Rows(0).Item("spellPool")
        DeckingP.Text = characterDT.Rows(0).Item("deckingPool")
        TaskP.Text = characterDT.Rows(0).Item("taskPool")
        AstralP.Text = characterDT.Rows(0).Item("astralPool")
        animalCombatP.Text = characterDT.Rows(0).Item("animalCombatPool")
        ' ------------filling datasets------------
        'Skills
        skillsDT2 = characterDS.Tables("skill")
        skillsDataGrid.DataSource = skillsDT2
        ' Coloring runs only when the grid shows more than two rows.
        If (skillsDataGrid.Rows.Count > 2) Then
            For Each skillsDR In skillsDT.Rows
                ' Or evaluates both comparisons. Only rows whose column 1 reads "Specialization"
                ' or "Maneuver" start the inner scan.
                If (skillsDR.Item(1) = "Specialization" Or skillsDR.Item(1) = "Maneuver") Then
                    Dim rowCt As Integer = 0
                    ' The scan stops at Rows.Count - 2, so the grid's last row is never colored.
                    ' With 5 grid rows, rows 0 to 3 are checked.
                    While (rowCt <= skillsDataGrid.Rows.Count - 2)
                        ' A grid row is grayed when its column 1 equals the table row's column 1.
                        ' Every grid row labelled that way is grayed, not just one.
                        If (skillsDR.Item(1) = skillsDataGrid.Rows(rowCt).Cells(1).Value) Then
                            skillsDataGrid.Rows(rowCt).DefaultCellStyle.BackColor = Color.LightGray
                        End If
                        rowCt = rowCt + 1
                    End While
                End If
            Next
        End If
        'Credsticks
        credstickDT2 = characterDS.Tables("credstick")
        credstickDataGrid.DataSource = credstickDT2
        'weapons
        menuOne.weaponsDT2 = characterDS.Tables("weapon")
        WeaponsDataGrid.DataSource = menuOne.weaponsDT2
        'Spells
        spellsDT2 = characterDS.Tables("spell")
        spellsDataGrid.DataSource = spellsDT2
        'geas
        geasDT2 = characterDS.Tables("geas")
        geasaDataGrid.DataSource = geasDT2
        'cyberware
        menuOne.cyberDT2 = characterDS.Tables("cyber")
        cyberDataGrid.DataSource = menuOne.cyberDT2
        'edges and flaws
        edgesFlawsDT2 = characterDS.Tables("edgeFlaw")
        edgesFlawsDataGrid.DataSource = edgesFlawsDT2
        'Contacts
        contactsDT2 = characterDS.Tables("contact")
        contactsDataGrid.DataSource = contactsDT2
        'powers
        powersDT2 = characterDS.Tables("power")
        powersDataGrid.DataSource = powersDT2
        'spirits
        Dim tempDS As DataSet = New DataSet
        ' The file is read a second time into a new DataSet, and the table count below is taken
        ' from that copy.
        tempDS.ReadXml(OpenFileDialog1.FileName, XmlReadMode.InferSchema)
        spiritsDT2.Clear()
        ' The "spirit" table is read only when the file yields more than 13 tables. If the count
        ' passes but no "spirit" table exists, Tables("spirit") returns Nothing.
        If (tempDS.Tables.Count > 13) Then
            For Each sirDR As DataRow In tempDS.Tables("spirit").Rows
                ' Columns are filled by position, so spiritsDT2 must have at least four columns in
                ' the order name, type, animalBody, animalStr. The spirits of an earlier
                ' character were cleared above.
                Dim spiritDR As DataRow = spiritsDT2.NewRow
                spiritDR(0) = sirDR.Item("name")
                spiritDR(1) = sirDR.Item("type")
                spiritDR(2) = sirDR.Item("animalBody")
                spiritDR(3) = sirDR.Item("animalStr")
                spiritsDT2.Rows.Add(spiritDR)
            Next
        End If
        'decks
        deckDT2 = characterDS.Tables("deck")
        cyberdeckDataGrid.DataSource = deckDT2
        'vehicles
        vehiclesDT2 = characterDS.Tables("vehicle")
        vehiclesDataGrid.DataSource = vehiclesDT2
        'gear
        menuOne.gearDT2 = characterDS.Tables("gear")
        gearDataGrid.DataSource = menuOne.gearDT2
        autoChanged = False
        spendingCheckBox.Checked = True
        limitsCheckBox.Checked = True
        ' setMax runs last, after every field and table has been filled.
        setMax()

    End Sub
    ''' <summary>
    ''' Removes the selected credstick row from credstickDT2 and passes its column 2 value, plus a
    ''' per-rating amount for forgery sticks, to spendNuyen.
    ''' </summary>
    Private Sub removeCredstick_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeCredstick.Click

        Dim selectedStick As Integer
        ' Zero selected cells means nothing is selected, which shows the warning below.
        Dim ctr As Integer = credstickDataGrid.SelectedCells.Count
        If (Not ctr.Equals(0)) Then
            ' With VB's = semantics, an empty string also equals Nothing, so a row with a blank
            ' name is treated as no selection.
            If (credstickDataGrid.SelectedRows(0).Cells(0).Value <> Nothing) Then
                ' The index comes from the first selected cell, not from SelectedRows(0) tested
                ' above.
                selectedStick = credstickDataGrid.SelectedCells(0).RowIndex
                ' The stick that will be selected after the removal pays and takes the refund;
                ' with no other stick the refund is all the money left. (Only bought sticks,
                ' whose names start "Credstick", are removed below.)
                If Not credstickDataGrid.Rows(selectedStick).Cells(0).Value Like "Credstick*" Then
                ElseIf selectedStick < credstickDataGrid.Rows.Count - 2 Then
                    credstickDataGrid.Rows(selectedStick + 1).Selected = True
                ElseIf selectedStick > 0 Then
                    credstickDataGrid.Rows(selectedStick - 1).Selected = True
                Else : selectedCredstickFunds = 0
                End If
                ' Plain, Silver, Gold, Platinum and Ebony sticks, and forgeries rated 13+ (the stick
                ' keeps no rating), pass column 2 unchanged. The match is on the exact full name.
                ' One If/ElseIf chain, so the row that moves up into selectedStick after a removal
                ' is not tested as well.
                If (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick" _
                    Or credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Silver" _
                    Or credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Gold" _
                    Or credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Platinum" _
                    Or credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Ebony" _
                    Or credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 13+") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value, 1, "No", 0)
                    ' Removal goes through the table using the grid index. This only removes the
                    ' intended row while both orders match.
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        ' Rows.Count is read after the removal. With 4 rows left and selectedStick
                        ' 3, the selection moves to row 2. With selectedStick 1, row 1 is selected
                        ' again.
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 1") Then
                    ' Subtracting a negative adds. A Rating 1 stick holding 500 passes 1500.
                    ' Ratings 1 to 12 add 1000, 4000, 9000, 16000, 25000, 30000, 35000, 40000,
                    ' 90000, 100000, 110000 and 120000.
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -1000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 2") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -4000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 3") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -9000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 4") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -16000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 5") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -25000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 6") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -30000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 7") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -35000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 8") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -40000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 9") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -90000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 10") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -100000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 11") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -110000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                ElseIf (credstickDataGrid.Rows(selectedStick).Cells(0).Value = "Credstick, Forgery Rating 12") Then
                    spendNuyen(0, credstickDataGrid.Rows(selectedStick).Cells(2).Value - -120000, 1, "No", 0) 'subtraction includes cost for the stick itself but we NEED it to be part of it since nuyen values don't reflect it
                    credstickDT2.Rows.Remove(credstickDT2.Rows(selectedStick))
                    ' Next, if the number of credsticks left is greater than zero (which it probably is), we then move the selection up the list
                    If (credstickDataGrid.Rows.Count > 1) Then
                        If (selectedStick <> credstickDataGrid.Rows.Count - 1) Then
                            credstickDataGrid.Rows(selectedStick).Cells(0).Selected = True
                        Else : credstickDataGrid.Rows(selectedStick - 1).Cells(0).Selected = True
                        End If
                    End If
                End If
            Else
                ' Reached when cells are selected but the selected row's first cell is empty.
                MsgBox("There is no stick currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else
            ' Reached when no cell is selected at all.
            MsgBox("There is no stick currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
End Class
