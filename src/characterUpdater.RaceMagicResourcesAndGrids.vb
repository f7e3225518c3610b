Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Charges the new race's cost less what the old race cost (racePts) and keeps the choice in
    ''' raceSelection for spendKarmaOne's roll-back. "Other" asks newRace for the name, cost and
    ''' limits, which go to menuOne and, through setMax, to the limits on Stats!. "Shapeshifter" shows
    ''' its type and the animal attributes.
    ''' </summary>
    Private Sub raceComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles raceComBox.SelectedIndexChanged
        ' A roll-back puts the last accepted race back with raceChangeOK set, and that change is
        ' neither charged nor applied again.
        If raceChangeOK = True Then
            raceChangeOK = False
        Else
            ' The metavariants (Cyclops to Dryad) all cost raceCostMeta.
            Dim raceCost As Integer = menuOne.raceCostMeta
            If raceComBox.SelectedItem = "Human" Then raceCost = menuOne.raceCostHuman
            If raceComBox.SelectedItem = "Elf" Or raceComBox.SelectedItem = "Troll" Then raceCost = menuOne.raceCostElfTroll
            If raceComBox.SelectedItem = "Ork" Or raceComBox.SelectedItem = "Dwarf" Then raceCost = menuOne.raceCostDwarfOrk
            If raceComBox.SelectedItem = "Shapeshifter" Then raceCost = menuOne.raceCostShapeshifter
            If raceComBox.SelectedItem = "Other" Then
                If newRace.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    menuOne.raceNameOther = newRace.raceName.Text
                    menuOne.raceCostOther = newRace.cost.Value
                    menuOne.bodyOther = newRace.bodyLimit.Value
                    menuOne.quickOther = newRace.quickLimit.Value
                    menuOne.strOther = newRace.strLimit.Value
                    menuOne.charOther = newRace.charLimit.Value
                    menuOne.intelOther = newRace.intelLimit.Value
                    menuOne.willOther = newRace.willLimit.Value
                    raceCost = menuOne.raceCostOther
                Else
                    ' Cancel keeps the old race.
                    stopHere = True
                    raceChangeOK = True
                    raceComBox.SelectedIndex = raceSelection
                End If
            End If
            If stopHere = False Then
                spendKarmaOne(raceCost, racePts, "race", 0)
            End If
            If stopHere = False Then
                racePts = raceCost
                raceSelection = raceComBox.SelectedIndex
                raceTextBox.Text = raceComBox.SelectedItem
                raceOtherNameText.Hide()
                If raceComBox.SelectedItem = "Other" Then
                    raceTextBox.Text = menuOne.raceNameOther
                    raceOtherNameText.Text = menuOne.raceNameOther
                    raceOtherNameText.Show()
                    originalBodyLimitNum = menuOne.bodyOther
                    originalQuickLimitNum = menuOne.quickOther
                    originalStrLimitNum = menuOne.strOther
                    originalCharLimitNum = menuOne.charOther
                    originalIntelLimitNum = menuOne.intelOther
                    originalWillLimitNum = menuOne.willOther
                ElseIf raceTheyWere = "Other" Then
                    ' Leaving a custom race restores the starting limits.
                    originalBodyLimitNum = 6
                    originalQuickLimitNum = 6
                    originalStrLimitNum = 6
                    originalCharLimitNum = 6
                    originalIntelLimitNum = 6
                    originalWillLimitNum = 6
                End If
                If raceComBox.SelectedItem = "Shapeshifter" Then
                    SSTypeComBox.Show()
                    showAnimalStats()
                ElseIf raceTheyWere = "Shapeshifter" Then
                    ' hideAnimalStats steps the animal attributes down, which refunds them.
                    SSTypeComBox.Hide()
                    hideAnimalStats()
                End If
                raceTheyWere = raceComBox.SelectedItem
                setMax()
            End If
            stopHere = False
        End If
    End Sub

    Public Sub showAnimalStats()             'shows the animal stats of a shapeshifter
        animalLabel1.Show()
        animalLabel2.Show()
        animalLabel3.Show()
        animalLabel4.Show()
        animalLabel5.Show()
        animalLabel6.Show()
        animalLabel7.Show()
        animalBodyNat.Show()
        animalQuickNat.Show()
        animalStrNat.Show()
        animalReactNat.Show()
        animalCombatP.Show()
        animalBodyLimit.Show()
        animalQuickLimit.Show()
        animalStrLimit.Show()
        shapeshifter = True
    End Sub

    ''' <summary>
    ''' Charges the tradition's cost less what the old one cost (magicPts): full magicians pay
    ''' magicCostFull, aspected magicians and adepts magicCostAspected. It sets magicType and shows
    ''' the controls of the tradition; an aspected magician picks the aspect next, a shaman the totem.
    ''' SelectionChangeCommitted is not raised when spendKarmaOne puts magicSelection back.
    ''' </summary>
    Private Sub magicComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles magicComBox.SelectionChangeCommitted
        Dim magicCost As Integer = menuOne.magicCostAspected
        If magicComBox.SelectedItem = "Non-Magical" Then magicCost = 0
        If magicComBox.SelectedItem = "Hermetic Mage" Or magicComBox.SelectedItem = "Shaman" Or magicComBox.SelectedItem = "Hermetic Adept" Or magicComBox.SelectedItem = "Shamanic Adept" Then magicCost = menuOne.magicCostFull
        spendKarmaOne(magicCost, magicPts, "magic", 0)
        If stopHere = False Then
            magicPts = magicCost
            magicSelection = magicComBox.SelectedIndex
            magicTypeTextBox.Text = magicComBox.SelectedItem
            ' Everything is hidden first, then the tradition's own controls are shown.
            magicType = "none"
            magicNumber = 0
            magic.Text = magicNumber
            hideSpellStuff()
            hideSpiritStuff()
            hideAdeptStuff()
            hideInitiateStuff()
            hidegeasastuff()
            aspectedComBox.Hide()
            ' Only a chosen totem has text in the notes to take out.
            If totemText <> "" Then
                hideTotemStuff()
            Else
                totemsComBox.Hide()
                totemsLabel.Hide()
            End If
            If magicComBox.SelectedItem = "Hermetic Mage" Or magicComBox.SelectedItem = "Hermetic Adept" Then
                magicType = "full"
                showSpellStuff()
                showSpiritStuff()
                populateSpirits("Elementals")
            End If
            If magicComBox.SelectedItem = "Shaman" Or magicComBox.SelectedItem = "Shamanic Adept" Then
                ' Spells and spirits are shown once the user picks a totem.
                magicType = "full"
                showTotemStuff()
            End If
            If magicComBox.SelectedItem = "Aspected Magician" Or magicComBox.SelectedItem = "Aspected Magical Adept" Then
                ' magicType stays "none" until the user picks the aspect.
                aspectedComBox.SelectedIndex = 0
                aspectedComBox.Show()
            End If
            If magicType = "full" Then
                populateSpells()
                showInitiateStuff()
                showgeasastuff()
            End If
            If magicComBox.SelectedItem = "Physical Adept" Then magicType = "adept"
            If magicComBox.SelectedItem = "Physical Adept" Or magicComBox.SelectedItem = "Hermetic Adept" Or magicComBox.SelectedItem = "Shamanic Adept" Or magicComBox.SelectedItem = "Aspected Magical Adept" Then
                showAdeptStuff()
                populatePowers()
                showInitiateStuff()
                showgeasastuff()
            End If
            ' Magic, spell points and power points follow from Essence, and the pools from Magic.
            calculateEssAndBioAndMP()
            calculate()
        End If
        stopHere = False
    End Sub

    ''' <summary>
    ''' Charges the amount's cost less what the old amount cost (resourcePts). The amount goes onto
    ''' the "Resources" row of the credstick list, which is selected, so purchases pay from it
    ''' (credstickDataGrid_SelectionChanged). A later change adds or takes the difference.
    ''' </summary>
    Private Sub resourceComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles resourceComBox.SelectionChangeCommitted
        Dim resourceCosts() As Integer = {menuOne.resourceCost500, menuOne.resourceCost5000, menuOne.resourceCost20000, menuOne.resourceCost90000, menuOne.resourceCost200000, menuOne.resourceCost400000, menuOne.resourceCost650000, menuOne.resourceCost1000000}
        spendKarmaOne(resourceCosts(resourceComBox.SelectedIndex), resourcePts, "resources", 0)
        If stopHere = False Then
            Dim resourcesRow As DataRow = Nothing
            For Each credstickDR In credstickDT2.Rows
                If credstickDR(0) = "Resources" Then resourcesRow = credstickDR
            Next
            If resourcesRow Is Nothing Then
                resourcesRow = credstickDT2.NewRow
                resourcesRow(0) = "Resources"
                If Not characterName.Text = Nothing Then
                    resourcesRow(1) = characterName.Text
                Else : resourcesRow(1) = "Personal"
                End If
                resourcesRow(2) = resourceComBox.SelectedItem
                resourcesRow(3) = ""
                credstickDT2.Rows.Add(resourcesRow)
            Else
                resourcesRow(2) = CInt(resourcesRow(2)) + CInt(resourceComBox.SelectedItem) - CInt(resourceComBox.Items(resourcesSelection))
            End If
            credstickDataGrid.Rows(credstickDT2.Rows.IndexOf(resourcesRow)).Selected = True
            selectedCredstickFunds = resourcesRow(2)
            resourcePts = resourceCosts(resourceComBox.SelectedIndex)
            resourcesSelection = resourceComBox.SelectedIndex
        End If
        stopHere = False
    End Sub

    ''' <summary>
    ''' Checking Otaku charges raceCostOtaku, unchecking refunds it. Unaffordable, the box is
    ''' unchecked again with autoChanged set, so nothing is refunded.
    ''' </summary>
    Private Sub otakuCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles otakuCheckBox.CheckedChanged
        If autoChanged = False Then
            If otakuCheckBox.Checked = True Then
                spendKarmaOne(menuOne.raceCostOtaku, 0, "otaku", 0)
                If stopHere = True Then
                    autoChanged = True
                    otakuCheckBox.Checked = False
                    autoChanged = False
                End If
            Else
                spendKarmaOne(0, menuOne.raceCostOtaku, "otaku", 0)
            End If
        End If
        stopHere = False
    End Sub

    ''' <summary>
    ''' Under Mono a bound grid opens a pending row (all DBNull) whenever its current cell lands on the
    ''' blank new row: when a row is added to or removed from its table in code, and when the user
    ''' clicks the blank row. The code expects the blank row to stay last and empty (Rows.Count - 2 is
    ''' the row just added), as .NET keeps it. So the blank row is taken away while a row of the table is
    ''' added or removed, and while the mouse is down on it. A cell selected in code (Cells(1).Selected)
    ''' selects its row on .NET, and the code reads SelectedRows: under Mono the cell's row is selected here,
    ''' and no other row, as MultiSelect is off.
    ''' </summary>
    Private Sub grids_DataSourceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skillsDataGrid.DataSourceChanged, credstickDataGrid.DataSourceChanged, spellsDataGrid.DataSourceChanged, powersDataGrid.DataSourceChanged, spiritsDataGrid.DataSourceChanged, geasaDataGrid.DataSourceChanged, WeaponsDataGrid.DataSourceChanged, gearDataGrid.DataSourceChanged, cyberDataGrid.DataSourceChanged, edgesFlawsDataGrid.DataSourceChanged, contactsDataGrid.DataSourceChanged, cyberdeckDataGrid.DataSourceChanged, vehiclesDataGrid.DataSourceChanged
        Dim table As DataTable = TryCast(sender.DataSource, DataTable)
        If table IsNot Nothing Then
            ' Taken off first: a table shown again must not get them twice.
            RemoveHandler table.RowChanging, AddressOf gridTables_RowChanging
            RemoveHandler table.RowDeleting, AddressOf gridTables_RowChanging
            RemoveHandler table.RowChanged, AddressOf gridTables_RowChanged
            RemoveHandler table.RowDeleted, AddressOf gridTables_RowChanged
            AddHandler table.RowChanging, AddressOf gridTables_RowChanging
            AddHandler table.RowDeleting, AddressOf gridTables_RowChanging
            AddHandler table.RowChanged, AddressOf gridTables_RowChanged
            AddHandler table.RowDeleted, AddressOf gridTables_RowChanged
        End If
    End Sub

    Private Sub gridTables_RowChanging(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        If e.Action = DataRowAction.Add Or e.Action = DataRowAction.Delete Then showNewRow(sender, False)
    End Sub

    Private Sub gridTables_RowChanged(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        If e.Action = DataRowAction.Add Or e.Action = DataRowAction.Delete Then showNewRow(sender, True)
    End Sub

    Private Sub showNewRow(ByVal table As DataTable, ByVal show As Boolean)
        For Each grid As DataGridView In {skillsDataGrid, credstickDataGrid, spellsDataGrid, powersDataGrid, spiritsDataGrid, geasaDataGrid, WeaponsDataGrid, gearDataGrid, cyberDataGrid, edgesFlawsDataGrid, contactsDataGrid, cyberdeckDataGrid, vehiclesDataGrid}
            If grid.DataSource Is table Then grid.AllowUserToAddRows = show
        Next
    End Sub

    Private Sub grids_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles skillsDataGrid.MouseDown, credstickDataGrid.MouseDown, spellsDataGrid.MouseDown, powersDataGrid.MouseDown, spiritsDataGrid.MouseDown, geasaDataGrid.MouseDown, WeaponsDataGrid.MouseDown, gearDataGrid.MouseDown, cyberDataGrid.MouseDown, edgesFlawsDataGrid.MouseDown, contactsDataGrid.MouseDown, cyberdeckDataGrid.MouseDown, vehiclesDataGrid.MouseDown
        ' A click on the blank row selects nothing, so the Remove and Change buttons say that no row is selected.
        If sender.HitTest(e.X, e.Y).RowIndex = sender.NewRowIndex Then
            sender.ClearSelection()
            sender.AllowUserToAddRows = False
        End If
    End Sub

    Private Sub grids_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles skillsDataGrid.MouseUp, credstickDataGrid.MouseUp, spellsDataGrid.MouseUp, powersDataGrid.MouseUp, spiritsDataGrid.MouseUp, geasaDataGrid.MouseUp, WeaponsDataGrid.MouseUp, gearDataGrid.MouseUp, cyberDataGrid.MouseUp, edgesFlawsDataGrid.MouseUp, contactsDataGrid.MouseUp, cyberdeckDataGrid.MouseUp, vehiclesDataGrid.MouseUp
        sender.AllowUserToAddRows = True
    End Sub

    Private Sub grids_CellStateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellStateChangedEventArgs) Handles skillsDataGrid.CellStateChanged, credstickDataGrid.CellStateChanged, spellsDataGrid.CellStateChanged, powersDataGrid.CellStateChanged, spiritsDataGrid.CellStateChanged, geasaDataGrid.CellStateChanged, WeaponsDataGrid.CellStateChanged, gearDataGrid.CellStateChanged, cyberDataGrid.CellStateChanged, edgesFlawsDataGrid.CellStateChanged, contactsDataGrid.CellStateChanged, cyberdeckDataGrid.CellStateChanged, vehiclesDataGrid.CellStateChanged
        ' A click selects the row itself; while a button is down the grid is left to it.
        If e.Cell.Selected And Not e.Cell.OwningRow.Selected And e.Cell.RowIndex <> sender.NewRowIndex And Control.MouseButtons = MouseButtons.None Then
            e.Cell.OwningRow.Selected = True
            For Each row As DataGridViewRow In sender.SelectedRows
                If row IsNot e.Cell.OwningRow Then row.Selected = False
            Next
            For Each cell As DataGridViewCell In sender.SelectedCells
                If cell.OwningRow IsNot e.Cell.OwningRow Then cell.Selected = False
            Next
        End If
    End Sub

End Class
