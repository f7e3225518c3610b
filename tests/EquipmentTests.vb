''' <summary>
''' The character form's Weapons, Gear I, Gear II and Personal Info 2 jobs: weapons, gear, credsticks, 'ware, decks and
''' vehicles, bought, paid for from the selected credstick and removed through the form's own handlers.
''' </summary>
Public Class EquipmentTests
    Implements IDisposable

    Private ReadOnly menu As Jackpoint.menuOne
    Private ReadOnly form As Jackpoint.characterUpdater

    Public Sub New()
        menu = Program.Menu()
        menu.Show()
        form = Forms.characterUpdater
        form.Show()
        ' What the race handler gives a human.
        form.essence.Text = "6"
        form.bodyNat.Value = 4
        For Each page In {1, 5, 6, 7}
            form.TabControl1.SelectedIndex = page
        Next
        For Each grid In {form.credstickDataGrid, form.WeaponsDataGrid, form.gearDataGrid, form.cyberDataGrid, form.cyberdeckDataGrid, form.vehiclesDataGrid}
            ShowRowsAsOnWindows(grid)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        menu.Close()
    End Sub

    ''' <summary>
    ''' Mono's DataGridView moves its current cell into the blank new row when its list's position goes from -1 to 0,
    ''' and so adds a pending row to the list before the first real row is shown (Windows does not). Without that
    ''' reaction the grid lists its table's rows as on Windows.
    ''' </summary>
    Private Shared Sub ShowRowsAsOnWindows(ByVal grid As DataGridView)
        Dim handler = GetType(DataGridView).GetMethod("OnListPositionChanged", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If handler Is Nothing Then Return
        Dim list = DirectCast(grid.BindingContext(grid.DataSource, grid.DataMember), CurrencyManager)
        RemoveHandler list.PositionChanged, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), grid, handler), EventHandler)
    End Sub

    ''' <summary>Picks an item from a drop-down as a user does, which commits the choice.</summary>
    Private Shared Sub Pick(ByVal box As ComboBox, ByVal item As String)
        box.SelectedItem = item
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>Gives the character a stick with money on it and selects it to pay, as the resources handler does.</summary>
    Private Sub GiveStick(ByVal funds As Integer)
        DirectCast(form.credstickDataGrid.DataSource, DataTable).Rows.Add("Credstick", "Personal", funds, "")
        SelectRow(form.credstickDataGrid, form.credstickDataGrid.Rows.Count - 2)
    End Sub

    Private Function Funds(ByVal row As Integer) As Integer
        Return CInt(form.credstickDataGrid.Rows(row).Cells(2).Value)
    End Function

    Private Shared Function Names(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    Private Shared Function Shaded(ByVal grid As DataGridView) As String()
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.DefaultCellStyle.BackColor = Drawing.Color.LightGray).Select(Function(r) CStr(r.Cells(0).Value)).ToArray()
    End Function

    Private Shared Function Catalogue(ByVal table As DataTable, ByVal name As String, ByVal column As Integer) As Double
        Return CDbl(table.Select("name = '" & name.Replace("'", "''") & "'")(0)(column))
    End Function

    Private Shared Function Amount(ByVal funds As Integer, Optional ByVal owner As String = "") As Action(Of Form)
        Return Sub(f)
                   Dim box = DirectCast(f, Jackpoint.credstickAmount)
                   box.NumericUpDown1.Value = funds
                   box.TextBox1.Text = owner
                   box.OK.PerformClick()
               End Sub
    End Function

    Private Shared Function Rating(ByVal value As Integer) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.amounts).rating.Value = value
                   DirectCast(f, Jackpoint.amounts).OK.PerformClick()
               End Sub
    End Function

    Private Shared Function Grade(ByVal name As String) As Action(Of Form)
        Return Sub(f)
                   Dim box = DirectCast(f, Jackpoint.bioGrade)
                   If box.cyberGradeComBox.Visible Then box.cyberGradeComBox.SelectedItem = name Else box.bioGradeComBox.SelectedItem = name
                   box.OK.PerformClick()
               End Sub
    End Function

    Private Shared Function Install(ByVal host As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.installIntoCyber).installComBox.SelectedItem = host
                   DirectCast(f, Jackpoint.installIntoCyber).OK.PerformClick()
               End Sub
    End Function

    Private Shared Function Choose(ByVal item As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.multiForm).weaponsForFocus.SelectedItem = item
                   DirectCast(f, Jackpoint.multiForm).ok.PerformClick()
               End Sub
    End Function

    Private Sub BuyWare(ByVal name As String, ParamArray answers() As Action(Of Form))
        Using New DialogAnswers(answers)
            Pick(form.CyberComBox, name)
        End Using
    End Sub

    ''' <summary>Selects one row as a user's click does.</summary>
    Private Shared Sub SelectRow(ByVal grid As DataGridView, ByVal row As Integer)
        grid.ClearSelection()
        grid.Rows(row).Selected = True
    End Sub

    Private Shared Sub SelectRow(ByVal grid As DataGridView, ByVal name As String)
        SelectRow(grid, Array.IndexOf(Names(grid), name))
    End Sub

    ' ---------------------------------------------------------------- Weapons

    <Fact>
    Public Sub BuyWeaponsPaysFromSelectedStick()
        GiveStick(10000)
        Pick(form.personalWComBox, "Club")
        Pick(form.pistolWComBox, "Light Pistol")
        Assert.Equal({"Club", "Light Pistol"}, Names(form.WeaponsDataGrid))
        Assert.Equal(10000 - 100 - 750, Funds(0))
    End Sub

    <Fact>
    Public Sub AccessoryGoesUnderSelectedWeaponAndOnlyAccessoriesAreShaded()
        GiveStick(10000)
        Pick(form.personalWComBox, "Club")
        Pick(form.pistolWComBox, "Light Pistol")
        SelectRow(form.WeaponsDataGrid, "Club")
        Pick(form.WAComBox, "Laser Sight")
        Assert.Equal({"Club", "Laser Sight", "Light Pistol"}, Names(form.WeaponsDataGrid))
        Assert.Equal({"Laser Sight"}, Shaded(form.WeaponsDataGrid))
    End Sub

    <Fact>
    Public Sub AccessoryWithNoWeaponSelectedCostsNothing()
        GiveStick(10000)
        form.WeaponsDataGrid.ClearSelection()
        Using answers As New DialogAnswers()
            Pick(form.WAComBox, "Laser Sight")
            Assert.Equal(1, answers.Seen.Count)
        End Using
        Assert.Empty(Names(form.WeaponsDataGrid))
        Assert.Equal(10000, Funds(0))
    End Sub

    <Fact>
    Public Sub RemoveWeaponRefundsIt()
        GiveStick(10000)
        Pick(form.personalWComBox, "Club")
        Pick(form.pistolWComBox, "Light Pistol")
        SelectRow(form.WeaponsDataGrid, "Light Pistol")
        form.TabControl1.SelectedIndex = 5
        form.removeWeapon.PerformClick()
        Assert.Equal({"Club"}, Names(form.WeaponsDataGrid))
        Assert.Equal(10000 - 100, Funds(0))
    End Sub

    <Fact>
    Public Sub CustomWeaponIsListedAndBought()
        GiveStick(10000)
        Using New DialogAnswers(Sub(f)
                                    Dim w = DirectCast(f, Jackpoint.newWeapon)
                                    w.newWeaponName.Text = "Shock Baton"
                                    w.newWeaponTypeComBox.SelectedItem = "Melee"
                                    w.newWeaponCost.Value = 400
                                    w.OK.PerformClick()
                                End Sub)
            form.TabControl1.SelectedIndex = 5
            form.addWeapon.PerformClick()
        End Using
        Assert.Contains("Shock Baton", form.personalWComBox.Items.Cast(Of String)())
        Assert.Equal({"Shock Baton"}, Names(form.WeaponsDataGrid))
        Assert.Equal(10000 - 400, Funds(0))
    End Sub

    ' ---------------------------------------------------------------- Settings

    <Fact>
    Public Sub AvailabilityAndStreetIndexSwitchesApply()
        GiveStick(100000)
        Using answers As New DialogAnswers()
            Pick(form.CLWComBox, "Assault Cannon")
            Assert.Equal(1, answers.Seen.Count)
        End Using
        form.availCheckBox.Checked = False
        form.SICheckBox.Checked = False
        Pick(form.CLWComBox, "Assault Cannon")
        Pick(form.pistolWComBox, "Light Pistol")
        Assert.Equal({"Assault Cannon", "Light Pistol"}, Names(form.WeaponsDataGrid))
        Assert.Equal(100000 - 7000 - 500, Funds(0))
    End Sub
    ' ---------------------------------------------------------------- Gear

    <Fact>
    Public Sub BuyGearWithRatingPaysForRating()
        GiveStick(10000)
        Pick(form.armorComBox, "Armor Vest")
        Using New DialogAnswers(Rating(3))
            Pick(form.miscGearComBox, "Medkit")
        End Using
        Assert.Equal({"Armor Vest", "Medkit"}, Names(form.gearDataGrid))
        Assert.Equal("3", form.gearDataGrid.Rows(1).Cells(2).Value)
        Assert.Equal(10000 - 100 - 600, Funds(0))
    End Sub

    <Fact>
    Public Sub RemoveGearRefundsIt()
        GiveStick(10000)
        Pick(form.armorComBox, "Armor Vest")
        Using New DialogAnswers(Rating(3))
            Pick(form.miscGearComBox, "Medkit")
        End Using
        SelectRow(form.gearDataGrid, "Medkit")
        form.TabControl1.SelectedIndex = 6
        form.removeGear.PerformClick()
        Assert.Equal({"Armor Vest"}, Names(form.gearDataGrid))
        Assert.Equal(10000 - 100, Funds(0))
    End Sub

    <Fact>
    Public Sub JukeboxPortsComeFromNumberOfPorts()
        GiveStick(10000)
        Using New DialogAnswers(Sub(f)
                                    DirectCast(f, Jackpoint.amounts).maxTotal.Value = 4
                                    DirectCast(f, Jackpoint.amounts).maxRating.Value = 100
                                    DirectCast(f, Jackpoint.amounts).OK.PerformClick()
                                End Sub)
            Pick(form.riggingComBox, "Skillsoft Jukebox")
        End Using
        Assert.Equal({"4", "Number of Ports: 4"}, {form.gearDataGrid.Rows(0).Cells(2).Value, form.gearDataGrid.Rows(0).Cells(7).Value})
        Assert.Equal(10000 - 320, Funds(0))
    End Sub

    <Fact>
    Public Sub WeaponFocusListsMeleeWeaponsAndGoesWithItsGear()
        GiveStick(1000000)
        Dim offered As String() = Nothing
        Using New DialogAnswers(Rating(2), Sub(f)
                                               offered = DirectCast(f, Jackpoint.multiForm).weaponsForFocus.Items.Cast(Of String)().ToArray()
                                               Choose("Katana")(f)
                                           End Sub)
            Pick(form.magicGearComBox, "Focus, Weapon")
        End Using
        Assert.Equal({"Club", "Katana"}, offered)
        Assert.Equal({"Katana - Weapon Focus"}, Names(form.WeaponsDataGrid))
        Dim price = (Catalogue(menu.weaponsDT, "Katana", 3) + 1) * 100000 + 2 * 90000
        Assert.Equal(1000000 - price, Funds(0))
        SelectRow(form.gearDataGrid, "Focus, Weapon")
        form.TabControl1.SelectedIndex = 6
        form.removeGear.PerformClick()
        Assert.Empty(Names(form.gearDataGrid))
        Assert.Empty(Names(form.WeaponsDataGrid))
        Assert.Equal(1000000, Funds(0))
    End Sub

    <Fact>
    Public Sub CustomGearIsListedAndBought()
        GiveStick(10000)
        Using New DialogAnswers(Sub(f)
                                    Dim g = DirectCast(f, Jackpoint.newEquipment)
                                    g.newGearName.Text = "Rope Ladder"
                                    g.newGearType.SelectedItem = "Miscellaneous"
                                    g.newGearCost.Value = 250
                                    g.OK.PerformClick()
                                End Sub)
            form.TabControl1.SelectedIndex = 6
            form.addGear.PerformClick()
        End Using
        Assert.Contains("Rope Ladder", form.miscGearComBox.Items.Cast(Of String)())
        Assert.Equal({"Rope Ladder"}, Names(form.gearDataGrid))
        Assert.Equal(10000 - 250, Funds(0))
    End Sub

    ' ---------------------------------------------------------------- Credsticks

    <Fact>
    Public Sub CredstickIsLoadedFromThePayingStick()
        GiveStick(10000)
        Using New DialogAnswers(Amount(3000))
            Pick(form.miscGearComBox, "Credstick, Silver")
        End Using
        Assert.Equal({"Credstick", "Credstick, Silver"}, Names(form.credstickDataGrid))
        Assert.Equal({7000, 3000}, {Funds(0), Funds(1)})
        Assert.Empty(Names(form.gearDataGrid))
    End Sub

    <Fact>
    Public Sub ForgedCredstickCarriesTheTypedNameAndCostsItsPriceToo()
        GiveStick(10000)
        Using New DialogAnswers(Amount(500, "Jane Doe"))
            Pick(form.miscGearComBox, "Credstick, Forgery Rating 1")
        End Using
        Assert.Equal("Jane Doe", form.credstickDataGrid.Rows(1).Cells(1).Value)
        Assert.Equal({10000 - 500 - CInt(Catalogue(menu.gearDT, "Credstick, Forgery Rating 1", 4)), 500}, {Funds(0), Funds(1)})
    End Sub

    <Fact>
    Public Sub SelectedStickPaysAndKeepsWhatWasSpent()
        GiveStick(5000)
        GiveStick(8000)
        Pick(form.personalWComBox, "Club")
        SelectRow(form.credstickDataGrid, 0)
        Pick(form.personalWComBox, "Club")
        SelectRow(form.credstickDataGrid, 1)
        Pick(form.personalWComBox, "Club")
        Assert.Equal({4900, 7800}, {Funds(0), Funds(1)})
    End Sub

    <Fact>
    Public Sub RemoveCredstickTakesOnlyThatStickAndRefundsTheNextOne()
        GiveStick(10000)
        Using New DialogAnswers(Amount(2000))
            Pick(form.miscGearComBox, "Credstick")
        End Using
        SelectRow(form.credstickDataGrid, 0)
        Using New DialogAnswers(Amount(1000, "Jane Doe"))
            Pick(form.miscGearComBox, "Credstick, Forgery Rating 1")
        End Using
        Dim forgery = CInt(Catalogue(menu.gearDT, "Credstick, Forgery Rating 1", 4))
        SelectRow(form.credstickDataGrid, 1)
        form.TabControl1.SelectedIndex = 1
        form.removeCredstick.PerformClick()
        Assert.Equal({"Credstick", "Credstick, Forgery Rating 1"}, Names(form.credstickDataGrid))
        Assert.Equal({10000 - 2000 - 1000 - forgery, 1000 + 2000}, {Funds(0), Funds(1)})
        SelectRow(form.credstickDataGrid, 1)
        form.removeCredstick.PerformClick()
        Assert.Equal({"Credstick"}, Names(form.credstickDataGrid))
        Assert.Equal(10000, Funds(0))
    End Sub

    <Fact>
    Public Sub ForgedStickRatedThirteenOrMoreCanBeRemoved()
        GiveStick(100000)
        form.availCheckBox.Checked = False
        Using New DialogAnswers(Rating(13), Amount(1000, "Jane Doe"))
            Pick(form.miscGearComBox, "Credstick, Forgery Rating 13+")
        End Using
        SelectRow(form.credstickDataGrid, 1)
        form.TabControl1.SelectedIndex = 1
        form.removeCredstick.PerformClick()
        Assert.Equal({"Credstick"}, Names(form.credstickDataGrid))
    End Sub
End Class
