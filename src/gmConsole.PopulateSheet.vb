' Loads one character onto the console's sheet: the scalar fields come from a row of charactersDT,
' and each grid is bound to a view of a charactersDS child table filtered to that character's
' character_id, with a detached copy of each view kept in a class field such as skillsDT or
' gearDT. Attribute boxes are derived from the stored values by several cases: animal form,
' adrenalin pump level, pain editor and enhanced articulation. Spirits are read separately from
' the character's .jpf file on disk. characterChangedAuto is raised for the whole fill and lowered
' before checkEdgesAndFlaws runs. With no list selection, every box and grid is cleared instead.
Partial Public Class gmConsole
    Inherits Form

#Region "Character Sheet Populate"

    ''' <summary>
    ''' PCNPCnum serves both as the row index into charactersDT (converted implicitly to Integer)
    ''' and as the character_id value in every RowFilter, so for "3" the sheet reads Rows(3) and
    ''' filters on "character_id = 3"; this only works while row position and character_id agree.
    ''' </summary>
    Public Sub PopulateSheet(ByVal PCNPCnum As String)
        'This sub populates the character sheet with the pcnpc passed to it from the SelectedIndexChanged event,
        'or the selectedIndex's themselves, from where the gmConsole is invoked, the NewPC form, or the NewSpirit form

        'Set The Char Changed to True, to temp. prevent any event triggers from setting the character as "changed"
        characterChangedAuto = True

        'All of the necessary variable/datatable declarations to run the sub
        Dim skillsDV As DataView
        Dim credstickDV As DataView
        Dim weaponsDV As DataView
        Dim cyberDV As DataView
        Dim contactsDV As DataView
        Dim powersDV As DataView
        Dim spellsDV As DataView
        Dim geasaDV As DataView
        Dim deckDV As DataView
        Dim vehiclesDV As DataView
        Dim gearDV As DataView
        Dim edgesFlawsDV As DataView
        Dim spiritsInDT As DataTable
        Dim i As Integer
        ' spiritsDS and spiritsDT hold the tables read from the character's .jpf file, spiritsDR
        ' is the blank placeholder row, and spiritsDR1/spiritsDR2 are each source spirit row and
        ' its copy for the grid.
        Dim spiritsDS As DataSet
        Dim spiritsDT As DataTable
        Dim spiritsDR As DataRow
        Dim spiritsDR1 As DataRow
        Dim spiritsDR2 As DataRow

        'Populating the viewable textboxes using the incoming string:

        'If there are visible PC/NPC's in the DataGridView (started off with "IF the currency cell is not empty"
        'but that is no longer needed...)
        If Not PCNPCListView.SelectedItems.Count = 0 Then

            'I'll only have pcnpc number column in the DataGridView; the rest should be hidden.

            playerName.Text = charactersDT.Rows(PCNPCnum).Item("realName")
            characterName.Text = charactersDT.Rows(PCNPCnum).Item("name")
            RaceTextBox.Text = charactersDT.Rows(PCNPCnum).Item("race")
            GenderTextBox.Text = charactersDT.Rows(PCNPCnum).Item("gender")
            AgeTextBox.Text = charactersDT.Rows(PCNPCnum).Item("age")
            magicTypeTextBox.Text = charactersDT.Rows(PCNPCnum).Item("magicType")
            DescriptTextBox.Text = charactersDT.Rows(PCNPCnum).Item("descrip")
            notesTextBox.Text = charactersDT.Rows(PCNPCnum).Item("notes")
            CharNat.Text = charactersDT.Rows(PCNPCnum).Item("char")
            CharAug.Text = charactersDT.Rows(PCNPCnum).Item("augChar")
            InitNat.Text = charactersDT.Rows(PCNPCnum).Item("initDice")
            InitAug.Text = charactersDT.Rows(PCNPCnum).Item("augInitDice")
            Essence.Text = charactersDT.Rows(PCNPCnum).Item("essence")
            essIndex.Text = charactersDT.Rows(PCNPCnum).Item("essenceIndex")
            bioIndex.Text = charactersDT.Rows(PCNPCnum).Item("bioIndex")
            Magic.Text = charactersDT.Rows(PCNPCnum).Item("magic")
            adeptMagic.Text = charactersDT.Rows(PCNPCnum).Item("adeptMagic")
            initiateGrade.Text = charactersDT.Rows(PCNPCnum).Item("initiateGrade")
            ' The boxes below still have the limits of the character shown before, which would clip this
            ' one's values; each box's ValueChanged handler sets its limit again.
            For Each usedBox As NumericUpDown In {KarmaPUsed, CombatPUsed, SpellPUsed, DeckingPUsed, ControlPUsed, TaskPUsed, AstralPUsed, OverFlowBox}
                usedBox.Maximum = Decimal.MaxValue
            Next
            KPool.Text = charactersDT.Rows(PCNPCnum).Item("karmaPool")
            KarmaPUsed.Text = charactersDT.Rows(PCNPCnum).Item("karmaPoolUsed")
            GKarma.Text = charactersDT.Rows(PCNPCnum).Item("goodKarma")
            totalKarma.Text = charactersDT.Rows(PCNPCnum).Item("totalKarma")
            SpellP.Text = charactersDT.Rows(PCNPCnum).Item("spellPool")
            DeckingP.Text = charactersDT.Rows(PCNPCnum).Item("deckingPool")
            TaskP.Text = charactersDT.Rows(PCNPCnum).Item("taskPool")
            AstralP.Text = charactersDT.Rows(PCNPCnum).Item("astralPool")
            CombatPUsed.Text = charactersDT.Rows(PCNPCnum).Item("combatPoolUsed")
            SpellPUsed.Text = charactersDT.Rows(PCNPCnum).Item("spellPoolUsed")
            ControlP.Text = charactersDT.Rows(PCNPCnum).Item("controlPool")
            DeckingPUsed.Text = charactersDT.Rows(PCNPCnum).Item("deckingPoolUsed")
            ControlPUsed.Text = charactersDT.Rows(PCNPCnum).Item("controlPoolUsed")
            TaskPUsed.Text = charactersDT.Rows(PCNPCnum).Item("taskPoolUsed")
            AstralPUsed.Text = charactersDT.Rows(PCNPCnum).Item("astralPoolUsed")
            OverFlowBox.Text = charactersDT.Rows(PCNPCnum).Item("overFlow")
            ' Checked receives the stored Object through late-bound conversion, so these columns
            ' must hold True/False or text that converts to Boolean.
            bodyCheck.Checked = charactersDT.Rows(PCNPCnum).Item("bodyChecked")
            quickCheck.Checked = charactersDT.Rows(PCNPCnum).Item("quickChecked")
            strCheck.Checked = charactersDT.Rows(PCNPCnum).Item("strChecked")
            charCheck.Checked = charactersDT.Rows(PCNPCnum).Item("charChecked")
            intelCheck.Checked = charactersDT.Rows(PCNPCnum).Item("intelChecked")
            willCheck.Checked = charactersDT.Rows(PCNPCnum).Item("willChecked")
            reactCheck.Checked = charactersDT.Rows(PCNPCnum).Item("reactChecked")
            initCheck.Checked = charactersDT.Rows(PCNPCnum).Item("initChecked")
            projecting.Checked = charactersDT.Rows(PCNPCnum).Item("projecting")
            jackedIn.Checked = charactersDT.Rows(PCNPCnum).Item("decking")
            rigging.Checked = charactersDT.Rows(PCNPCnum).Item("rigging")
            anAnimal.Checked = charactersDT.Rows(PCNPCnum).Item("inAnimalForm")
            idiot.Checked = charactersDT.Rows(PCNPCnum).Item("idiot")

            'Create each dataview variable based on the selected pcnpc number (which is also the dataset table
            'index)

            'Populate the datagridviews with the appropriate datasets and datatables:
            skillsDV = charactersDS.Tables("skill").DefaultView
            ' The filter is set on the table's shared DefaultView, so it stays in force for any
            ' other code that reads that DefaultView afterwards.
            skillsDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            skillsDataGrid.DataSource = skillsDV
            ' ToTable returns a new table holding only the filtered rows; the coloring loop below
            ' walks this copy rather than the grid's bound view.
            skillsDT = skillsDV.ToTable
            ' Columns are addressed by position, so these widths and the two hidden columns depend
            ' on the skill table's column order.
            skillsDataGrid.Columns(0).Width = 131
            skillsDataGrid.Columns(1).Width = 88
            skillsDataGrid.Columns(2).Width = 35
            skillsDataGrid.Columns(3).Visible = False
            skillsDataGrid.Columns(4).Visible = False

            'Populate the tooltips into any applicable cells within the skillsDataGrid:
            skillToolTips()

            'This section of code provides special coloring to any Specialization and Maneuvers within the character sheet,
            'and has to be placed here so it won't interfere/overwrite when adding/appending from other sources
            If skillsDataGrid.Rows.Count > 2 Then
                ' Each Specialization or Maneuver row in the copy causes a scan of the grid that
                ' grays every row whose second cell holds the same type text.
                For Each skillsDR In skillsDT.Rows
                    If skillsDR.Item(1) = "Specialization" Or skillsDR.Item(1) = "Maneuver" Then
                        ' The loop stops at Count - 2 to leave out the grid's trailing blank
                        ' new-row, which is also why the guard above asks for more than two rows.
                        For i = 0 To skillsDataGrid.Rows.Count - 2
                            If skillsDR.Item(1) = skillsDataGrid.Rows(i).Cells(1).Value Then skillsDataGrid.Rows(i).DefaultCellStyle.BackColor = Color.LightGray
                        Next
                    End If
                Next
            End If

            credstickDV = charactersDS.Tables("credstick").DefaultView
            credstickDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            credstickDataGrid.DataSource = credstickDV
            credstickDT = credstickDV.ToTable

            ' The weapon, spell, geas and power grids get views of their own, not the shared
            ' DefaultViews: a spirit may have none of these, and under Mono a grid on an empty view
            ' adds its blank new row to that view, which writeACharacter's ToTable would copy.
            weaponsDV = New DataView(charactersDS.Tables("weapon"))
            weaponsDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            WeaponsDataGrid.DataSource = weaponsDV
            ' Like the other *DT fields, weaponDT is a snapshot taken at load time, so edits made
            ' later in the grid reach the bound view but not this copy.
            weaponDT = weaponsDV.ToTable

            spellsDV = New DataView(charactersDS.Tables("spell"))
            spellsDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            spellsDataGrid.DataSource = spellsDV
            spellsDT = spellsDV.ToTable

            'Yep, get yourself a geas
            geasaDV = New DataView(charactersDS.Tables("geas"))
            geasaDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            geasaDataGrid.DataSource = geasaDV
            geasDT2 = geasaDV.ToTable

            'Add the cyberware and check it for cyberlimb/enhancedArticulation; DT to be used by the firearm browser
            cyberDV = charactersDS.Tables("cyber").DefaultView
            cyberDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            cyberDataGrid.DataSource = cyberDV
            cyberDT = cyberDV.ToTable

            ' Runs once cyberDT holds this character's rows; the enhancedArticulation and
            ' cyberlimbCount values tested further down are read after this call.
            checkCyberware()

            editingPainCheckBox.Checked = charactersDT.Rows(PCNPCnum).Item("editingPain")
            ' The pain editor in use is the shown character's, for Roll Skill and the damage boxes.
            painEditor = editingPainCheckBox.Checked
            adrenalinCheckBox.Checked = charactersDT.Rows(PCNPCnum).Item("adrenalinPump")

            'All of these are mappings, for when the character goes into an in-vehicle (or in-animal) land battle:
            If charactersDT.Rows(PCNPCnum).Item("inAnimalForm") = True Then
                BodNat.Text = charactersDT.Rows(PCNPCnum).Item("animalBody")
                BodAug.Text = charactersDT.Rows(PCNPCnum).Item("animalBody")
                StrNat.Text = charactersDT.Rows(PCNPCnum).Item("animalStr")
                StrAug.Text = charactersDT.Rows(PCNPCnum).Item("animalStr")
                QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("animalQuick")
                QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("animalQuick")
                WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will")
                WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill")
                IntelNat.Text = charactersDT.Rows(PCNPCnum).Item("intel")
                IntelAug.Text = charactersDT.Rows(PCNPCnum).Item("augIntel")
                ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("animalReact")
                ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("animalReact")
                CombatP.Text = charactersDT.Rows(PCNPCnum).Item("animalCombatPool")
                ' This branch sets Value directly, while the other branch sets CombatPUsed through
                ' Text.
                CombatPUsed.Value = charactersDT.Rows(PCNPCnum).Item("animalCombatPoolUsed")
            Else
                'Set Natural first
                BodNat.Text = charactersDT.Rows(PCNPCnum).Item("body")
                BodAug.Text = charactersDT.Rows(PCNPCnum).Item("augBody")
                ' The adrenalin pump adds its bonus to both natural and augmented boxes: level 1
                ' gives Quick +1, Str +2, Will +1, React +2, and any other level doubles these, so
                ' quick 5 at level 2 shows 7; Intel is unchanged.
                If charactersDT.Rows(PCNPCnum).Item("adrenalinPump") = True Then
                    If adrenalPumpLevel = 1 Then
                        ' Item returns an Object, and adding a number to it is a numeric addition
                        ' in Visual Basic, so a stored "5" becomes 6 rather than "51".
                        QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("quick") + 1
                        QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("augQuick") + 1
                        StrNat.Text = charactersDT.Rows(PCNPCnum).Item("str") + 2
                        StrAug.Text = charactersDT.Rows(PCNPCnum).Item("augStr") + 2
                        WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will") + 1
                        WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill") + 1
                        ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("react") + 2
                        ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("augReact") + 2
                        IntelNat.Text = charactersDT.Rows(PCNPCnum).Item("intel")
                        IntelAug.Text = charactersDT.Rows(PCNPCnum).Item("augIntel")
                    Else
                        QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("quick") + 2
                        QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("augQuick") + 2
                        StrNat.Text = charactersDT.Rows(PCNPCnum).Item("str") + 4
                        StrAug.Text = charactersDT.Rows(PCNPCnum).Item("augStr") + 4
                        WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will") + 2
                        WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill") + 2
                        ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("react") + 4
                        ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("augReact") + 4
                        IntelNat.Text = charactersDT.Rows(PCNPCnum).Item("intel")
                        IntelAug.Text = charactersDT.Rows(PCNPCnum).Item("augIntel")
                    End If

                    ' Subtracting a negated Text forces numeric addition, because Text + Text
                    ' would join strings; with QuickAug 6, IntelAug 5, WillAug 4 the pool is
                    ' Floor(15 / 2) = 7. The stored combatPool is ignored on this path.
                    CombatP.Text = Math.Floor((QuickAug.Text - -IntelAug.Text - -WillAug.Text) / 2)

                Else

                    'Set Natural first
                    QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("quick")
                    QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("augQuick")
                    StrNat.Text = charactersDT.Rows(PCNPCnum).Item("str")
                    StrAug.Text = charactersDT.Rows(PCNPCnum).Item("augStr")
                    ' The pain editor shifts Will up by one and Intel down by one, but only when
                    ' the pump is off, since the pump branch above never reads editingPain.
                    If charactersDT.Rows(PCNPCnum).Item("editingPain") = True Then
                        ' The "- -1" form adds one while keeping the result numeric, for the same
                        ' reason as the combat pool sum.
                        WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will") - -1
                        WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill") - -1
                        IntelNat.Text = charactersDT.Rows(PCNPCnum).Item("intel") - 1
                        IntelAug.Text = charactersDT.Rows(PCNPCnum).Item("augIntel") - 1
                    Else
                        WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will")
                        WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill")
                        IntelNat.Text = charactersDT.Rows(PCNPCnum).Item("intel")
                        IntelAug.Text = charactersDT.Rows(PCNPCnum).Item("augIntel")
                    End If
                    ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("react")
                    ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("augReact")
                    ' Without the pump the stored combatPool is shown as is, with no recalculation
                    ' from the boxes above.
                    CombatP.Text = charactersDT.Rows(PCNPCnum).Item("combatPool")
                End If
                ' The used combat pool is shared by both non-animal cases, pumped or not.
                CombatPUsed.Text = charactersDT.Rows(PCNPCnum).Item("combatPoolUsed")

            End If

            ' Runs after the pump bonus, so augReact 4 with a level 1 pump shows 6, and then 5
            ' once enhanced articulation and at least two cyberlimbs are found; the combat pool
            ' computed earlier does not use React and is unaffected.
            If charactersDT.Rows(PCNPCnum).Item("inAnimalForm") = False Then
                If enhancedArticulation = True Then
                    'Check for more than two limbs enhanced for attribute purposes:
                    If cyberlimbCount >= 2 Then
                        ' ReactAug.Text minus an Integer is a numeric subtraction, and the result
                        ' is written back as text.
                        ReactAug.Text = ReactAug.Text - 1
                    End If
                End If
            End If

            'Edges and Flaws:
            edgesFlawsDV = charactersDS.Tables("edgeFlaw").DefaultView
            edgesFlawsDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            edgesFlawsDT = edgesFlawsDV.ToTable
            edgesFlawsDataGrid.DataSource = edgesFlawsDV
            ' The copy is taken again after binding, and this second table is the one left in
            ' edgesFlawsDT.
            edgesFlawsDT = edgesFlawsDV.ToTable

            'Contacts:
            contactsDV = charactersDS.Tables("contact").DefaultView
            contactsDV.RowFilter = "character_id = " & PCNPCnum.ToString()

            'If there were no contacts...
            If contactsDV.Count > 0 AndAlso contactsDV.ToTable().Rows(0).Item("name") <> "" Then
                contactsDataGrid.DataSource = contactsDV
                ' When there are no contacts the grid's DataSource is left as it was, and only
                ' showContacts records the empty case.
                showContacts = True
            Else
                showContacts = False
            End If

            powersDV = New DataView(charactersDS.Tables("power"))
            powersDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            powersDataGrid.DataSource = powersDV
            powersDT = powersDV.ToTable

            'spirit/sprite alchemy:
            spiritsInDT = New DataTable
            spiritsInDT.Columns.Add("Name")
            spiritsInDT.Columns.Add("Type")
            spiritsInDT.Columns.Add("Force")
            spiritsInDT.Columns.Add("Services")

            ' The file is looked up by the character's name, not by PCNPCnum, under the Characters
            ' folder next to the application.
            If IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" + charactersDT.Rows(PCNPCnum).Item("name") + ".jpf") Then
                spiritsDS = New DataSet
                ' With InferSchema the tables are created from the XML element names, so the table
                ' count depends on what the file contains.
                spiritsDS.ReadXml(System.AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" + charactersDT.Rows(PCNPCnum).Item("name") + ".jpf", XmlReadMode.InferSchema)

                ' Spirits are read only when the file yields more than 13 tables; otherwise the
                ' grid gets an empty table with no rows.
                If spiritsDS.Tables.Count > 13 Then
                    spiritsDT = New DataTable
                    spiritsDT = spiritsDS.Tables("spirit")
                    For Each spiritsDR1 In spiritsDT.Rows
                        spiritsDR2 = spiritsInDT.NewRow
                        spiritsDR2.Item(0) = spiritsDR1.Item("name")
                        spiritsDR2.Item(1) = spiritsDR1.Item("type")
                        ' Spirit records keep their Force in the animalBody column and their
                        ' Services in animalStr, and these map to the grid's third and fourth
                        ' columns.
                        spiritsDR2.Item(2) = spiritsDR1.Item("animalBody")
                        spiritsDR2.Item(3) = spiritsDR1.Item("animalStr")
                        spiritsInDT.Rows.Add(spiritsDR2)
                    Next
                End If
            Else
                ' With no file, one row of empty strings is added so the grid shows a single blank
                ' line instead of no rows.
                spiritsDR = spiritsInDT.NewRow
                spiritsDR.Item(0) = ""
                spiritsDR.Item(1) = ""
                spiritsDR.Item(2) = ""
                spiritsDR.Item(3) = ""
                spiritsInDT.Rows.Add(spiritsDR)
            End If

            spiritsDataGrid.DataSource = spiritsInDT

            ' Deck, vehicle and gear go back to the shared DefaultViews, unlike the weapon, spell,
            ' geas and power grids above.
            deckDV = charactersDS.Tables("deck").DefaultView
            deckDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            cyberdeckDataGrid.DataSource = deckDV
            deckDT = deckDV.ToTable

            vehiclesDV = charactersDS.Tables("vehicle").DefaultView
            vehiclesDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            vehiclesDataGrid.DataSource = vehiclesDV
            vehiclesDT = vehiclesDV.ToTable

            gearDV = charactersDS.Tables("gear").DefaultView
            gearDV.RowFilter = "character_id = " & PCNPCnum.ToString()
            gearDataGrid.DataSource = gearDV
            gearDT = gearDV.ToTable

            'If the selected item from the listview is null, reset the datasets and character boxes: (this
            'occured after deleting a character from the system, I think
        Else

            ' This branch runs when nothing is selected in the list, and it leaves every box empty
            ' and every check box unchecked.
            characterName.Text = ""
            magicTypeTextBox.Text = ""
            playerName.Text = ""
            RaceTextBox.Text = ""
            GenderTextBox.Text = ""
            AgeTextBox.Text = ""
            DescriptTextBox.Text = ""
            notesTextBox.Text = ""
            BodNat.Text = ""
            BodAug.Text = ""
            StrNat.Text = ""
            StrAug.Text = ""
            QuickNat.Text = ""
            QuickAug.Text = ""
            CharNat.Text = ""
            CharAug.Text = ""
            IntelNat.Text = ""
            IntelAug.Text = ""
            WillNat.Text = ""
            WillAug.Text = ""
            ReactNat.Text = ""
            ReactAug.Text = ""
            InitNat.Text = ""
            InitAug.Text = ""
            Essence.Text = ""
            essIndex.Text = ""
            bioIndex.Text = ""
            Magic.Text = ""
            GKarma.Text = ""
            KPool.Text = ""
            totalKarma.Text = ""
            CombatP.Text = ""
            SpellP.Text = ""
            DeckingP.Text = ""
            ControlP.Text = ""
            TaskP.Text = ""
            AstralP.Text = ""
            KarmaPUsed.Text = ""
            CombatPUsed.Text = ""
            SpellPUsed.Text = ""
            DeckingPUsed.Text = ""
            ControlPUsed.Text = ""
            TaskPUsed.Text = ""
            AstralPUsed.Text = ""
            OverFlowBox.Text = ""
            projecting.Checked = False
            jackedIn.Checked = False
            rigging.Checked = False
            anAnimal.Checked = False
            idiot.Checked = False
            editingPainCheckBox.Checked = False

            ' Unbinding the grids leaves the *DT copies from the last character in their fields.
            skillsDataGrid.DataSource = Nothing
            WeaponsDataGrid.DataSource = Nothing
            spellsDataGrid.DataSource = Nothing
            cyberDataGrid.DataSource = Nothing
            edgesFlawsDataGrid.DataSource = Nothing
            contactsDataGrid.DataSource = Nothing
            powersDataGrid.DataSource = Nothing
            cyberdeckDataGrid.DataSource = Nothing
            vehiclesDataGrid.DataSource = Nothing
            gearDataGrid.DataSource = Nothing
            spiritsDataGrid.DataSource = Nothing
            geasaDataGrid.DataSource = Nothing
            credstickDataGrid.DataSource = Nothing

        End If

        'Reset the character changed auto flag
        characterChangedAuto = False

        'Fix the labeling for Edges and Flaws:
        checkEdgesAndFlaws()

    End Sub
#End Region

End Class
