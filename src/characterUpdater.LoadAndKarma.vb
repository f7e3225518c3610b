' A character-editing form that loads its item and spirit databases, builds the grid-bound tables
' and checks point spending. The Load handler reads two XML files into data sets and takes each
' source table from them by name. It gives each working table a fixed set of columns, binds it to
' a grid and marks which grid columns can be edited, then resets the point budget, the checkboxes
' and the limit labels. Later edits call spendKarmaOne, which charges or refunds points against
' goodKarma while spending is checked. On a shortfall it sets stopHere, and for a race, magic or
' resources change it also restores the combo box. The menuOne tables and flags are shared with
' other forms.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    Private Sub characterUpdater_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        stuffDS.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Stuff.jpf", XmlReadMode.InferSchema)  'Reads data from a database into the data set...xml file is inferred a single table column structure and relationships with other inferred xml files
        ' Spirits have their own file and data set, and spiritsDT below is taken from spiritsDS
        ' rather than stuffDS.
        spiritsDS.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Spirits.jpf", XmlReadMode.InferSchema)

        ' Clears out any possible leftover info
        skillsDT.Clear()
        spellsDT.Clear()
        powersDT.Clear()
        spiritsDT.Clear()
        menuOne.gearDT.Clear()
        menuOne.weaponsDT.Clear()
        edgesFlawsDT.Clear()
        contactsDT.Clear()
        menuOne.cyberDT.Clear()
        vehiclesDT.Clear()
        deckDT.Clear()

        ' The second set of tables is the one bound to the grids, so clearing them empties every
        ' grid; Clear removes rows only and leaves existing columns in place.
        skillsDT2.Clear()
        spellsDT2.Clear()
        powersDT2.Clear()
        menuOne.gearDT2.Clear()
        menuOne.weaponsDT2.Clear()
        edgesFlawsDT2.Clear()
        contactsDT2.Clear()
        menuOne.cyberDT2.Clear()
        vehiclesDT2.Clear()
        deckDT2.Clear()
        geasDT2.Clear()
        credstickDT2.Clear()

        ' Tables(name) returns Nothing when the file has no element of that name, so each source
        ' table here depends on Stuff.jpf containing it.
        skillsDT = stuffDS.Tables("skill")
        skillsDT2.Columns.Add("Name")
        skillsDT2.Columns.Add("Type")
        skillsDT2.Columns.Add("Level")
        skillsDT2.Columns.Add("linkAtt")
        skillsDT2.Columns.Add("book")
        ' The grid generates its columns from the table in Add order, so any ReadOnly index set on
        ' a grid refers to that order.
        skillsDataGrid.DataSource = skillsDT2

        ' Initializes the credstick datagrid
        credstickDT2.Columns.Add("Type")
        credstickDT2.Columns.Add("Name Attached")
        credstickDT2.Columns.Add("Funds")
        credstickDT2.Columns.Add("Notes")
        credstickDataGrid.DataSource = credstickDT2
        ' Only Notes (index 3) is editable; adding or reordering a column above shifts these
        ' indices.
        credstickDataGrid.Columns(0).ReadOnly = True
        credstickDataGrid.Columns(1).ReadOnly = True
        credstickDataGrid.Columns(2).ReadOnly = True
        credstickDataGrid.Columns(3).ReadOnly = False

        spellsDT = stuffDS.Tables("spell")
        spellsDT2.Columns.Add("Name")
        spellsDT2.Columns.Add("Force")
        spellsDT2.Columns.Add("Type")
        spellsDT2.Columns.Add("Target")
        spellsDT2.Columns.Add("Duration")
        spellsDT2.Columns.Add("Drain")
        spellsDT2.Columns.Add("type2")
        spellsDT2.Columns.Add("book")
        spellsDataGrid.DataSource = spellsDT2

        powersDT = stuffDS.Tables("power")
        powersDT2.Columns.Add("Name")
        powersDT2.Columns.Add("Level")
        powersDT2.Columns.Add("cost")
        powersDT2.Columns.Add("single")
        powersDT2.Columns.Add("book")
        powersDataGrid.DataSource = powersDT2

        ' Each spirit row's id is overwritten with its position, for example 0, 1 and 2 for three
        ' rows, so ids always match row order; this needs an id column in the inferred schema.
        spiritsDT = spiritsDS.Tables("spirit")
        Dim rowCount As Integer = 0
        For Each spiritsDR In spiritsDT.Rows
            spiritsDR("id") = rowCount
            rowCount = rowCount + 1
        Next
        spiritsDT2.Columns.Add("Name")
        spiritsDT2.Columns.Add("Type")
        spiritsDT2.Columns.Add("Force")
        spiritsDT2.Columns.Add("Services")
        spiritsDataGrid.DataSource = spiritsDT2

        geasDT2.Columns.Add("Description")
        geasDT2.Columns.Add("book")
        geasaDataGrid.DataSource = geasDT2
        ' The geas description can be typed in directly, while its book column stays locked.
        geasaDataGrid.Columns(0).ReadOnly = False
        geasaDataGrid.Columns(1).ReadOnly = True

        ' The menuOne tables are shared, so their columns are added only when neither the creator
        ' nor the updater form has been opened; on later loads the existing columns are reused,
        ' since adding a name twice would fail.
        menuOne.weaponsDT = stuffDS.Tables("Weapon")
        If menuOne.characterCreatorOpened = False And menuOne.characterUpdaterOpened = False Then
            menuOne.weaponsDT2.Columns.Add("Name")
            menuOne.weaponsDT2.Columns.Add("Conceal")
            menuOne.weaponsDT2.Columns.Add("strMin")
            menuOne.weaponsDT2.Columns.Add("Reach")
            menuOne.weaponsDT2.Columns.Add("Mode")
            menuOne.weaponsDT2.Columns.Add("Damage")
            menuOne.weaponsDT2.Columns.Add("Ammo")
            menuOne.weaponsDT2.Columns.Add("Range")
            menuOne.weaponsDT2.Columns.Add("Kgs")
            menuOne.weaponsDT2.Columns.Add("Notes")
            menuOne.weaponsDT2.Columns.Add("cost")
            menuOne.weaponsDT2.Columns.Add("streetIndex")
            menuOne.weaponsDT2.Columns.Add("type")
            menuOne.weaponsDT2.Columns.Add("specialCost")
            menuOne.weaponsDT2.Columns.Add("avail")
            menuOne.weaponsDT2.Columns.Add("book")
        End If
        ' Binding happens on every load, even when column creation was skipped, so the grid shows
        ' whatever columns the shared table already has.
        WeaponsDataGrid.DataSource = menuOne.weaponsDT2
        WeaponsDataGrid.Columns(0).ReadOnly = True
        WeaponsDataGrid.Columns(1).ReadOnly = True
        WeaponsDataGrid.Columns(2).ReadOnly = True
        WeaponsDataGrid.Columns(3).ReadOnly = True
        WeaponsDataGrid.Columns(4).ReadOnly = True
        WeaponsDataGrid.Columns(5).ReadOnly = True
        WeaponsDataGrid.Columns(6).ReadOnly = True
        WeaponsDataGrid.Columns(7).ReadOnly = True
        WeaponsDataGrid.Columns(8).ReadOnly = True
        ' Notes is the one editable weapon column, at index 9 in the Add order above.
        WeaponsDataGrid.Columns(9).ReadOnly = False
        WeaponsDataGrid.Columns(10).ReadOnly = True
        WeaponsDataGrid.Columns(11).ReadOnly = True
        WeaponsDataGrid.Columns(12).ReadOnly = True
        WeaponsDataGrid.Columns(13).ReadOnly = True
        WeaponsDataGrid.Columns(14).ReadOnly = True
        WeaponsDataGrid.Columns(15).ReadOnly = True

        menuOne.gearDT = stuffDS.Tables("gear")
        If menuOne.characterCreatorOpened = False And menuOne.characterUpdaterOpened = False Then
            menuOne.gearDT2.Columns.Add("Name")
            menuOne.gearDT2.Columns.Add("Conceal")
            menuOne.gearDT2.Columns.Add("Rating")
            menuOne.gearDT2.Columns.Add("Kgs")
            menuOne.gearDT2.Columns.Add("cost")
            menuOne.gearDT2.Columns.Add("streetIndex")
            menuOne.gearDT2.Columns.Add("type")
            menuOne.gearDT2.Columns.Add("Notes")
            menuOne.gearDT2.Columns.Add("specialCost")
            menuOne.gearDT2.Columns.Add("avail")
            menuOne.gearDT2.Columns.Add("book")
        End If
        gearDataGrid.DataSource = menuOne.gearDT2
        gearDataGrid.Columns(0).ReadOnly = True
        gearDataGrid.Columns(1).ReadOnly = True
        gearDataGrid.Columns(2).ReadOnly = True
        gearDataGrid.Columns(3).ReadOnly = True
        gearDataGrid.Columns(4).ReadOnly = True
        gearDataGrid.Columns(5).ReadOnly = True
        gearDataGrid.Columns(6).ReadOnly = True
        ' For gear, Notes sits at index 7 and is the only editable column.
        gearDataGrid.Columns(7).ReadOnly = False
        gearDataGrid.Columns(8).ReadOnly = True
        gearDataGrid.Columns(9).ReadOnly = True
        gearDataGrid.Columns(10).ReadOnly = True

        menuOne.cyberDT = stuffDS.Tables("cyber")
        ' cyberWeaponDT is held on this form, unlike the cyber tables, which live on menuOne.
        cyberWeaponDT = stuffDS.Tables("cyberWeapon")
        If menuOne.characterCreatorOpened = False And menuOne.characterUpdaterOpened = False Then
            menuOne.cyberDT2.Columns.Add("Name")
            menuOne.cyberDT2.Columns.Add("Ess")
            menuOne.cyberDT2.Columns.Add("Rating")
            menuOne.cyberDT2.Columns.Add("ECU")
            menuOne.cyberDT2.Columns.Add("Stress")
            menuOne.cyberDT2.Columns.Add("cost")
            menuOne.cyberDT2.Columns.Add("streetIndex")
            menuOne.cyberDT2.Columns.Add("type")
            menuOne.cyberDT2.Columns.Add("specialCost")
            menuOne.cyberDT2.Columns.Add("Notes")
            menuOne.cyberDT2.Columns.Add("type2")
            menuOne.cyberDT2.Columns.Add("inAnotherPiece")
            menuOne.cyberDT2.Columns.Add("pieceItsIn")
            menuOne.cyberDT2.Columns.Add("avail")
            menuOne.cyberDT2.Columns.Add("book")
        End If
        cyberDataGrid.DataSource = menuOne.cyberDT2
        cyberDataGrid.Columns(0).ReadOnly = True
        cyberDataGrid.Columns(1).ReadOnly = True
        cyberDataGrid.Columns(2).ReadOnly = True
        cyberDataGrid.Columns(3).ReadOnly = True
        cyberDataGrid.Columns(4).ReadOnly = True
        cyberDataGrid.Columns(5).ReadOnly = True
        cyberDataGrid.Columns(6).ReadOnly = True
        cyberDataGrid.Columns(7).ReadOnly = True
        cyberDataGrid.Columns(8).ReadOnly = True
        ' Notes is at index 9 in the cyber column order and is the only column left editable.
        cyberDataGrid.Columns(9).ReadOnly = False
        cyberDataGrid.Columns(10).ReadOnly = True
        cyberDataGrid.Columns(11).ReadOnly = True
        cyberDataGrid.Columns(12).ReadOnly = True
        cyberDataGrid.Columns(13).ReadOnly = True
        cyberDataGrid.Columns(14).ReadOnly = True

        edgesFlawsDT = stuffDS.Tables("edgeFlaw")
        edgesFlawsDT2.Columns.Add("Name")
        edgesFlawsDT2.Columns.Add("Rating")
        edgesFlawsDT2.Columns.Add("Type")
        edgesFlawsDT2.Columns.Add("book")
        edgesFlawsDataGrid.DataSource = edgesFlawsDT2

        contactsDT2.Columns.Add("Name")
        contactsDT2.Columns.Add("Rating")
        contactsDT2.Columns.Add("Type")
        contactsDT2.Columns.Add("Notes")
        contactsDataGrid.DataSource = contactsDT2
        ' Contacts are read-only apart from Notes, matching the other grids.
        contactsDataGrid.Columns(0).ReadOnly = True
        contactsDataGrid.Columns(1).ReadOnly = True
        contactsDataGrid.Columns(2).ReadOnly = True
        contactsDataGrid.Columns(3).ReadOnly = False

        deckDT = stuffDS.Tables("deck")
        deckDT2.Columns.Add("Name")
        deckDT2.Columns.Add("MPCP")
        deckDT2.Columns.Add("Hardening")
        deckDT2.Columns.Add("Active Mp")
        deckDT2.Columns.Add("Storage Mp")
        deckDT2.Columns.Add("I/O Speed")
        deckDT2.Columns.Add("Response")
        deckDT2.Columns.Add("cost")
        deckDT2.Columns.Add("si")
        deckDT2.Columns.Add("Notes")
        deckDT2.Columns.Add("avail")
        deckDT2.Columns.Add("book")
        cyberdeckDataGrid.DataSource = deckDT2
        cyberdeckDataGrid.Columns(0).ReadOnly = True
        cyberdeckDataGrid.Columns(1).ReadOnly = True
        cyberdeckDataGrid.Columns(2).ReadOnly = True
        cyberdeckDataGrid.Columns(3).ReadOnly = True
        cyberdeckDataGrid.Columns(4).ReadOnly = True
        cyberdeckDataGrid.Columns(5).ReadOnly = True
        cyberdeckDataGrid.Columns(6).ReadOnly = True
        cyberdeckDataGrid.Columns(7).ReadOnly = True
        cyberdeckDataGrid.Columns(8).ReadOnly = True
        ' Deck Notes is index 9; all other deck columns are locked.
        cyberdeckDataGrid.Columns(9).ReadOnly = False
        cyberdeckDataGrid.Columns(10).ReadOnly = True
        cyberdeckDataGrid.Columns(11).ReadOnly = True

        vehiclesDT = stuffDS.Tables("vehicle")
        vehiclesDT2.Columns.Add("Name")
        vehiclesDT2.Columns.Add("Handle")
        vehiclesDT2.Columns.Add("Speed")
        vehiclesDT2.Columns.Add("Accel")
        vehiclesDT2.Columns.Add("Body")
        vehiclesDT2.Columns.Add("Armor")
        vehiclesDT2.Columns.Add("Sig")
        vehiclesDT2.Columns.Add("AutoNav")
        vehiclesDT2.Columns.Add("Pilot")
        vehiclesDT2.Columns.Add("Sensor")
        vehiclesDT2.Columns.Add("Cargo")
        vehiclesDT2.Columns.Add("Load")
        vehiclesDT2.Columns.Add("cost")
        vehiclesDT2.Columns.Add("si")
        vehiclesDT2.Columns.Add("type")
        vehiclesDT2.Columns.Add("notes")
        vehiclesDT2.Columns.Add("avail")
        vehiclesDT2.Columns.Add("book")
        vehiclesDataGrid.DataSource = vehiclesDT2
        vehiclesDataGrid.Columns(0).ReadOnly = True
        vehiclesDataGrid.Columns(1).ReadOnly = True
        vehiclesDataGrid.Columns(2).ReadOnly = True
        vehiclesDataGrid.Columns(3).ReadOnly = True
        vehiclesDataGrid.Columns(4).ReadOnly = True
        vehiclesDataGrid.Columns(5).ReadOnly = True
        vehiclesDataGrid.Columns(6).ReadOnly = True
        vehiclesDataGrid.Columns(7).ReadOnly = True
        vehiclesDataGrid.Columns(8).ReadOnly = True
        vehiclesDataGrid.Columns(9).ReadOnly = True
        vehiclesDataGrid.Columns(10).ReadOnly = True
        vehiclesDataGrid.Columns(11).ReadOnly = True
        vehiclesDataGrid.Columns(12).ReadOnly = True
        vehiclesDataGrid.Columns(13).ReadOnly = True
        vehiclesDataGrid.Columns(14).ReadOnly = True
        ' Index 15 is the lowercase notes column, the only vehicle field that can be edited.
        vehiclesDataGrid.Columns(15).ReadOnly = False
        vehiclesDataGrid.Columns(16).ReadOnly = True
        vehiclesDataGrid.Columns(17).ReadOnly = True

        ' This flag is set only after the guarded column blocks above, so the first load creates
        ' the shared columns and any later load skips them.
        menuOne.characterUpdaterOpened = True

        ' These calls run after the source tables are assigned and the grids are bound.
        populateEdgesFlaws("All", True)
        populateSkills("All", True)
        populateWeapons("All", True)
        populateGear("All", True)
        populateVehicle("All", True)

        ' resetAtt starts True; spendKarmaOne sets it False only when a race change is refused,
        ' just before raceComBox is restored.
        resetAtt = True
        ' Spending starts switched on, so spendKarmaOne checks the budget. Limits also start on,
        ' so skills cannot be raised above level 6.
        spendingCheckBox.Checked = True
        limitsCheckBox.Checked = True
        availCheckBox.Checked = True
        SICheckBox.Checked = True
        ' A new character starts with the build budget.
        goodKarma.Value = menuOne.pointsSetTo

        ' Updates attribute limits on management page
        bodLimit.Text = bodyLimitNum
        ' The limit labels are refreshed from the stored limit values for normal and animal
        ' attributes.
        quickLimit.Text = quickLimitNum
        strLimit.Text = strLimitNum
        charLimit.Text = charLimitNum
        intelLimit.Text = intelLimitNum
        willLimit.Text = willLimitNum
        animalBodyLimit.Text = animalBodyLimitNum
        animalQuickLimit.Text = animalQuickLimitNum
        animalStrLimit.Text = animalStrLimitNum

        ' The magic, spirit, adept, initiate, geas, totem and animal-stat controls all start
        ' hidden.
        hideSpellStuff()
        hideSpiritStuff()
        hideAdeptStuff()
        hideInitiateStuff()
        hidegeasastuff()
        aspectedComBox.Hide()
        totemsComBox.Hide()
        totemsLabel.Hide()
        SSTypeComBox.Hide()
        hideAnimalStats()

        ' The security tables are taken from the same data set last, with the same rule that a
        ' missing element gives Nothing.
        fenceDT = stuffDS.Tables("fence")
        wallDT = stuffDS.Tables("wall")
        lockDT = stuffDS.Tables("lock")
        cameraTypeDT = stuffDS.Tables("camera")
        cameraLayoutDT = stuffDS.Tables("cameraLayout")
        wardDT = stuffDS.Tables("ward")
    End Sub

    ''' <summary>
    ''' addback is the old value being refunded and points the new value being charged. For skills
    ''' both are levels, which are turned into costs using linkedAttribute; for other origins they
    ''' are costs already. Nothing happens while spendingCheckBox is unchecked. stopHere is only
    ''' ever set True here, never cleared, so callers must reset it.
    ''' </summary>
    Sub spendKarmaOne(ByVal points As Integer, ByVal addback As Integer, ByVal origin As String, ByVal linkedAttribute As Integer)

        If spendingCheckBox.Checked = True Then
            If origin = "skill" Then   ' Figures the cost of skill level raises
                Dim pointsnow, pointsthen As Integer
                pointsnow = 0
                ' If > than linked Attribute, the cost of the next one would be skillCostAboveLA
                If points > linkedAttribute Then
                    ' Levels up to the linked attribute cost skillCostUnderLA each, and levels
                    ' above it cost skillCostAboveLA each. With costs 1 and 2, attribute 4 and
                    ' level 6, the cost is 4*1 + 2*2 = 8, while level 3 costs 3*1 = 3.
                    pointsnow = (linkedAttribute * menuOne.skillCostUnderLA) + ((points - linkedAttribute) * menuOne.skillCostAboveLA)
                Else
                    pointsnow = points * menuOne.skillCostUnderLA
                End If
                pointsthen = 0
                ' If > than linked Attribute, the cost of the next one would be skillCostAboveLA
                If addback > linkedAttribute Then
                    ' The old level is priced the same way, so the charge is the difference.
                    ' Raising from 3 to 6 with the numbers above gives pointsthen 3 and pointsnow
                    ' 8, taking 5 from goodKarma.
                    pointsthen = (linkedAttribute * menuOne.skillCostUnderLA) + ((addback - linkedAttribute) * menuOne.skillCostAboveLA)
                Else
                    pointsthen = addback * menuOne.skillCostUnderLA
                End If
                If limitsCheckBox.Checked = True Then
                    ' The cap is checked on the target level, so lowering a skill to 6 or less
                    ' always passes it, and lowering also refunds, since pointsthen exceeds
                    ' pointsnow.
                    If points <= 6 Then
                        ' The sum is checked before goodKarma is assigned, so the balance never
                        ' goes below zero here.
                        If (goodKarma.Value + pointsthen) - pointsnow < 0 Then
                            MsgBox("Sorry - you don't have enough points left to raise this skill to that level.", MsgBoxStyle.Exclamation, "Warning")
                            stopHere = True
                        Else
                            goodKarma.Value = (goodKarma.Value + pointsthen) - pointsnow
                            ' totalPointsSpent moves by the same net amount as goodKarma, in the
                            ' opposite direction.
                            totalPointsSpent = totalPointsSpent + pointsnow - pointsthen
                        End If
                    Else
                        MsgBox("You cannot start the game with a skill higher than 6 in level.", MsgBoxStyle.Exclamation, "Warning")
                        ' stopHere tells the caller to abandon the change, here as on a skill
                        ' shortfall.
                        stopHere = True
                    End If
                Else
                    ' With limits off there is no level cap, and only the remaining budget is
                    ' checked.
                    If (goodKarma.Value + pointsthen) - pointsnow < 0 Then
                        MsgBox("Sorry...you don't have enough points left for that.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True
                    Else
                        goodKarma.Value = (goodKarma.Value + pointsthen) - pointsnow
                        totalPointsSpent = totalPointsSpent + pointsnow - pointsthen
                    End If
                End If
            ElseIf (goodKarma.Value + addback) - points < 0 Then
                MsgBox("Sorry...you don't have enough points left for that.", MsgBoxStyle.Exclamation, "Warning")
                ' Both flags are set before the index is restored, because changing SelectedIndex
                ' raises the combo box's SelectedIndexChanged event again. raceSelection holds the
                ' index that is put back.
                If origin = "race" Then
                    raceChangeOK = True
                    resetAtt = False
                    raceComBox.SelectedIndex = raceSelection
                End If
                ' Magic and resources are reverted to their stored indices in the same way, but
                ' without setting any flags.
                If origin = "magic" Then magicComBox.SelectedIndex = magicSelection
                If origin = "resources" Then resourceComBox.SelectedIndex = resourcesSelection
                stopHere = True
            Else
                ' On success the refund is added and the charge subtracted, and totalPointsSpent
                ' grows by points minus addback; a negative difference lowers it.
                goodKarma.Value = (goodKarma.Value + addback) - points
                totalPointsSpent = totalPointsSpent + points - addback
            End If
        End If
    End Sub

End Class
