''' <summary>
''' The character form, first part: its Stats! tab, race, magic tradition, resources and Otaku,
''' attributes and skills, the switches, and saving and loading a character.
''' </summary>
Public Class CharacterTests
    Implements IDisposable

    ''' <summary>
    ''' Saved characters land here as name.jpf, and CleanUp also deletes any name.xml.
    ''' </summary>
    Private Shared ReadOnly charactersPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "Characters")
    ''' <summary>
    ''' Saving a character writes to this file, so the tests that save keep its text and restore it
    ''' afterwards.
    ''' </summary>
    Private Shared ReadOnly stuffPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "DBs", "Stuff.jpf")
    ''' <summary>
    ''' Languages Written skips; the tests expect these to get no Read/Write row. The Sign Language
    ''' case shows this.
    ''' </summary>
    Private Shared ReadOnly unwritten As String() = {"Body Language", "Lip Reading", "Semaphore (Flag Signaling)", "Sign Language", "Smoke Signals", "Hieroglyphics", "Egyptian Spoken Arabic"}

    ''' <summary>
    ''' xUnit builds a new instance for each test and disposes it afterwards, so this holds only the
    ''' form opened by the current test.
    ''' </summary>
    Private opened As Jackpoint.characterUpdater

    ' ---------------------------------------------------------------- helpers

    Private Function Open() As Jackpoint.characterUpdater
        Program.Menu()
        Dim form As New Jackpoint.characterUpdater
        opened = form
        form.Show()
        ' Tab 3 holds the Stats! controls and the skills grid that most tests drive.
        form.TabControl1.SelectedIndex = 3
        Return form
    End Function

    ''' <summary>Takes Shapeshifter, Hermetic Mage, 1,000,000 nuyen, Otaku and Body 2, which leave 1 karma of a new character's 120.</summary>
    Private Shared Sub SpendAllButOne(ByVal form As Jackpoint.characterUpdater)
        form.raceComBox.SelectedItem = "Shapeshifter"
        Commit(form.magicComBox, "Hermetic Mage")
        Commit(form.resourceComBox, "1000000")
        form.otakuCheckBox.Checked = True
        form.bodyNat.UpButton()
        ' The two Body raises bring the remaining karma to exactly 1. The refusal tests then
        ' expect any further raise or skill to be turned down and karma to stay 1.
        form.bodyNat.UpButton()
    End Sub

    ''' <summary>Closes the form that the test opened last, unless the test closed it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Tests that close the form themselves leave it disposed, so a second Close is skipped.
        If opened IsNot Nothing AndAlso Not opened.IsDisposed Then opened.Close()
    End Sub

    Private Shared Function Field(ByVal form As Jackpoint.characterUpdater, ByVal name As String) As Object
        ' Reads a private instance field by reflection; for example, Field(form, "magicType")
        ' gives "full" after Hermetic Mage. A misspelled name makes GetField return Nothing, so
        ' GetValue throws.
        Return GetType(Jackpoint.characterUpdater).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
    End Function

    Private Shared Sub AddSkill(ByVal box As ComboBox, ByVal name As String, ByVal value As Integer)
        ' Queues value as the answer to the level dialog that committing the skill name opens, for
        ' as long as the Using scope lasts.
        Using answers As New DialogAnswers(Number(value))
            Commit(box, name)
        End Using
    End Sub

    Private Shared Function Active(ByVal form As Jackpoint.characterUpdater, Optional ByVal index As Integer = 0) As String
        ' Returns the entry at index in the active-skill list as it is currently filled, so a test
        ' gets a real skill name without naming one.
        Return form.aSkillsComBox.Items(index)
    End Function

    Private Shared Function Written(ByVal form As Jackpoint.characterUpdater) As String
        ' Gives the first language in list order that is not in unwritten; throws
        ' InvalidOperationException if every listed language is unwritten.
        Return form.lSkillscomBox.Items.Cast(Of String)().First(Function(s) Not unwritten.Contains(s))
    End Function

    Private Shared Function Rows(ByVal form As Jackpoint.characterUpdater, ByVal table As String) As DataRowCollection
        ' The field must hold a DataTable, or DirectCast throws InvalidCastException.
        Return DirectCast(Field(form, table), DataTable).Rows
    End Function

    ''' <summary>Saves as a user does; the printed sheet's viewer may be missing on a test machine.</summary>
    Private Shared Sub Save(ByVal form As Jackpoint.characterUpdater)
        ' Queues two OK presses for the dialogs that saving brings up, in that order.
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK), DialogAnswers.Press(DialogResult.OK))
            Try
                ' Only Win32Exception is caught, so failed assertions and any other error still
                ' reach the test.
                form.saveCharacter.PerformClick()
            Catch ex As System.ComponentModel.Win32Exception
            End Try
        End Using
    End Sub

    Private Shared Sub Load(ByVal form As Jackpoint.characterUpdater, ByVal name As String)
        Using answers As New DialogAnswers(Sub(f)
                                               ' Takes the first ComboBox of exactly that type, not
                                               ' a derived one, that accepts typed text.
                                               ' DropDownList boxes accept only their listed items
                                               ' and are skipped.
                                               Dim fileBox = AllControls(f).OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.DropDownStyle <> ComboBoxStyle.DropDownList)
                                               ' A full path under the Characters folder is typed,
                                               ' so the current directory does not matter.
                                               fileBox.Text = Path.Combine(charactersPath, name & ".jpf")
                                               AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                           End Sub)
            ' PerformClick raises Click only for a button that can be selected, and a button on a
            ' hidden tab cannot, so tab 0 is brought forward first.
            form.TabControl1.SelectedIndex = 0
            form.loadCharacter.PerformClick()
        End Using
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        ' Flattens the control tree depth first, each control before its own children, so nested
        ' panels are searched too.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(child) {child}.Concat(AllControls(child)))
    End Function

    Private Shared Sub CleanUp(ByVal stuff As String, ParamArray names() As String)
        ' Restores the Stuff.jpf text captured before the test. File.Delete raises no error when a
        ' file is absent, so names that were never saved are harmless.
        File.WriteAllText(stuffPath, stuff)
        For Each name In names
            File.Delete(Path.Combine(charactersPath, name & ".jpf"))
            File.Delete(Path.Combine(charactersPath, name & ".xml"))
        Next
    End Sub

    ' ---------------------------------------------------------------- the Stats! tab

    <Fact>
    Public Sub StatsTabHoldsTheNamedControlsAndNothingOverlaps()
        Dim form = Open()
        For Each c As Control In {form.raceComBox, form.SSTypeComBox, form.magicComBox, form.aspectedComBox, form.resourceComBox, form.otakuCheckBox,
                                  form.bodyNat, form.willNat, form.BodAug, form.willLimit, form.ReactNat, form.InitAug, form.magic, form.adeptMagic, form.essence,
                                  form.essIndex, form.bioIndex, form.CombatP, form.TaskP, form.animalStrNat, form.animalCombatP, form.skillsDataGrid,
                                  form.aSkillsComBox, form.kSkillsComBox, form.lSkillscomBox, form.addNewSkillBtn, form.changeLevel, form.removeSkill, form.kSkillPts, form.lSkillPts}
            ' Each listed control must sit directly on TabPage3, not inside a panel or on another
            ' tab.
            Assert.Same(form.TabPage3, c.Parent)
        Next
        ' These two must be off every container.
        Assert.Null(form.bodyNat2.Parent)
        Assert.Null(form.DataGridView1.Parent)
        ' Only the custom race's name and the shapeshifter's type share a place; never shown together.
        Dim placed = form.TabPage3.Controls.Cast(Of Control)().Where(Function(c) c IsNot form.raceOtherNameText).ToList()
        ' Checks each pair once, so 30 placed controls give 435 comparisons.
        ' Rectangle.IntersectsWith ignores rectangles that only touch at an edge.
        For i = 0 To placed.Count - 1
            For j = i + 1 To placed.Count - 1
                Assert.False(placed(i).Bounds.IntersectsWith(placed(j).Bounds), placed(i).Name & " overlaps " & placed(j).Name)
            Next
        Next
    End Sub

    <Fact>
    Public Sub TabLayoutsLandOnTheirOwnTabs()
        Dim form = Open()
        ' Each tab is selected before its grid's hidden column is checked.
        form.TabControl1.SelectedIndex = 1
        Assert.False(form.contactsDataGrid.Columns(2).Visible)
        form.TabControl1.SelectedIndex = 2
        Assert.False(form.edgesFlawsDataGrid.Columns(2).Visible)
        form.TabControl1.SelectedIndex = 3
        Assert.False(form.skillsDataGrid.Columns(3).Visible)
        form.TabControl1.SelectedIndex = 4
        Assert.False(form.powersDataGrid.Columns(2).Visible)
        form.TabControl1.SelectedIndex = 7
        Assert.False(form.cyberdeckDataGrid.Columns(7).Visible)
    End Sub

    ' ---------------------------------------------------------------- race, magic, resources, Otaku

    <Fact>
    Public Sub NewCharacterStartsWithTheBudgetAndKeepsWhatRefundsGiveBack()
        Dim menu = Program.Menu()
        Dim form = Open()
        ' A new character starts with exactly the menu's pointsSetTo as good karma.
        Assert.Equal(menu.pointsSetTo, form.goodKarma.Value)
        form.raceComBox.SelectedItem = "Elf"
        Commit(form.resourceComBox, "500")
        form.raceComBox.SelectedItem = "Human"
        ' After switching from Elf to Human, the Elf charge must be gone while the 500 nuyen
        ' resource charge stays.
        Assert.Equal(menu.pointsSetTo - menu.resourceCost500, form.goodKarma.Value)
        Assert.Equal("Human", form.raceTextBox.Text)
    End Sub

    <Fact>
    Public Sub RaceChargesItsCostAndShapeshifterShowsAnimalAttributes()
        Dim menu = Program.Menu()
        Dim form = Open()
        form.TabControl1.SelectedIndex = 3
        form.raceComBox.SelectedItem = "Elf"
        Assert.Equal(menu.pointsSetTo - menu.raceCostElfTroll, form.goodKarma.Value)
        Assert.Equal("Elf", form.raceTextBox.Text)
        Assert.False(form.animalBodyNat.Visible)
        form.raceComBox.SelectedItem = "Shapeshifter"
        Assert.Equal(menu.pointsSetTo - menu.raceCostShapeshifter, form.goodKarma.Value)
        ' Shapeshifter must show both the type box and the animal attributes.
        Assert.True(form.SSTypeComBox.Visible And form.animalBodyNat.Visible)
        form.animalBodyNat.UpButton()
        form.animalBodyNat.UpButton()
        form.animalStrNat.UpButton()
        Assert.Equal(2D, form.animalBodyNat.Value)
        ' Two animal Body raises and one animal Strength raise make three raises, each charged
        ' attributeCost.
        Assert.Equal(menu.pointsSetTo - menu.raceCostShapeshifter - 3 * menu.attributeCost, form.goodKarma.Value)
        ' Leaving the race takes the animal attributes down again, a Strength of 1 too, and refunds them.
        form.raceComBox.SelectedItem = "Human"
        ' Karma returns to the bare Human charge, so all three animal raises have been refunded.
        Assert.Equal(menu.pointsSetTo - menu.raceCostHuman, form.goodKarma.Value)
        Assert.False(form.animalBodyNat.Visible Or form.SSTypeComBox.Visible)
    End Sub

    <Fact>
    Public Sub OtherRaceTakesNameCostAndLimitsFromNewRace()
        Dim menu = Program.Menu()
        Dim form = Open()
        Using answers As New DialogAnswers()
            ' With no answer queued, the new-race dialog closes without a race. The box must fall
            ' back to index 0 and no karma may be charged.
            form.raceComBox.SelectedItem = "Other"
        End Using
        Assert.Equal(0, form.raceComBox.SelectedIndex)
        Assert.Equal(menu.pointsSetTo, form.goodKarma.Value)
        Using answers As New DialogAnswers(Sub(f)
                                               Dim race = DirectCast(f, Jackpoint.newRace)
                                               race.raceName.Text = "Sasquatch"
                                               race.cost.Value = 7
                                               race.bodyLimit.Value = 8
                                               race.willLimit.Value = 4
                                               race.ok.PerformClick()
                                           End Sub)
            form.raceComBox.SelectedItem = "Other"
        End Using
        Assert.Equal(menu.pointsSetTo - 7, form.goodKarma.Value)
        Assert.Equal("Sasquatch", form.raceTextBox.Text)
        Assert.Equal("Sasquatch", menu.raceNameOther)
        ' Body and Willpower limits come from the dialog, and the untouched Strength limit is
        ' expected at 6.
        Assert.Equal({"8", "6", "4"}, {form.bodLimit.Text, form.strLimit.Text, form.willLimit.Text})
        ' The Body spinner's maximum must follow the new limit of 8.
        Assert.Equal(8D, form.bodyNat.Maximum)
        form.raceComBox.SelectedItem = "Dwarf"
        ' Picking a listed race replaces the custom limits and cost.
        Assert.Equal({"6", "6"}, {form.bodLimit.Text, form.willLimit.Text})
        Assert.Equal(menu.pointsSetTo - menu.raceCostDwarfOrk, form.goodKarma.Value)
    End Sub

    <Fact>
    Public Sub UnaffordableRaceMagicResourcesAndOtakuAreRolledBack()
        Dim form = Open()
        ' Every attribute at its maximum, with the limits off, leaves too little karma for any of them.
        form.limitsCheckBox.Checked = False
        For Each attribute In {form.bodyNat, form.quickNat, form.strNat, form.charNat, form.intelNat, form.willNat}
            While attribute.Value < attribute.Maximum
                attribute.UpButton()
            End While
        Next
        Dim karma As Decimal = form.goodKarma.Value
        Using answers As New DialogAnswers()
            form.raceComBox.SelectedItem = "Shapeshifter"
            Commit(form.magicComBox, "Hermetic Mage")
            Commit(form.resourceComBox, "1000000")
            form.otakuCheckBox.Checked = True
            ' One warning is expected for each of the four refused choices.
            Assert.Equal(4, answers.Seen.Count)
        End Using
        ' Each refused choice falls back to these values, whatever was selected before.
        Assert.Equal({"Human", "Non-Magical", "5000"}, {form.raceComBox.SelectedItem, form.magicComBox.SelectedItem, form.resourceComBox.SelectedItem})
        Assert.False(form.otakuCheckBox.Checked)
        Assert.Equal(karma, form.goodKarma.Value)
        ' The race text stays empty, since no race was ever taken.
        Assert.Equal("", form.raceTextBox.Text)
        ' The refused resource choice must leave no credstick row behind.
        Assert.Equal(0, Rows(form, "credstickDT2").Count)
    End Sub

    <Fact>
    Public Sub MagicTraditionSetsMagicTypeAndShowsItsControls()
        Dim menu = Program.Menu()
        Dim form = Open()
        form.TabControl1.SelectedIndex = 4
        Commit(form.magicComBox, "Hermetic Mage")
        ' The private magicType field takes "full", "adept" or "none", depending on the tradition.
        Assert.Equal("full", Field(form, "magicType"))
        Assert.Equal("Hermetic Mage", form.magicTypeTextBox.Text)
        Assert.Equal(menu.pointsSetTo - menu.magicCostFull, form.goodKarma.Value)
        Assert.True(form.spellsComBox.Visible And form.spiritsComBox.Visible)
        Assert.NotEmpty(form.spellsComBox.Items)
        Assert.False(form.powersComBox.Visible Or form.totemsComBox.Visible)
        Commit(form.magicComBox, "Shaman")
        Assert.Equal("full", Field(form, "magicType"))
        Assert.True(form.totemsComBox.Visible)
        Assert.False(form.spellsComBox.Visible)
        Commit(form.magicComBox, "Physical Adept")
        Assert.Equal("adept", Field(form, "magicType"))
        ' An adept is charged the aspected magic cost, not the full one.
        Assert.Equal(menu.pointsSetTo - menu.magicCostAspected, form.goodKarma.Value)
        Assert.True(form.powersComBox.Visible)
        Assert.NotEmpty(form.powersComBox.Items)
        Assert.False(form.totemsComBox.Visible Or form.spellsComBox.Visible)
        Commit(form.magicComBox, "Aspected Magician")
        Assert.Equal("none", Field(form, "magicType"))
        Assert.False(form.powersComBox.Visible)
        ' The aspected box sits on tab 3, so that tab is selected before its visibility is
        ' checked.
        form.TabControl1.SelectedIndex = 3
        Assert.True(form.aspectedComBox.Visible)
        Commit(form.magicComBox, "Non-Magical")
        Assert.False(form.aspectedComBox.Visible)
        Assert.Equal(menu.pointsSetTo, form.goodKarma.Value)
        Assert.Equal("0", form.magic.Text)
    End Sub

    <Fact>
    Public Sub TraditionAfterTheAttributesWorksOutTheSpellAndAstralPools()
        Dim form = Open()
        form.intelNat.UpButton()
        form.willNat.UpButton()
        Commit(form.magicComBox, "Hermetic Mage")
        ' The pools must be worked out from attributes already raised when the tradition is chosen
        ' later: Intelligence 1 and Willpower 1 give a spell pool of 2 and an astral pool of 1.
        Assert.Equal({"2", "1"}, {form.SpellP.Text, form.AstralP.Text})
    End Sub

    <Fact>
    Public Sub ResourcesGoOntoASelectedCredstickThatPaysForPurchases()
        Dim menu = Program.Menu()
        Dim form = Open()
        ' Availability is off so that the first pistol can be bought without a check on its
        ' availability.
        form.availCheckBox.Checked = False
        Commit(form.resourceComBox, "20000")
        Assert.Equal(menu.pointsSetTo - menu.resourceCost20000, form.goodKarma.Value)
        Assert.Equal({"Resources", "20000"}, {form.credstickDataGrid.SelectedRows(0).Cells(0).Value, form.credstickDataGrid.SelectedRows(0).Cells(2).Value})
        Assert.Equal(20000, Field(form, "selectedCredstickFunds"))
        Commit(form.pistolWComBox, form.pistolWComBox.Items(0))
        Assert.Equal(1, menu.weaponsDT2.Rows.Count)
        Assert.True(Field(form, "totalNuyenSpent") > 0)
        ' The selected credstick pays for the purchase, so its funds drop by exactly the total
        ' spent.
        Assert.Equal(20000 - Field(form, "totalNuyenSpent"), Field(form, "selectedCredstickFunds"))
        Dim funds As Integer = Rows(form, "credstickDT2")(0)(2)
        Commit(form.resourceComBox, "5000")
        ' Dropping from 20000 to 5000 removes 15000 from what is left rather than resetting the
        ' stick. With 18000 left, 3000 would remain.
        Assert.Equal(funds - 15000, CInt(Rows(form, "credstickDT2")(0)(2)))
        Assert.Equal(menu.pointsSetTo - menu.resourceCost5000, form.goodKarma.Value)
    End Sub

    <Fact>
    Public Sub OtakuChargesItsCostAndRefundsIt()
        Dim menu = Program.Menu()
        Dim form = Open()
        form.otakuCheckBox.Checked = True
        Assert.Equal(menu.pointsSetTo - menu.raceCostOtaku, form.goodKarma.Value)
        form.otakuCheckBox.Checked = False
        Assert.Equal(menu.pointsSetTo, form.goodKarma.Value)
    End Sub

    ' ---------------------------------------------------------------- attributes

    <Fact>
    Public Sub AttributesRaiseAndLowerForKarma()
        Dim menu = Program.Menu()
        Dim form = Open()
        form.bodyNat.UpButton()
        form.bodyNat.UpButton()
        Assert.Equal(menu.pointsSetTo - 2 * menu.attributeCost, form.goodKarma.Value)
        Assert.Equal("2", form.BodAug.Text)
        form.bodyNat.DownButton()
        Assert.Equal(menu.pointsSetTo - menu.attributeCost, form.goodKarma.Value)
        Assert.Equal("1", form.BodAug.Text)
        form.intelNat.UpButton()
        form.quickNat.UpButton()
        ' One Intelligence point gives 5 knowledge and 1 language point, and one Quickness point
        ' gives Reaction 1.
        Assert.Equal({"5", "1", "1"}, {form.kSkillPts.Text, form.lSkillPts.Text, form.ReactNat.Text})
        Assert.Equal(menu.pointsSetTo - 3 * menu.attributeCost, form.goodKarma.Value)
    End Sub

    <Fact>
    Public Sub RefusedAttributeRaiseGivesNoKarma()
        Dim form = Open()
        SpendAllButOne(form)
        Using answers As New DialogAnswers()
            form.quickNat.UpButton()
        End Using
        ' A refused raise must leave the value at 0 and charge nothing.
        Assert.Equal(0D, form.quickNat.Value)
        Assert.Equal(1D, form.goodKarma.Value)
    End Sub

    <Fact>
    Public Sub RefusedAnimalRaiseDoesNotBlockTheNextChange()
        Dim form = Open()
        SpendAllButOne(form)
        Using answers As New DialogAnswers()
            form.animalBodyNat.UpButton()
        End Using
        Assert.Equal(0D, form.animalBodyNat.Value)
        Assert.Equal(1D, form.goodKarma.Value)
        form.bodyNat.DownButton()
        ' Body going down must still update its augmented value after the refused animal raise.
        Assert.Equal("1", form.BodAug.Text)
    End Sub

    <Fact>
    Public Sub IntelligenceChangesWithALanguageAmongTheSkills()
        Dim menu = Program.Menu()
        Dim form = Open()
        form.intelNat.UpButton()
        form.intelNat.UpButton()
        AddSkill(form.lSkillscomBox, Written(form), 1)
        ' The written language brings its Read/Write row, which makes two rows.
        Assert.Equal(2, Rows(form, "skillsDT2").Count)
        form.intelNat.UpButton()
        Assert.Equal(3D, form.intelNat.Value)
        ' The expected karma counts only the three Intelligence raises.
        Assert.Equal(menu.pointsSetTo - 3 * menu.attributeCost, form.goodKarma.Value)
    End Sub

    ' ---------------------------------------------------------------- skills

    <Fact>
    Public Sub ActiveSkillAboveThreeGetsAManeuver()
        Dim menu = Program.Menu()
        Dim form = Open()
        Using answers As New DialogAnswers(Number(4), Sub(f)
                                                          Dim pick = DirectCast(f, Jackpoint.pickAManeuver)
                                                          pick.ComboBox1.SelectedIndex = 0
                                                          pick.Button1.PerformClick()
                                                      End Sub)
            Commit(form.aSkillsComBox, "Karate")
        End Using
        Dim skills = Rows(form, "skillsDT2")
        ' Karate at 4 goes in as the first row; its maneuver is expected as the second row.
        Assert.Equal({"Karate", "4"}, {skills(0)(0), skills(0)(2)})
        Assert.Equal("Maneuver", skills(1)(1))
        ' Two data rows plus the grid's empty new-row line.
        Assert.Equal(3, form.skillsDataGrid.Rows.Count)
        ' Four levels at the above-attribute rate, plus 2 more for the maneuver.
        Assert.Equal(menu.pointsSetTo - 4 * menu.skillCostAboveLA - 2, form.goodKarma.Value)
    End Sub

    <Fact>
    Public Sub KnowledgeSkillTakesItsCountry()
        Dim form = Open()
        Using answers As New DialogAnswers(Sub(f)
                                               ' The contacts form is reused to take the country,
                                               ' and its text is appended to the skill name.
                                               DirectCast(f, Jackpoint.contacts).SStypeName.Text = "UCAS"
                                               DirectCast(f, Jackpoint.contacts).OK.PerformClick()
                                           End Sub, Number(3))
            Commit(form.kSkillsComBox, "Law by Country")
        End Using
        Dim skills = Rows(form, "skillsDT2")
        Assert.Equal({"Law by Country - UCAS", "Knowledge", "3"}, {skills(0)(0), skills(0)(1), skills(0)(2)})
        ' The knowledge skill leaves good karma untouched.
        Assert.Equal(Program.Menu().pointsSetTo, form.goodKarma.Value)
    End Sub

    <Fact>
    Public Sub LanguageComesWithItsReadWriteRow()
        Dim form = Open()
        Dim language = Written(form)
        AddSkill(form.lSkillscomBox, language, 5)
        AddSkill(form.lSkillscomBox, "Sign Language", 2)
        Dim skills = Rows(form, "skillsDT2")
        Assert.Equal(3, skills.Count)
        ' The Read/Write row for a level 5 language is expected at level 2, placed directly after
        ' its language.
        Assert.Equal({language & " - R/W", "Read/Write", "2"}, {skills(1)(0), skills(1)(1), skills(1)(2)})
        ' The unwritten Sign Language gets no Read/Write row of its own, so three rows in total.
        Assert.Equal("Sign Language", skills(2)(0))
    End Sub

    <Fact>
    Public Sub SkillLevelChangesAndRemovalRefunds()
        Dim menu = Program.Menu()
        Dim form = Open()
        AddSkill(form.aSkillsComBox, Active(form), 2)
        Assert.Equal(menu.pointsSetTo - 2 * menu.skillCostAboveLA, form.goodKarma.Value)
        Using answers As New DialogAnswers(Number(3))
            ' The new level replaces the old one, and the charge becomes 3 times the rate, not an
            ' increment.
            form.changeLevel.PerformClick()
        End Using
        Assert.Equal("3", Rows(form, "skillsDT2")(0)(2))
        Assert.Equal(menu.pointsSetTo - 3 * menu.skillCostAboveLA, form.goodKarma.Value)
        ' Removing the skill refunds its whole cost.
        form.removeSkill.PerformClick()
        Assert.Equal(0, Rows(form, "skillsDT2").Count)
        Assert.Equal(menu.pointsSetTo, form.goodKarma.Value)
    End Sub

    <Fact>
    Public Sub CustomSkillAndSpecializationComeFromNewSkill()
        Dim menu = Program.Menu()
        Dim form = Open()
        Using answers As New DialogAnswers(Sub(f)
                                               Dim skill = DirectCast(f, Jackpoint.newSkill)
                                               skill.newSkillTypeComBox.SelectedItem = "Active"
                                               skill.newSkillNameTextBox.Text = "Gliding"
                                               skill.newSkillLAComBox.SelectedItem = "Body"
                                               skill.newSkillLevel.Value = 3
                                               skill.bookTextBox.Text = "CC.1"
                                               skill.Ok1.PerformClick()
                                           End Sub)
            ' The first dialog creates Gliding at level 3, and it is added to the active list as
            ' well as charged.
            form.addNewSkillBtn.PerformClick()
        End Using
        Assert.Contains("Gliding", form.aSkillsComBox.Items.Cast(Of String)())
        Assert.Equal(menu.pointsSetTo - 3 * menu.skillCostAboveLA, form.goodKarma.Value)
        Using answers As New DialogAnswers(Sub(f)
                                               Dim skill = DirectCast(f, Jackpoint.newSkill)
                                               skill.newSkillNameTextBox.Text = "Hang Gliding"
                                               ' Naming Hang Gliding alone must yield a
                                               ' Specialization row, with Gliding lowered from 3 to
                                               ' 2 and the specialization at 4.
                                               skill.Ok1.PerformClick()
                                           End Sub)
            form.addNewSkillBtn.PerformClick()
        End Using
        Dim skills = Rows(form, "skillsDT2")
        Assert.Equal({"Gliding", "2"}, {skills(0)(0), skills(0)(2)})
        Assert.Equal({"Hang Gliding", "Specialization", "4"}, {skills(1)(0), skills(1)(1), skills(1)(2)})
    End Sub

    <Fact>
    Public Sub UnaffordableSkillIsNotAdded()
        Dim form = Open()
        SpendAllButOne(form)
        Using answers As New DialogAnswers(Number(3))
            Commit(form.aSkillsComBox, Active(form))
            ' Exactly one of the messages seen must start with "Warning".
            Assert.Equal(1, answers.Seen.Where(Function(s) s.StartsWith("Warning")).Count())
        End Using
        Assert.Equal(0, Rows(form, "skillsDT2").Count)
        Assert.Equal(1D, form.goodKarma.Value)
    End Sub

    <Fact>
    Public Sub LanguageRemovalTakesItsReadWriteRowWithSpendingOff()
        Dim form = Open()
        AddSkill(form.lSkillscomBox, Written(form), 4)
        form.spendingCheckBox.Checked = False
        ' The selected language row takes its Read/Write row with it on removal, even with
        ' spending off.
        form.skillsDataGrid.Rows(0).Selected = True
        form.removeSkill.PerformClick()
        Assert.Equal(0, Rows(form, "skillsDT2").Count)
    End Sub

    <Fact>
    Public Sub SwitchesTurnOnAndOff()
        Dim form = Open()
        form.spendingCheckBox.Checked = False
        form.limitsCheckBox.Checked = False
        form.availCheckBox.Checked = False
        form.SICheckBox.Checked = False
        Assert.Equal({"Spending: OFF", "Limits: OFF", "Availability: OFF", "Street Index: OFF"}, {form.spendingCheckBox.Text, form.limitsCheckBox.Text, form.availCheckBox.Text, form.SICheckBox.Text})
        ' Spending off makes changes free, limits off lets attributes pass the racial limit.
        form.bodyNat.Value = 8
        Assert.Equal(Program.Menu().pointsSetTo, form.goodKarma.Value)
        form.limitsCheckBox.Checked = True
        form.spendingCheckBox.Checked = True
        Assert.Equal({"Spending: ON", "Limits: ON"}, {form.spendingCheckBox.Text, form.limitsCheckBox.Text})
    End Sub

    ' ---------------------------------------------------------------- save and load

    <Fact>
    Public Sub SaveAndLoadKeepTheCharacter()
        Dim stuff As String = File.ReadAllText(stuffPath)
        Dim menu = Program.Menu()
        ' A form is opened and closed before the menu's own creator button is used.
        Open().Close()
        menu.Show()
        menu.characterCreatorBtn.PerformClick()
        ' The creator button works on the default instance, so the test picks that instance up
        ' from Forms.
        Dim form = Forms.characterUpdater
        Dim weapon As String = ""
        Dim funds As String = ""
        Try
            form.TabControl1.SelectedIndex = 3
            form.characterName.Text = "Round Trip"
            form.availCheckBox.Checked = False
            form.raceComBox.SelectedItem = "Shapeshifter"
            Commit(form.magicComBox, "Hermetic Mage")
            Commit(form.resourceComBox, "20000")
            form.bodyNat.UpButton()
            form.bodyNat.UpButton()
            form.intelNat.UpButton()
            form.willNat.UpButton()
            form.animalStrNat.UpButton()
            form.animalStrNat.UpButton()
            AddSkill(form.aSkillsComBox, Active(form), 2)
            AddSkill(form.lSkillscomBox, Written(form), 2)
            weapon = form.pistolWComBox.Items(0)
            Commit(form.pistolWComBox, weapon)
            ' Funds are read after the pistol purchase, so the value compared after loading
            ' includes that spending.
            funds = Rows(form, "credstickDT2")(0)(2)
            Save(form)
            form.Close()
            Dim saved As New DataSet
            saved.ReadXml(stuffPath)
            ' Saving also writes cyberWeapon rows into Stuff.jpf, which is why CleanUp restores
            ' its text.
            Assert.NotEmpty(saved.Tables("cyberWeapon").Rows)

            menu.characterCreatorBtn.PerformClick()
            form = Forms.characterUpdater
            Load(form, "Round Trip")
            Assert.Equal({"Round Trip", "Shapeshifter", "Hermetic Mage"}, {form.characterName.Text, form.raceTextBox.Text, form.magicTypeTextBox.Text})
            ' Natural and animal attribute values must come back exactly as they were raised.
            Assert.Equal({2D, 0D, 1D, 1D, 2D}, {form.bodyNat.Value, form.quickNat.Value, form.intelNat.Value, form.willNat.Value, form.animalStrNat.Value})
            ' The active skill, the language and its Read/Write row, minus the grid's new-row
            ' line.
            Assert.Equal(3, form.skillsDataGrid.Rows.Count - 1)
            Assert.Equal(Active(form), Rows(form, "skillsDT2")(0)(0))
            Assert.Equal({"Resources", funds}, {form.credstickDataGrid.Rows(0).Cells(0).Value, form.credstickDataGrid.Rows(0).Cells(2).Value})
            Assert.Equal(weapon, form.WeaponsDataGrid.Rows(0).Cells(0).Value)
            ' Loading must not add a second copy of the bought pistol.
            Assert.Equal(1, menu.weaponsDT2.Rows.Count)
        Finally
            If Not form.IsDisposed Then form.Close()
            menu.Close()
            CleanUp(stuff, "Round Trip")
        End Try
    End Sub

    <Fact>
    Public Sub LoadedSkillsAreSavedAgainAndASecondLoadReplacesTheFirst()
        Dim stuff As String = File.ReadAllText(stuffPath)
        Dim form = Open()
        Try
            form.characterName.Text = "First Loaded"
            AddSkill(form.aSkillsComBox, Active(form, 0), 2)
            Save(form)
            form.characterName.Text = "Second Loaded"
            ' The only skill row is removed before a different active skill is added for the
            ' second save.
            form.removeSkill.PerformClick()
            AddSkill(form.aSkillsComBox, Active(form, 1), 3)
            Save(form)
            Load(form, "First Loaded")
            form.characterName.Text = "Saved Again"
            Save(form)
            Dim again As New DataSet
            again.ReadXml(Path.Combine(charactersPath, "Saved Again.jpf"))
            ' A loaded skill must be written out again when the character is saved under a new
            ' name.
            Assert.Equal(Active(form, 0), again.Tables("skill").Rows(0)("name"))
            Load(form, "Second Loaded")
            Assert.Equal("Second Loaded", form.characterName.Text)
            ' The second load replaces the first character's skills instead of adding to them.
            Assert.Equal(1, Rows(form, "skillsDT2").Count)
            Assert.Equal(Active(form, 1), Rows(form, "skillsDT2")(0)(0))
        Finally
            form.Close()
            CleanUp(stuff, "First Loaded", "Second Loaded", "Saved Again")
        End Try
    End Sub

    <Fact>
    Public Sub BlockedSaveLeavesTheFileAloneAndAnEmptyNameSavesAsNoName()
        Dim stuff As String = File.ReadAllText(stuffPath)
        Dim kept As String = Path.Combine(charactersPath, "Kept.jpf")
        Dim form = Open()
        Try
            File.WriteAllText(kept, "<aCharacter />")
            form.characterName.Text = "Kept"
            ' Sets the private stopHere flag, under which saving is expected to leave the existing
            ' file untouched.
            GetType(Jackpoint.characterUpdater).GetField("stopHere", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(form, True)
            Save(form)
            Assert.Equal("<aCharacter />", File.ReadAllText(kept))
            form.characterName.Text = ""
            Save(form)
            ' An empty name must save as noName.jpf, never as a bare ".jpf".
            Assert.True(File.Exists(Path.Combine(charactersPath, "noName.jpf")))
            Assert.False(File.Exists(Path.Combine(charactersPath, ".jpf")))
        Finally
            form.Close()
            ' Passing "" also removes a bare ".jpf" file, should one have been written.
            CleanUp(stuff, "Kept", "noName", "")
        End Try
    End Sub
End Class
