''' <summary>
''' The character form's Weapons, Gear I, Gear II and Personal Info 2 jobs: weapons, gear, credsticks, 'ware, decks and
''' vehicles, bought, paid for from the selected credstick and removed through the form's own handlers.
''' </summary>
Public Class EquipmentTests
    Implements IDisposable

    ''' <summary>
    ''' The main menu built in the constructor; it is kept only so Dispose can close it after the
    ''' character form.
    ''' </summary>
    Private ReadOnly menu As Jackpoint.menuOne
    ''' <summary>
    ''' The character form every test drives. It is read back after menu.Show(), so each test works
    ''' on the instance that menu produced.
    ''' </summary>
    Private ReadOnly form As Jackpoint.characterUpdater

    Public Sub New()
        ' A fresh start from the main menu: a new character with its starting karma and Body 4, no tradition picked.
        Forms.characterUpdater = Nothing
        Forms.menuOne = Nothing
        menu = Program.Menu()
        menu.Show()
        form = Forms.characterUpdater
        form.Show()
        ' Natural Body 4 is what later tests rely on. Half of it is 2, which is the limit the
        ' Tracheal Filter rating 3 exceeds, and Bone Lacing is expected to show 4 + 1 = 5 in
        ' BodAug.
        form.bodyNat.Value = 4
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The character form is closed before the menu it came from.
        form.Close()
        menu.Close()
    End Sub

    ''' <summary>Takes the amount of resources: it goes onto the "Resources" stick, which is selected to pay.</summary>
    Private Sub Money(ByVal amount As Integer)
        ' The amount is passed as text, as if typed into the resources box. Every test calls this
        ' first, so row 0 of the credstick grid is the "Resources" stick with this balance.
        Commit(form.resourceComBox, CStr(amount))
    End Sub

    Private Function Funds(ByVal row As Integer) As Integer
        ' Column 2 of the credstick grid holds a stick's balance; row 0 is "Resources" and bought
        ' sticks follow in purchase order. CInt throws if the cell is empty or not a number, which
        ' fails the test at the read.
        Return CInt(form.credstickDataGrid.Rows(row).Cells(2).Value)
    End Function

    Private Shared Function Names(ByVal grid As DataGridView) As String()
        ' Returns column 0 of each real row in display order, skipping the grid's new-row
        ' placeholder. Tests compare whole arrays, so both the order and the count of rows are
        ' checked, not just membership.
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    Private Shared Function Shaded(ByVal grid As DataGridView) As String()
        ' Returns the names of rows painted LightGray. In the weapons grid that colour marks
        ' accessory rows, so the result tells which entries the form treated as accessories.
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.DefaultCellStyle.BackColor = Drawing.Color.LightGray).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    ''' <summary>
    ''' Builds the answer for the credstickAmount dialog: the sum to load, the owner name (left
    ''' empty except for forged sticks), then OK. The returned action is handed to DialogAnswers,
    ''' which runs it on the dialog when it opens.
    ''' </summary>
    Private Shared Function Amount(ByVal funds As Integer, Optional ByVal owner As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim box = DirectCast(f, Jackpoint.credstickAmount)
                   box.NumericUpDown1.Value = funds
                   box.TextBox1.Text = owner
                   box.OK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Answers the amounts dialog with a rating and OK; the rating then drives the price, for
    ''' example a Knowsoft at rating 2 costs 2 * 3000.
    ''' </summary>
    Private Shared Function Rating(ByVal value As Integer) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.amounts).rating.Value = value
                   DirectCast(f, Jackpoint.amounts).OK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' One helper serves both grade dialogs. Whichever of the cyber or bio grade lists is visible
    ''' receives the name, so "Alphaware" goes to the cyber list for Wired Reflexes and "Basic as
    ''' Cultured" to the bio list for Muscle Augmentation.
    ''' </summary>
    Private Shared Function Grade(ByVal name As String) As Action(Of Form)
        Return Sub(f)
                   Dim box = DirectCast(f, Jackpoint.bioGrade)
                   If box.cyberGradeComBox.Visible Then box.cyberGradeComBox.SelectedItem = name Else box.bioGradeComBox.SelectedItem = name
                   box.OK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Picks where the ware goes. "It's on its Own" installs it standalone; a host's name installs
    ''' it into that piece, as the eye and hand tests do.
    ''' </summary>
    Private Shared Function Install(ByVal host As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.installIntoCyber).installComBox.SelectedItem = host
                   DirectCast(f, Jackpoint.installIntoCyber).OK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' The same multiForm list serves both the weapon-focus weapon and the chemical for a Chemical
    ''' Gland.
    ''' </summary>
    Private Shared Function Choose(ByVal item As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.multiForm).weaponsForFocus.SelectedItem = item
                   DirectCast(f, Jackpoint.multiForm).ok.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' The answers exist only while the CyberComBox commit runs. Only dialogs raised by this
    ''' purchase receive them, and they are disposed before the next step.
    ''' </summary>
    Private Sub BuyWare(ByVal name As String, ParamArray answers() As Action(Of Form))
        Using New DialogAnswers(answers)
            Commit(form.CyberComBox, name)
        End Using
    End Sub

    ''' <summary>Opens the grid's tab and selects one row, as a user's click does: the row becomes the current one.</summary>
    Private Sub SelectRow(ByVal grid As DataGridView, ByVal row As Integer)
        ' The tab is selected first, as a user must. The cast throws if the grid is not placed
        ' directly on a TabPage.
        form.TabControl1.SelectedTab = DirectCast(grid.Parent, TabPage)
        ' Setting CurrentCell can itself change the selection. ClearSelection therefore runs after
        ' it, and the row is marked selected last, so exactly this row is both current and
        ' selected.
        grid.CurrentCell = grid.Rows(row).Cells(0)
        grid.ClearSelection()
        grid.Rows(row).Selected = True
    End Sub

    Private Sub SelectRow(ByVal grid As DataGridView, ByVal name As String)
        ' Array.IndexOf returns -1 for a name not in the grid, and Rows(-1) throws. Selecting by
        ' name therefore also fails the test when the expected row was never added.
        SelectRow(grid, Array.IndexOf(Names(grid), name))
    End Sub

    ''' <summary>Opens the button's tab, as a user must, and clicks the button.</summary>
    Private Sub Press(ByVal tab As Integer, ByVal button As Button)
        ' The index opens the tab that holds the button: 1 for credsticks, 5 for weapons, 6 for
        ' gear and ware, 7 for decks and vehicles, as the tests use them.
        form.TabControl1.SelectedIndex = tab
        button.PerformClick()
    End Sub

    Private Function Cell(ByVal grid As DataGridView, ByVal name As String, ByVal column As Integer) As Object
        ' Reads the first row with that name. A missing name gives index -1 and throws, as in
        ' SelectRow.
        Return grid.Rows(Array.IndexOf(Names(grid), name)).Cells(column).Value
    End Function

    ''' <summary>Reaction from the natural attributes: half of Quickness plus Intelligence.</summary>
    Private Function Reaction() As Integer
        ' Uses NumericUpDown values, which are Decimal; the sum is halved and floored. For
        ' example, Quickness 3 and Intelligence 4 give 7 / 2 = 3.5, which floors to 3.
        Return CInt(Math.Floor((form.quickNat.Value + form.intelNat.Value) / 2))
    End Function

    ' ---------------------------------------------------------------- Weapons

    <Fact>
    Public Sub BuyWeaponsPaysFromSelectedStick()
        Money(20000)
        Commit(form.personalWComBox, "Combat Knife")
        Commit(form.pistolWComBox, "Light Pistol")
        ' Rows appear in purchase order, and both prices come off the Resources stick: 20000 - 40
        ' - 350 = 19610.
        Assert.Equal({"Combat Knife", "Light Pistol"}, Names(form.WeaponsDataGrid))
        Assert.Equal(20000 - 40 - 350, Funds(0))
    End Sub

    <Fact>
    Public Sub AccessoryGoesUnderSelectedWeaponAndOnlyAccessoriesAreShaded()
        Money(20000)
        ' The pistol is bought after the machine gun, so the accessory can land in the middle of
        ' the grid rather than only at its end.
        Commit(form.MGWComBox, "Light Machine Gun")
        Commit(form.pistolWComBox, "Light Pistol")
        SelectRow(form.WeaponsDataGrid, "Light Machine Gun")
        Commit(form.WAComBox, "Laser Sight")
        ' The Laser Sight sits directly under the selected machine gun, ahead of the pistol bought
        ' before it.
        Assert.Equal({"Light Machine Gun", "Laser Sight", "Light Pistol"}, Names(form.WeaponsDataGrid))
        Assert.Equal({"Laser Sight"}, Shaded(form.WeaponsDataGrid))
        ' All three prices are paid: 20000 - 2500 - 350 - 200 = 16950.
        Assert.Equal(20000 - 2500 - 350 - 200, Funds(0))
    End Sub

    <Fact>
    Public Sub AccessoryWithNoWeaponSelectedCostsNothing()
        Money(20000)
        ' With no row selected there is no weapon to attach to.
        form.WeaponsDataGrid.ClearSelection()
        Using answers As New DialogAnswers()
            Commit(form.WAComBox, "Laser Sight")
            ' Exactly one dialog appears, the form's message for the missing weapon, and nothing
            ' is bought.
            Assert.Equal(1, answers.Seen.Count)
        End Using
        Assert.Empty(Names(form.WeaponsDataGrid))
        Assert.Equal(20000, Funds(0))
    End Sub

    <Fact>
    Public Sub RemoveWeaponRefundsIt()
        Money(20000)
        Commit(form.personalWComBox, "Combat Knife")
        Commit(form.pistolWComBox, "Light Pistol")
        SelectRow(form.WeaponsDataGrid, "Light Pistol")
        Press(5, form.removeWeapon)
        ' Only the selected pistol goes, and its 350 returns, leaving 20000 - 40 = 19960.
        Assert.Equal({"Combat Knife"}, Names(form.WeaponsDataGrid))
        Assert.Equal(20000 - 40, Funds(0))
        ' The last row is gone: the next weapon is the row selected for its accessory, and no blank row comes with it.
        Commit(form.pistolWComBox, "Light Pistol")
        Commit(form.WAComBox, "Laser Sight")
        ' The Laser Sight follows the new pistol, with no empty row between them.
        Assert.Equal({"Combat Knife", "Light Pistol", "Laser Sight"}, Names(form.WeaponsDataGrid))
    End Sub

    ''' <summary>Also the Street Index switch: the custom weapon's index 1.5 applies only while it is on.</summary>
    <Fact>
    Public Sub CustomWeaponIsListedAndBoughtAtItsStreetIndex()
        Money(20000)
        ' The newWeapon dialog is filled with a melee weapon costing 400 and a Street Index of
        ' 1.5. Pressing addWeapon inside the Using lets the answer reach the dialog.
        Using New DialogAnswers(Sub(f)
                                    Dim w = DirectCast(f, Jackpoint.newWeapon)
                                    w.newWeaponName.Text = "Shock Baton"
                                    w.newWeaponTypeComBox.SelectedItem = "Melee"
                                    w.newWeaponCost.Value = 400
                                    w.newWeaponSI.Value = 1.5D
                                    w.OK.PerformClick()
                                End Sub)
            Press(5, form.addWeapon)
        End Using
        ' The Street Index switch is turned off only after the custom weapon has been added, so
        ' that addition is priced with it on.
        form.SICheckBox.Checked = False
        Commit(form.personalWComBox, "Shock Baton")
        ' Adding the custom weapon already lists it once, and the commit lists it a second time.
        Assert.Equal({"Shock Baton", "Shock Baton"}, Names(form.WeaponsDataGrid))
        ' With the Street Index on, adding costs 400 * 1.5 = 600; the later buy with it off costs
        ' 400, so 20000 - 600 - 400 = 19000.
        Assert.Equal(20000 - 600 - 400, Funds(0))
    End Sub

    <Fact>
    Public Sub AvailabilitySwitchLetsRareItemsThrough()
        Money(200000)
        Using answers As New DialogAnswers()
            ' With availability checked, the launcher is refused with a single dialog, and nothing
            ' is listed or paid.
            Commit(form.CLWComBox, "Missile Launcher")
            Assert.Equal(1, answers.Seen.Count)
        End Using
        ' The same purchase goes through once the availability switch is off.
        form.availCheckBox.Checked = False
        Commit(form.CLWComBox, "Missile Launcher")
        Assert.Equal({"Missile Launcher"}, Names(form.WeaponsDataGrid))
        Assert.Equal(200000 - 8000, Funds(0))
    End Sub

    ' ---------------------------------------------------------------- Gear

    ''' <summary>Also: Cancel on the rating buys nothing.</summary>
    <Fact>
    Public Sub BuyGearWithRatingPaysForRating()
        Money(20000)
        ' Lined Coat needs no dialog; its 700 is paid directly.
        Commit(form.armorComBox, "Lined Coat")
        Using New DialogAnswers(Rating(3))
            ' Rating 3 is stored in gear column 2 and sets the 300 paid.
            Commit(form.survivalToolsComBox, "Medkit")
        End Using
        Using New DialogAnswers()
            ' The second Medkit's rating dialog is not answered, so no second row is added and
            ' nothing more is paid.
            Commit(form.survivalToolsComBox, "Medkit")
        End Using
        Assert.Equal({"Lined Coat", "Medkit"}, Names(form.gearDataGrid))
        Assert.Equal("3", Cell(form.gearDataGrid, "Medkit", 2))
        Assert.Equal(20000 - 700 - 300, Funds(0))
    End Sub

    <Fact>
    Public Sub RemoveGearRefundsIt()
        Money(20000)
        Commit(form.armorComBox, "Lined Coat")
        Using New DialogAnswers(Rating(3))
            Commit(form.survivalToolsComBox, "Medkit")
        End Using
        SelectRow(form.gearDataGrid, "Medkit")
        ' Removing the selected Medkit returns its 300 to the Resources stick, and the coat stays.
        Press(6, form.removeGear)
        Assert.Equal({"Lined Coat"}, Names(form.gearDataGrid))
        Assert.Equal(20000 - 700, Funds(0))
    End Sub

    <Fact>
    Public Sub JukeboxPortsComeFromNumberOfPorts()
        Money(20000)
        Using New DialogAnswers(Sub(f)
                                    ' maxTotal 4 becomes the jukebox's port count, shown as rating
                                    ' "4" in column 2 and as "Number of Ports: 4" in column 7; the
                                    ' price is 320 either way.
                                    DirectCast(f, Jackpoint.amounts).maxTotal.Value = 4
                                    DirectCast(f, Jackpoint.amounts).maxRating.Value = 100
                                    DirectCast(f, Jackpoint.amounts).OK.PerformClick()
                                End Sub)
            Commit(form.riggingComBox, "Skillsoft Jukebox")
        End Using
        Assert.Equal({"4", "Number of Ports: 4"}, {Cell(form.gearDataGrid, "Skillsoft Jukebox", 2), Cell(form.gearDataGrid, "Skillsoft Jukebox", 7)})
        Assert.Equal(20000 - 320, Funds(0))
    End Sub

    <Fact>
    Public Sub WeaponFocusListsMeleeWeaponsAndGoesWithItsGear()
        Money(1000000)
        Dim offered As String() = Nothing
        Using New DialogAnswers(Rating(2), Sub(f)
                                               ' The offered list is captured before choosing. It
                                               ' holds only Combat Knife, even though no weapon was
                                               ' bought first.
                                               offered = DirectCast(f, Jackpoint.multiForm).weaponsForFocus.Items.Cast(Of String)().ToArray()
                                               Choose("Combat Knife")(f)
                                           End Sub)
            Commit(form.magicGearComBox, "Focus, Weapon")
        End Using
        Assert.Equal({"Combat Knife"}, offered)
        ' The focus adds its own weapon entry named after the chosen weapon.
        Assert.Equal({"Combat Knife - Weapon Focus"}, Names(form.WeaponsDataGrid))
        ' The rating-2 focus costs 100000 + 2 * 90000 = 280000, leaving 720000.
        Assert.Equal(1000000 - 100000 - 2 * 90000, Funds(0))
        SelectRow(form.gearDataGrid, "Focus, Weapon")
        ' Removing the focus gear also removes its weapon entry and refunds all 280000, bringing
        ' the balance back to 1000000.
        Press(6, form.removeGear)
        Assert.Empty(Names(form.gearDataGrid))
        Assert.Empty(Names(form.WeaponsDataGrid))
        Assert.Equal(1000000, Funds(0))
    End Sub

    <Fact>
    Public Sub SkillsoftBringsItsSkillAndTakesItAway()
        Money(20000)
        Dim skill As String = Nothing
        Using New DialogAnswers(Rating(2), Sub(f)
                                               Dim picker = DirectCast(f, Jackpoint.pickASkill)
                                               ' Whatever skill the picker has selected is kept,
                                               ' then confirmed with OK, so the test does not
                                               ' depend on which skill comes first in the list.
                                               skill = picker.EFSkillComBox.SelectedItem
                                               picker.OK.PerformClick()
                                           End Sub)
            Commit(form.riggingComBox, "Knowsoft")
        End Using
        Assert.Equal(skill, Cell(form.gearDataGrid, "Knowsoft", 7))
        Dim row = DirectCast(form.skillsDataGrid.DataSource, DataTable).Rows(0)
        ' The skills table gets one row: the skill, its source "Knowsoft", rating "2" and an empty
        ' column 4. The gear's column 7 names the same skill.
        Assert.Equal({skill, "Knowsoft", "2", ""}, {row(0), row(1), row(2), row(4)})
        Assert.Equal(20000 - 2 * 3000, Funds(0))
        SelectRow(form.gearDataGrid, "Knowsoft")
        Press(6, form.removeGear)
        ' Removing the gear deletes the skill row as well and refunds the 2 * 3000.
        Assert.Empty(DirectCast(form.skillsDataGrid.DataSource, DataTable).Rows)
        Assert.Equal(20000, Funds(0))
    End Sub

    <Fact>
    Public Sub CustomGearIsListedAndBought()
        Money(20000)
        Using New DialogAnswers(Sub(f)
                                    Dim g = DirectCast(f, Jackpoint.newEquipment)
                                    g.newGearName.Text = "Rope Ladder"
                                    g.newGearType.SelectedItem = "Miscellaneous"
                                    g.newGearCost.Value = 250
                                    g.OK.PerformClick()
                                End Sub)
            ' The newEquipment dialog is answered while addGear runs. The custom item then appears
            ' in the Miscellaneous list, is listed in the gear grid and is charged its 250.
            Press(6, form.addGear)
        End Using
        Assert.Contains("Rope Ladder", form.miscGearComBox.Items.Cast(Of String)())
        Assert.Equal({"Rope Ladder"}, Names(form.gearDataGrid))
        Assert.Equal(20000 - 250, Funds(0))
    End Sub

    ' ---------------------------------------------------------------- Credsticks

    <Fact>
    Public Sub CredstickIsLoadedFromThePayingStick()
        Money(20000)
        Using New DialogAnswers(Amount(3000))
            ' The Silver stick is loaded with 3000 taken from Resources. It goes into the
            ' credstick grid, not the gear grid, and its own price does not reduce the 17000 left.
            Commit(form.miscGearComBox, "Credstick, Silver")
        End Using
        Assert.Equal({"Resources", "Credstick, Silver"}, Names(form.credstickDataGrid))
        Assert.Equal({17000, 3000}, {Funds(0), Funds(1)})
        Assert.Empty(Names(form.gearDataGrid))
    End Sub

    <Fact>
    Public Sub ForgedCredstickCarriesTheTypedNameAndCostsItsPriceToo()
        Money(20000)
        Using New DialogAnswers(Amount(500, "Jane Doe"))
            Commit(form.miscGearComBox, "Credstick, Forgery Rating 1")
        End Using
        ' The typed owner name appears in column 1 of the new stick's row.
        Assert.Equal("Jane Doe", form.credstickDataGrid.Rows(1).Cells(1).Value)
        ' The forgery costs its 1000 price on top of the 500 loaded: 20000 - 500 - 1000 = 18500
        ' left, 500 on the new stick.
        Assert.Equal({20000 - 500 - 1000, 500}, {Funds(0), Funds(1)})
    End Sub

    <Fact>
    Public Sub SelectedStickPaysAndKeepsWhatWasSpent()
        Money(20000)
        Using New DialogAnswers(Amount(5000))
            Commit(form.miscGearComBox, "Credstick")
        End Using
        ' Payment always comes from the selected stick. Knife 1 is paid by the new stick (5000 to
        ' 4960), knife 2 by Resources (15000 to 14960), knife 3 by the new stick again (4960 to
        ' 4920).
        SelectRow(form.credstickDataGrid, 1)
        Commit(form.personalWComBox, "Combat Knife")
        SelectRow(form.credstickDataGrid, 0)
        Commit(form.personalWComBox, "Combat Knife")
        SelectRow(form.credstickDataGrid, 1)
        Commit(form.personalWComBox, "Combat Knife")
        Assert.Equal({14960, 4920}, {Funds(0), Funds(1)})
    End Sub

    <Fact>
    Public Sub RemoveCredstickTakesOnlyThatStickAndRefundsTheNextOne()
        Money(20000)
        Using New DialogAnswers(Amount(2000))
            Commit(form.miscGearComBox, "Credstick")
        End Using
        ' Resources is reselected so it pays for the forgery, and the forged stick is appended as
        ' row 2.
        SelectRow(form.credstickDataGrid, 0)
        Using New DialogAnswers(Amount(1000, "Jane Doe"))
            Commit(form.miscGearComBox, "Credstick, Forgery Rating 1")
        End Using
        SelectRow(form.credstickDataGrid, 1)
        ' Removing the plain stick in row 1 passes its 2000 to the forged stick now in row 1 (1000
        ' + 2000 = 3000). Resources stays at 20000 - 2000 - 1000 - 1000 = 16000.
        Press(1, form.removeCredstick)
        Assert.Equal({"Resources", "Credstick, Forgery Rating 1"}, Names(form.credstickDataGrid))
        Assert.Equal({20000 - 2000 - 1000 - 1000, 1000 + 2000}, {Funds(0), Funds(1)})
        SelectRow(form.credstickDataGrid, 1)
        ' Removing the forgery as well returns its 3000 balance and its 1000 price, restoring the
        ' full 20000.
        Press(1, form.removeCredstick)
        Assert.Equal({"Resources"}, Names(form.credstickDataGrid))
        Assert.Equal(20000, Funds(0))
        ' The resources stick is not one that was bought: it stays, and still pays.
        Using New DialogAnswers()
            ' Pressing remove with only Resources left removes nothing, and the knife bought
            ' afterwards is still paid from it.
            Press(1, form.removeCredstick)
            Commit(form.personalWComBox, "Combat Knife")
        End Using
        Assert.Equal({"Resources"}, Names(form.credstickDataGrid))
        Assert.Equal(20000 - 40, Funds(0))
    End Sub

    <Fact>
    Public Sub ForgedStickRatedThirteenOrMoreCanBeRemoved()
        Money(200000)
        ' Availability is switched off before the purchase, so a rating of 13 is not refused and
        ' only the removal is tested.
        form.availCheckBox.Checked = False
        ' The rating dialog comes first for this stick, then the amount and owner.
        Using New DialogAnswers(Rating(13), Amount(1000, "Jane Doe"))
            Commit(form.miscGearComBox, "Credstick, Forgery Rating 13+")
        End Using
        SelectRow(form.credstickDataGrid, 1)
        Press(1, form.removeCredstick)
        Assert.Equal({"Resources"}, Names(form.credstickDataGrid))
    End Sub

    <Fact>
    Public Sub CancelledCredstickAmountBuysNothing()
        Money(20000)
        ' Cancelling the amount dialog leaves the credstick grid, the gear grid and the balance
        ' untouched.
        Using New DialogAnswers(DialogAnswers.Press(DialogResult.Cancel))
            Commit(form.miscGearComBox, "Credstick")
        End Using
        Assert.Equal({"Resources"}, Names(form.credstickDataGrid))
        Assert.Empty(Names(form.gearDataGrid))
        Assert.Equal(20000, Funds(0))
    End Sub

    ' ---------------------------------------------------------------- Cyberware, bioware, nanoware

    <Fact>
    Public Sub CyberwareChargesGradePriceEssenceAndRaisesAttributes()
        Money(200000)
        ' Grade and Install answer the two dialogs in the order the purchase raises them.
        BuyWare("Wired Reflexes, Level 1", Grade("Alphaware"), Install("It's on its Own"))
        BuyWare("Bone Lacing, Plastic", Grade("Standard"), Install("It's on its Own"))
        Assert.Equal({"Wired Reflexes, Level 1", "Bone Lacing, Plastic"}, Names(form.cyberDataGrid))
        ' The prices are charged at their grades: 200000 - 20000 - 10000 = 170000.
        Assert.Equal(200000 - 20000 - 10000, Funds(0))
        ' Essence falls by both costs, 6 - 0.24 - 0.3 = 5.46. The comparison is held to 6 decimal
        ' places, which absorbs floating-point rounding.
        Assert.Equal(6 - 0.24 - 0.3, CDbl(form.essence.Text), 6)
        ' Wired Reflexes add 2 to Reaction, and Bone Lacing adds 1 to Body, taking the natural 4
        ' to 5.
        Assert.Equal({Reaction() + 2, form.bodyNat.Value + 1}, {CInt(form.ReactAug.Text), CInt(form.BodAug.Text)})
        Assert.Equal({"Bone Lacing Armor"}, Names(form.gearDataGrid))
        ' The armor row that Bone Lacing adds to the gear table has a value in every column.
        Assert.False(DirectCast(form.gearDataGrid.DataSource, DataTable).Rows(0).ItemArray.Any(Function(v) IsDBNull(v)))
    End Sub

    <Fact>
    Public Sub BiowareChargesGradePriceAndBioIndex()
        Money(200000)
        ' Bioware needs no Install answer; only the grade is asked for.
        BuyWare("Muscle Augmentation, Level 1", Grade("Basic as Cultured"))
        Assert.Equal(200000 - 40000, Funds(0))
        ' The bioware is recorded in the Bio Index (0.15) and raises Strength by 1.
        Assert.Equal(0.15, CDbl(form.bioIndex.Text), 6)
        Assert.Equal(form.strNat.Value + 1, CInt(form.StrAug.Text))
    End Sub

    <Fact>
    Public Sub RemoveWareRefundsWhatWasPaidAtItsGradeAndRating()
        Money(200000)
        BuyWare("Wired Reflexes, Level 1", Grade("Alphaware"), Install("It's on its Own"))
        ' The rating dialog comes before the grade dialog for this ware.
        BuyWare("Tracheal Filter", Rating(2), Grade("Default"))
        Assert.Equal(200000 - 20000 - 2000, Funds(0))
        ' The Bio Index of 0.4 comes only from the Tracheal Filter, since Wired Reflexes is
        ' cyberware.
        Assert.Equal(0.4, CDbl(form.bioIndex.Text), 6)
        For Each ware In {"Wired Reflexes, Level 1", "Tracheal Filter"}
            SelectRow(form.cyberDataGrid, ware)
            ' Each ware is selected by name before removal, because row positions shift once the
            ' first one is gone.
            Press(6, form.removeCyberware)
        Next
        Assert.Empty(Names(form.cyberDataGrid))
        Assert.Equal(200000, Funds(0))
        ' The Bio Index is rounded before comparing, because subtracting back to zero can leave a
        ' tiny floating remainder. Essence is fully restored to 6.
        Assert.Equal({6.0, 0.0}, {CDbl(form.essence.Text), Math.Round(CDbl(form.bioIndex.Text), 6)})
    End Sub

    <Fact>
    Public Sub TrachealFilterAboveHalfNaturalBodyIsRefused()
        Money(200000)
        Using answers As New DialogAnswers(Rating(3))
            ' Rating 3 is more than half of natural Body 4. Two dialogs appear, the rating and
            ' then a refusal, and nothing is bought.
            Commit(form.CyberComBox, "Tracheal Filter")
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.Empty(Names(form.cyberDataGrid))
        Assert.Equal(200000, Funds(0))
    End Sub

    <Fact>
    Public Sub ChemicalGlandIsChargedWithItsChemical()
        Money(200000)
        BuyWare("Chemical Gland", Grade("Default"), Choose("Acid, 1 Dose"))
        Assert.Equal({"Chemical Gland - Acid, 1 Dose"}, Names(form.cyberDataGrid))
        ' The gland's 10000 and the charge for its chemical, 100 * 20, are paid together, and
        ' removal returns both.
        Assert.Equal(200000 - 10000 - 100 * 20, Funds(0))
        SelectRow(form.cyberDataGrid, 0)
        Press(6, form.removeCyberware)
        Assert.Equal(200000, Funds(0))
    End Sub

    <Fact>
    Public Sub WareInstalledInAnEyeUsesItsAllowanceAndLeavesItFree()
        Money(200000)
        BuyWare("Eye, Cyber Replacement - Left", Grade("Standard"), Install("It's on its Own"))
        ' The Eye Dart goes into the left eye and also appears in the weapons grid.
        BuyWare("Eye Dart", Grade("Standard"), Install("Eye, Cyber Replacement - Left"))
        Assert.Equal({"Eye, Cyber Replacement - Left", "Eye Dart"}, Names(form.cyberDataGrid))
        Assert.Equal({"Eye Dart"}, Names(form.WeaponsDataGrid))
        ' Only the eye costs essence (6 - 0.2 = 5.8), so the dart uses the eye's allowance.
        ' Removing the dart leaves 5.8 and clears its weapon entry.
        Assert.Equal(5.8, CDbl(form.essence.Text), 6)
        SelectRow(form.cyberDataGrid, "Eye Dart")
        Press(6, form.removeCyberware)
        Assert.Empty(Names(form.WeaponsDataGrid))
        Assert.Equal(5.8, CDbl(form.essence.Text), 6)
    End Sub

    <Fact>
    Public Sub EyeDartCountsAsAnEyeModification()
        Money(200000)
        BuyWare("Eye Dart", Grade("Standard"), Install("It's on its Own"))
        Using answers As New DialogAnswers()
            ' While the dart is installed, Cat's Eyes is refused with one dialog. The reverse
            ' check follows, once the dart is removed and Cat's Eyes is bought.
            Commit(form.CyberComBox, "Cat's Eyes")
            Assert.Equal(1, answers.Seen.Count)
        End Using
        SelectRow(form.cyberDataGrid, "Eye Dart")
        Press(6, form.removeCyberware)
        BuyWare("Cat's Eyes", Grade("Default"))
        Using answers As New DialogAnswers()
            Commit(form.CyberComBox, "Eye Dart")
            Assert.Equal(1, answers.Seen.Count)
        End Using
        Assert.Equal({"Cat's Eyes"}, Names(form.cyberDataGrid))
    End Sub

    <Fact>
    Public Sub WareWithNoEcuFigureGoesIntoARightSyntheticHand()
        Money(200000)
        BuyWare("Hand, Cyber-Synthetic, Right", Grade("Standard"), Install("It's on its Own"))
        ' The ecuEssence dialog supplies typed ECU and essence figures for ware that has none.
        BuyWare("Cyber Taser", Grade("Standard"), Install("Hand, Cyber-Synthetic, Right"), Sub(f)
                                                                                                   DirectCast(f, Jackpoint.ecuEssence).newCyberECU.Text = "3"
                                                                                                   DirectCast(f, Jackpoint.ecuEssence).newCyberEssence.Text = "0.1"
                                                                                                   DirectCast(f, Jackpoint.ecuEssence).OK.PerformClick()
                                                                                               End Sub)
        Assert.Equal({"Hand, Cyber-Synthetic, Right", "Cyber Taser"}, Names(form.cyberDataGrid))
        ' The hand's ECU column drops by the taser's 3, from 4 to 1.
        Assert.Equal("1", CStr(Cell(form.cyberDataGrid, "Hand, Cyber-Synthetic, Right", 3)))
        Assert.Equal({"Cyber Taser"}, Names(form.WeaponsDataGrid))
        ' The taser's typed 0.1 essence is charged on top of the hand's 0.25, giving 5.65.
        Assert.Equal(6 - 0.25 - 0.1, CDbl(form.essence.Text), 6)
    End Sub

    <Fact>
    Public Sub WareThatDoesNotFitItsHostsEcuCostsNothing()
        Money(200000)
        BuyWare("Hand, Cyber-Synthetic, Right", Grade("Standard"), Install("It's on its Own"))
        BuyWare("Spur, Retractable", Grade("Standard"), Install("Hand, Cyber-Synthetic, Right"), Sub(f)
                                                                                                        ' An ECU of 5 is more than the hand's 4.
                                                                                                        DirectCast(f, Jackpoint.ecuEssence).newCyberECU.Text = "5"
                                                                                                        DirectCast(f, Jackpoint.ecuEssence).newCyberEssence.Text = "0.05"
                                                                                                        DirectCast(f, Jackpoint.ecuEssence).OK.PerformClick()
                                                                                                    End Sub)
        ' The spur is not listed, and only the hand's 30000 and 0.25 essence are charged.
        Assert.Equal({"Hand, Cyber-Synthetic, Right"}, Names(form.cyberDataGrid))
        Assert.Equal(200000 - 30000, Funds(0))
        Assert.Equal(6 - 0.25, CDbl(form.essence.Text), 6)
    End Sub

    <Fact>
    Public Sub HandRazorsTakeTheirHostsEcuAndGiveItBackWhenRemoved()
        Money(200000)
        BuyWare("Hand, Cyber-Synthetic, Right", Grade("Standard"), Install("It's on its Own"))
        BuyWare("Hand Razors", Grade("Standard"), Install("Hand, Cyber-Synthetic, Right"))
        ' Hand Razors take all 4 of the host's ECU. Removing them gives the full 4 back.
        Assert.Equal("0", CStr(Cell(form.cyberDataGrid, "Hand, Cyber-Synthetic, Right", 3)))
        SelectRow(form.cyberDataGrid, "Hand Razors")
        Press(6, form.removeCyberware)
        Assert.Equal("4", CStr(Cell(form.cyberDataGrid, "Hand, Cyber-Synthetic, Right", 3)))
    End Sub

    <Fact>
    Public Sub CyberdeckImplantBringsItsDeckAndTakesItAway()
        Money(200000)
        BuyWare("Allegiance Sigma", Grade("Standard"), Install("It's on its Own"))
        ' The implanted deck appears in the cyberdeck grid with a "(Cyber)" suffix. Removing the
        ' ware removes the deck and refunds the 90000.
        Assert.Equal({"Allegiance Sigma (Cyber)"}, Names(form.cyberdeckDataGrid))
        Assert.Equal(200000 - 90000, Funds(0))
        SelectRow(form.cyberDataGrid, 0)
        Press(6, form.removeCyberware)
        Assert.Empty(Names(form.cyberdeckDataGrid))
        Assert.Equal(200000, Funds(0))
    End Sub

    <Fact>
    Public Sub RemovedAugmentationsNoLongerBlockOrCount()
        Money(1000000)
        ' Each augmentation is bought and removed straight away. Later purchases must not be
        ' blocked or changed by these removed entries.
        For Each ware In {"Muscle Augmentation, Level 1", "Enhanced Articulation"}
            BuyWare(ware, Grade("Default"))
            SelectRow(form.cyberDataGrid, ware)
            Press(6, form.removeCyberware)
        Next
        For Each ware In {"Muscle Replacement, Rating 1", "Full Leg, Cyber-Obvious, Left", "Full Leg, Cyber-Obvious, Right"}
            BuyWare(ware, Grade("Standard"), Install("It's on its Own"))
        Next
        ' Enhanced Articulation is bought again after the muscle replacement and legs. The
        ' SelectRow by name that follows throws if the purchase was refused.
        BuyWare("Enhanced Articulation", Grade("Default"))
        SelectRow(form.cyberDataGrid, "Enhanced Articulation")
        Press(6, form.removeCyberware)
        Assert.Equal({"Muscle Replacement, Rating 1", "Full Leg, Cyber-Obvious, Left", "Full Leg, Cyber-Obvious, Right"}, Names(form.cyberDataGrid))
        ' Once it is removed too, Reaction is back to the natural value.
        Assert.Equal(Reaction(), CInt(form.ReactAug.Text))
    End Sub

    <Fact>
    Public Sub CustomWareIsListedAndBoughtAndItsRatingMeetsAvailability()
        Money(200000)
        ' Answers are given in dialog order: the newWare definition (multi-rated, 500 per rating),
        ' then rating 6, the grade and the install target. Together they define and buy the ware
        ' in one press.
        Using New DialogAnswers(Sub(f)
                                    Dim w = DirectCast(f, Jackpoint.newWare)
                                    w.newCyberName.Text = "Rigger Decryption Module"
                                    w.essCost.Value = 0.2D
                                    w.cost.Value = 500
                                    w.multiRating.SelectedItem = "Yes"
                                    w.rating.Value = 1
                                    w.OK.PerformClick()
                                End Sub, Rating(6), Grade("Standard"), Install("It's on its Own"))
            Press(6, form.addCyberware)
        End Using
        Assert.Contains("Rigger Decryption Module", form.CyberComBox.Items.Cast(Of String)())
        Assert.Equal({"Rigger Decryption Module"}, Names(form.cyberDataGrid))
        ' 500 per rating at rating 6 costs 3000.
        Assert.Equal(200000 - 500 * 6, Funds(0))
        Using answers As New DialogAnswers(Rating(7))
            Commit(form.CyberComBox, "Rigger Decryption Module")
            ' Rating 7 brings a refusal after the rating dialog, so two dialogs appear and the
            ' grid still holds a single entry.
            Assert.Equal(2, answers.Seen.Count)
        End Using
        Assert.Single(Names(form.cyberDataGrid))
    End Sub

    ' ---------------------------------------------------------------- Cyberdecks and vehicles

    <Fact>
    Public Sub BuyDecksAndRemoveOne()
        Money(200000)
        Commit(form.deckingComBox, "Allegiance Sigma")
        Commit(form.deckingComBox, "Sony CTY-360-D")
        Assert.Equal({"Allegiance Sigma", "Sony CTY-360-D"}, Names(form.cyberdeckDataGrid))
        SelectRow(form.cyberdeckDataGrid, "Sony CTY-360-D")
        Press(7, form.removeDeck)
        Assert.Equal({"Allegiance Sigma"}, Names(form.cyberdeckDataGrid))
        ' After the Sony deck is removed, the balance reflects only the Allegiance Sigma's price,
        ' 45000.
        Assert.Equal(200000 - 45000, Funds(0))
    End Sub

    <Fact>
    Public Sub CustomDeckIsListedAndBought()
        Money(200000)
        Using New DialogAnswers(Sub(f)
                                    Dim d = DirectCast(f, Jackpoint.newDeck)
                                    d.newDeckName.Text = "Homebrew Deck"
                                    ' All six numeric fields of the new deck are set to 2; only
                                    ' the name and cost vary.
                                    For Each box In {d.rating, d.hardening, d.activeMem, d.storageMem, d.IOSpeed, d.availNumBox}
                                        box.Value = 2
                                    Next
                                    d.cost.Value = 30000
                                    d.OK.PerformClick()
                                End Sub)
            Press(7, form.addDeck)
        End Using
        Assert.Contains("Homebrew Deck", form.deckingComBox.Items.Cast(Of String)())
        Assert.Equal({"Homebrew Deck"}, Names(form.cyberdeckDataGrid))
        Assert.Equal(200000 - 30000, Funds(0))
    End Sub

    <Fact>
    Public Sub BuyVehiclesAndRemoveOne()
        Money(200000)
        Commit(form.carsComBox, "Compact Sedan")
        Commit(form.dronesComBox, "Quadrotor Drone")
        Assert.Equal({"Compact Sedan", "Quadrotor Drone"}, Names(form.vehiclesDataGrid))
        SelectRow(form.vehiclesDataGrid, "Compact Sedan")
        Press(7, form.removeVehicle)
        Assert.Equal({"Quadrotor Drone"}, Names(form.vehiclesDataGrid))
        ' Removing the sedan leaves only the drone's 5000 charged.
        Assert.Equal(200000 - 5000, Funds(0))
    End Sub

    <Fact>
    Public Sub CustomVehicleIsListedAndBought()
        Money(200000)
        Using New DialogAnswers(Sub(f)
                                    Dim v = DirectCast(f, Jackpoint.newVehicle)
                                    v.newVehicleName.Text = "Scrap Buggy"
                                    v.handel.Text = "4/6"
                                    v.Type.SelectedItem = "Car"
                                    For Each box In {v.speed, v.accel, v.body, v.sig}
                                        box.Value = 2
                                    Next
                                    ' Speed is first set to 2 by the loop and then typed as "160".
                                    ' The grid's column 2 shows "160", so the typed text is what
                                    ' gets stored.
                                    v.speed.Text = "160"
                                    v.cost.Value = 8000
                                    v.OK.PerformClick()
                                End Sub)
            Press(7, form.addVehicle)
        End Using
        Assert.Contains("Scrap Buggy", form.carsComBox.Items.Cast(Of String)())
        Assert.Equal({"Scrap Buggy"}, Names(form.vehiclesDataGrid))
        Assert.Equal("160", CStr(Cell(form.vehiclesDataGrid, "Scrap Buggy", 2)))
        Assert.Equal(200000 - 8000, Funds(0))
    End Sub
End Class
