''' <summary>
''' The character form's Magic tab: spells, aspects and totems, adept powers, spirits, geasa and initiation.
''' Each test opens the form from the main menu, gives the character a magic tradition, and closes both forms again.
''' </summary>
Public Class MagicTests
    Implements IDisposable

    ''' <summary>
    ''' Resolved from the test binary's folder, so the tests read the Stuff.jpf deployed with the
    ''' build; Stock and Power parse it again on every call, and the save-and-load test restores its
    ''' text afterwards.
    ''' </summary>
    Private Shared ReadOnly stuffPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "DBs", "Stuff.jpf")
    ''' <summary>
    ''' The main menu from the latest Open; Done closes it together with the form, and the
    ''' save-and-load test replaces it before reloading.
    ''' </summary>
    Private menu As Jackpoint.menuOne
    ''' <summary>
    ''' The last form handed out by Open, kept so Dispose can still close it when an assertion ends
    ''' a test early.
    ''' </summary>
    Private opened As Jackpoint.characterUpdater

    ''' <summary>Opens the form from the main menu and picks the magic tradition (and the aspect after a ":").</summary>
    Private Function Open(ByVal tradition As String) As Jackpoint.characterUpdater
        ' The menu is taken fresh from Program.Menu for every form, and the character form is then
        ' read from the Forms default instance that the button click shows.
        menu = Program.Menu()
        menu.Show()
        menu.characterCreatorBtn.PerformClick()
        Dim form As Jackpoint.characterUpdater = Forms.characterUpdater
        opened = form
        ' TabPage4 is the Magic tab; selecting it before choosing the tradition puts the magic
        ' controls on screen, which the Visible checks in later tests rely on.
        form.TabControl1.SelectedTab = form.TabPage4
        ' A tradition such as "Aspected Magician:Fire Elementalist" is split at the colon:
        ' "Aspected Magician" goes to the magic box, and only when a colon is present does "Fire
        ' Elementalist" go to the aspect box.
        Commit(form.magicComBox, tradition.Split(":"c)(0))
        If tradition.Contains(":") Then Commit(form.aspectedComBox, tradition.Split(":"c)(1))
        Return form
    End Function

    ''' <summary>
    ''' Closes the form before the menu; tests that open more than one form in a row call this
    ''' between them.
    ''' </summary>
    Private Sub Done(ByVal form As Jackpoint.characterUpdater)
        form.Close()
        menu.Close()
    End Sub

    ''' <summary>Closes the form that the test opened last, and the main menu, unless the test closed them.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Skipped when the test already called Done on that form, because a disposed form cannot
        ' be closed a second time.
        If opened IsNot Nothing AndAlso Not opened.IsDisposed Then Done(opened)
    End Sub

    ''' <summary>
    ''' Builds a dialog handler for the geasa entry window: it types the geas text and presses OK,
    ''' so the geas is taken with whatever book the form assigns.
    ''' </summary>
    Private Shared Function Geas(ByVal text As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.geasa).TextBox1.Text = text
                   DirectCast(f, Jackpoint.geasa).OK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Clears the selection first so that exactly one row is selected, since the form's buttons act
    ''' on the selected row.
    ''' </summary>
    Private Shared Sub Pick(ByVal grid As DataGridView, ByVal row As Integer)
        grid.ClearSelection()
        grid.Rows(row).Selected = True
    End Sub

    Private Shared Function Column(ByVal grid As DataGridView, ByVal col As Integer) As String()
        ' Skips the grid's blank new-row placeholder, so an empty grid gives an empty array and
        ' each test compares only real entries.
        Return grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) r.Cells(col).Value.ToString).ToArray()
    End Function

    Private Shared Function Items(ByVal box As ComboBox) As String()
        ' Sorted so that comparisons with Stock, which also sorts, do not depend on the order the
        ' form fills the box.
        Return box.Items.Cast(Of Object)().Select(Function(o) o.ToString).OrderBy(Function(s) s).ToArray()
    End Function

    ''' <summary>Fills newPower: bought once when levels is empty, else in that many levels.</summary>
    Private Shared Function CustomPower(ByVal name As String, ByVal levels As String, ByVal book As String) As Action(Of Form)
        ' Every custom power costs 0.5 per level or per purchase; the power-point sums in the
        ' tests are built from that figure.
        Return Sub(f)
                   Dim power = DirectCast(f, Jackpoint.newPower)
                   power.newPowerNameTextBox.Text = name
                   power.newPowerCost.Text = "0.5"
                   ' Index 0 of the level-style box is used when levels is empty (bought once) and
                   ' index 1 otherwise, with the level text supplying the count.
                   power.newPowerLSComBox.SelectedIndex = If(levels = "", 0, 1)
                   power.newPowerLevelTextBox.Text = levels
                   power.bookTextBox.Text = book
                   power.Ok1.PerformClick()
               End Sub
    End Function

    ''' <summary>The first spell in the list that asks for no target.</summary>
    Private Shared Function Plain(ByVal form As Jackpoint.characterUpdater) As String
        ' Skips any spell whose name carries one of the six bracketed target qualifiers, so
        ' learning it asks only for a force; First throws if every spell has a qualifier.
        Return form.spellsComBox.Items.Cast(Of String)().First(Function(s) Not s.Contains("(Race)") And Not s.Contains("(Object)") And Not s.Contains("(Life Form)") And Not s.Contains("(Sense)") And Not s.Contains("(Skill)") And Not s.Contains("(Element)"))
    End Function

    ''' <summary>Names of the stock rows of a table (in Stuff.jpf) whose column has the value.</summary>
    Private Shared Function Stock(ByVal table As String, ByVal columnName As String, ByVal value As String) As String()
        ' A fresh DataSet is read on each call, so the result reflects the file as it is on disk
        ' at that moment.
        Dim stuff As New DataSet
        stuff.ReadXml(stuffPath, XmlReadMode.InferSchema)
        ' The match is a prefix test on the column text, so "Combat" also matches any longer value
        ' beginning with it; with an empty prefix every row matches. Names are sorted to line up
        ' with Items.
        Return stuff.Tables(table).Rows.Cast(Of DataRow)().Where(Function(r) r(columnName).ToString.StartsWith(value)).Select(Function(r) r("name").ToString).OrderBy(Function(s) s).ToArray()
    End Function

    Private Shared Function Power(ByVal name As String) As DataRow
        Dim stuff As New DataSet
        stuff.ReadXml(stuffPath, XmlReadMode.InferSchema)
        ' The name is placed inside a DataTable filter expression, and index 0 throws when no
        ' power row has that exact name.
        Return stuff.Tables("power").Select("name = '" & name & "'")(0)
    End Function

    Private Shared Function Cost(ByVal name As String) As Double
        ' The cost column is converted to a Double for the power-point sums, for example 6 - 2 *
        ' Cost("Improved Quickness") after two levels.
        Return CDbl(Power(name)("cost"))
    End Function

    ' ---- Spells ----

    ''' <summary>Also: the bought points outlast the Magic point that a cyberlink takes.</summary>
    <Fact>
    Public Sub BuySpellPointPaysFromSelectedCredstick()
        ' A Hermetic Mage starts with 6 spell points, the figure every spell test counts down
        ' from.
        Dim form = Open("Hermetic Mage")
        ' Chooses the credstick with 90000 on it as the source for the spell points bought below.
        Commit(form.resourceComBox, "90000")
        ' Three purchases raise the points from 6 to 9; the fourth click below is expected to be
        ' answered with a message and leave the total at 9.
        For i = 1 To 3
            form.buySpellPt.PerformClick()
        Next
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK))
            form.buySpellPt.PerformClick()
            Assert.Equal(1, answers.Seen.Count)
        End Using
        Assert.Equal("9", form.spellPoints.Text)
        ' Installing the cyberlink raises two dialogs, each answered with OK.
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK), DialogAnswers.Press(DialogResult.OK))
            Commit(form.CyberComBox, "BattleTac Cyberlink")
        End Using
        ' Magic drops by one and the spell points drop with it, from 9 to 8, while the three
        ' bought points remain.
        Assert.Equal({"5", "8"}, {form.magic.Text, form.spellPoints.Text})
    End Sub

    <Fact>
    Public Sub LearnSpellChargesItsForce()
        Dim form = Open("Hermetic Mage")
        Dim spell = Plain(form)
        ' Number(4) answers the force prompt, so the spell is learned at force 4 and costs 4 of
        ' the 6 points, leaving 2.
        Using answers As New DialogAnswers(Number(4))
            Commit(form.spellsComBox, spell)
        End Using
        Assert.Equal({spell}, Column(form.spellsDataGrid, 0))
        Assert.Equal({"4"}, Column(form.spellsDataGrid, 1))
        Assert.Equal("2", form.spellPoints.Text)
    End Sub

    ''' <summary>Also: OK on an empty target leaves the dialog open.</summary>
    <Fact>
    Public Sub QualifiedSpellTakesItsTarget()
        Dim form = Open("Hermetic Mage")
        Dim refused As Boolean
        ' The first OK press is made with the target still empty, and refused records whether the
        ' dialog stayed open; the target "Elves" is then filled in and OK pressed again.
        Using answers As New DialogAnswers(Sub(f)
                                               DirectCast(f, Jackpoint.contacts).OK.PerformClick()
                                               refused = f.DialogResult = DialogResult.None
                                               DirectCast(f, Jackpoint.contacts).SStypeName.Text = "Elves"
                                               DirectCast(f, Jackpoint.contacts).OK.PerformClick()
                                           End Sub, Number(2))
            Commit(form.spellsComBox, "Detect (Life Form)")
        End Using
        Assert.True(refused)
        ' The target is added to the spell's name after " - ".
        Assert.Equal({"Detect (Life Form) - Elves"}, Column(form.spellsDataGrid, 0))
        Assert.Equal("4", form.spellPoints.Text)
    End Sub

    ''' <summary>Also: Cancel on Change Force applied the change.</summary>
    <Fact>
    Public Sub ChangeSpellForceChargesTheDifferenceAndCancelKeepsIt()
        Dim form = Open("Hermetic Mage")
        ' The handlers are listed in the order the dialogs come up: the force when learning, then
        ' the cancelled change, then the change that goes through.
        Using answers As New DialogAnswers(Number(2), Sub(f)
                                                          DirectCast(f, Jackpoint.changeANumber).howManyPoints.Value = 5
                                                          f.DialogResult = DialogResult.Cancel
                                                      End Sub, Number(5))
            Commit(form.spellsComBox, Plain(form))
            Pick(form.spellsDataGrid, 0)
            form.changeSpellForce.PerformClick()
            ' After the cancelled dialog the force is still 2 and the points still 4, even though
            ' the spinner had been set to 5.
            Assert.Equal({"2"}, Column(form.spellsDataGrid, 1))
            Assert.Equal("4", form.spellPoints.Text)
            form.changeSpellForce.PerformClick()
        End Using
        ' Going from force 2 to force 5 charges only the difference of 3, so the points fall from
        ' 4 to 1.
        Assert.Equal({"5"}, Column(form.spellsDataGrid, 1))
        Assert.Equal("1", form.spellPoints.Text)
    End Sub

    ''' <summary>Also removing a spell: the custom spell was stored without its force, so removing it threw.</summary>
    <Fact>
    Public Sub CustomSpellIsLearnedAtItsForceAndRemovalRefundsIt()
        Dim form = Open("Hermetic Mage")
        ' The handler fills every field of the new-spell window before pressing OK; the spell's
        ' level of 3 is the force it is learned at.
        Using answers As New DialogAnswers(Sub(f)
                                               Dim spell = DirectCast(f, Jackpoint.newSpell)
                                               spell.newSpellNameTextBox.Text = "Test Bolt"
                                               spell.newSpellLevel.Value = 3
                                               spell.newSpellTypeComBox.SelectedItem = "Mana"
                                               spell.newSpellTarget.Text = "4"
                                               spell.newSpellDuration.SelectedItem = "Instant"
                                               spell.newSpellDrainNum.SelectedItem = "+1"
                                               spell.newSpellDrainLevel.SelectedItem = "(M)"
                                               spell.newSpellType2ComBox.SelectedItem = "Combat"
                                               spell.bookTextBox.Text = "SR.1"
                                               spell.Ok1.PerformClick()
                                           End Sub)
            form.addSpell.PerformClick()
        End Using
        ' The custom spell is added to the drop-down list and also learned right away, so 3 of the
        ' 6 points are spent.
        Assert.Contains("Test Bolt", Items(form.spellsComBox))
        Assert.Equal({"3"}, Column(form.spellsDataGrid, 1))
        Assert.Equal("3", form.spellPoints.Text)
        ' A click on the blank row selects no spell to remove, and adds none.
        form.TabControl1.SelectedTab = DirectCast(form.spellsDataGrid.Parent, TabPage)
        ' Gets the screen rectangle of the first cell in the new-row placeholder, so the mouse
        ' events below land on the blank row.
        Dim blank = form.spellsDataGrid.GetCellDisplayRectangle(0, form.spellsDataGrid.NewRowIndex, False)
        For Each mouseEvent In {"OnMouseDown", "OnMouseUp"}
            ' OnMouseDown and OnMouseUp are protected, so reflection is used to call them and
            ' imitate a real left click at a point 5 pixels inside that cell.
            GetType(DataGridView).GetMethod(mouseEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.spellsDataGrid, {New MouseEventArgs(MouseButtons.Left, 1, blank.X + 5, blank.Y + 5, 0)})
        Next
        Using answers As New DialogAnswers()
            form.removeSpell.PerformClick()
            ' Exactly one message box is expected, and the spell list is checked afterwards to
            ' confirm it is unchanged.
            Assert.Equal(1, answers.Seen.Count)
        End Using
        Assert.Equal({"Test Bolt"}, Column(form.spellsDataGrid, 0))
        Pick(form.spellsDataGrid, 0)
        form.removeSpell.PerformClick()
        Assert.Empty(Column(form.spellsDataGrid, 0))
        ' Removal gives back the full force of 3, so the points return to 6.
        Assert.Equal("6", form.spellPoints.Text)
    End Sub

    ''' <summary>The MitS book filter looked for "MitM." and never hid anything.</summary>
    <Fact>
    Public Sub BooksOfMitSAreLeftOutWhenNotAllowed()
        Program.Menu().Show()
        ' The flag is set before the form is opened, so the power list is built with MitS books
        ' turned off.
        Program.Menu().allowMitS = False
        Dim form = Open("Physical Adept")
        ' Two custom powers that differ only in their book prefix; only the one from the SR book
        ' should appear in the list.
        Using answers As New DialogAnswers(CustomPower("Test MitS", "", "MitS.20"), CustomPower("Test SR", "", "SR.20"))
            form.addPower.PerformClick()
            form.addPower.PerformClick()
        End Using
        Assert.DoesNotContain("Test MitS", Items(form.powersComBox))
        Assert.Contains("Test SR", Items(form.powersComBox))
    End Sub

    ' ---- Aspects and totems ----

    <Fact>
    Public Sub AspectLimitsSpellsAndSpirits()
        Dim form = Open("Aspected Magician:Fire Elementalist")
        ' A Fire Elementalist aspect limits the spell list to exactly the stock spells whose type2
        ' begins with "Combat".
        Assert.Equal(Stock("spell", "type2", "Combat"), Items(form.spellsComBox))
        ' It also limits the spirit list to a single entry, and the spell points stay at the
        ' starting 6.
        Assert.Equal({"Fire Elemental"}, Items(form.spiritsComBox))
        Assert.True(form.spellsComBox.Visible)
        Assert.Equal("6", form.spellPoints.Text)
    End Sub

    <Fact>
    Public Sub AspectAfterTheAttributesWorksOutTheSpellPool()
        Dim form = Open("Aspected Magician")
        ' UpButton steps each spinner up by one, the same as a click on its arrow, before any
        ' aspect is chosen.
        form.intelNat.UpButton()
        form.willNat.UpButton()
        Commit(form.aspectedComBox, "Fire Elementalist")
        ' The pool is worked out when the aspect is committed, from the raised values; for
        ' example, Intelligence 4 and Willpower 5 give Floor((4 + 5 + 6) / 3) = 5.
        Assert.Equal(CStr(Math.Floor((form.intelNat.Value + form.willNat.Value + 6) / 3)), form.SpellP.Text)
    End Sub

    <Fact>
    Public Sub TotemGivesItsSpellsSpiritsAndNotes()
        Dim form = Open("Aspected Magician:Shamanist")
        Commit(form.totemsComBox, "Bear")
        ' Bear limits the spells to the stock Health spells and the spirits to Forest Spirit, and
        ' writes its totem text at the start of the notes.
        Assert.Equal(Stock("spell", "type2", "Health"), Items(form.spellsComBox))
        Assert.Equal({"Forest Spirit"}, Items(form.spiritsComBox))
        Assert.StartsWith("Bear Totem", form.notesTextBox.Text)
    End Sub

    ''' <summary>Also: Cancel on Snake's wilderness or city choice keeps Gator whole.</summary>
    <Fact>
    Public Sub GatorAsksForWildernessOrCity()
        Dim form = Open("Aspected Magician:Shamanist")
        ' One DialogAnswers for each showing of the reused default instance.
        Using answers As New DialogAnswers(Sub(f) DirectCast(f, Jackpoint.wildOrUrbanTotem).OK.PerformClick())
            Commit(form.totemsComBox, "Gator")
        End Using
        Assert.Equal({"Lake Spirit", "River Spirit", "Swamp Spirit"}, Items(form.spiritsComBox))
        Using answers As New DialogAnswers(Sub(f)
                                               ' Choosing "Urban" on the second showing narrows the
                                               ' spirits to City Spirit alone.
                                               DirectCast(f, Jackpoint.wildOrUrbanTotem).wildOrUrbanComBox.SelectedItem = "Urban"
                                               DirectCast(f, Jackpoint.wildOrUrbanTotem).OK.PerformClick()
                                           End Sub)
            Commit(form.totemsComBox, "Gator")
        End Using
        Assert.Equal({"City Spirit"}, Items(form.spiritsComBox))
        ' Snake also asks wilderness or city; cancelling that question must leave the totem,
        ' spirits and spells that Gator set.
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.Cancel))
            Commit(form.totemsComBox, "Snake")
        End Using
        Assert.Equal("Gator", form.totemsComBox.SelectedItem)
        Assert.Equal({"City Spirit"}, Items(form.spiritsComBox))
        ' Gator's spells are the stock Combat and Detection spells, merged and sorted again to
        ' match Items.
        Assert.Equal(Stock("spell", "type2", "Combat").Concat(Stock("spell", "type2", "Detection")).OrderBy(Function(s) s), Items(form.spellsComBox))
    End Sub

    ''' <summary>Cancel on Gator, after a new aspect cleared the totem, leaves "Choose..." rather than the totem before.</summary>
    <Fact>
    Public Sub GatorCancelKeepsATotemThatTheAspectCleared()
        Dim form = Open("Aspected Magician:Shamanic Sorcerer")
        ' Raven is chosen under Shamanic Sorcerer, and then the aspect change to Shamanist clears
        ' it, so Raven is no longer the current totem when Gator is chosen.
        Commit(form.totemsComBox, "Raven")
        Commit(form.aspectedComBox, "Shamanist")
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.Cancel))
            Commit(form.totemsComBox, "Gator")
        End Using
        ' After the cancel the box shows its placeholder entry, not Raven.
        Assert.Equal("Choose...", form.totemsComBox.SelectedItem)
    End Sub

    ''' <summary>Snake lost its Detection spells, and the Cat text ended in a stray quote.</summary>
    <Fact>
    Public Sub SnakeKeepsDetectionAndCatTextEndsClean()
        Dim form = Open("Aspected Magician:Shamanist")
        Using answers As New DialogAnswers(Sub(f) DirectCast(f, Jackpoint.wildOrUrbanTotem).OK.PerformClick())
            Commit(form.totemsComBox, "Snake")
        End Using
        ' Snake gives the stock Detection, Illusion and Health spells; they are joined here and
        ' sorted before the comparison.
        Dim granted = Stock("spell", "type2", "Detection").Concat(Stock("spell", "type2", "Illusion")).Concat(Stock("spell", "type2", "Health"))
        Assert.Equal(granted.OrderBy(Function(s) s), Items(form.spellsComBox))
        Commit(form.totemsComBox, "Cat")
        ' Switching to Cat replaces the notes text, which must end at "lowest level.".
        Assert.EndsWith("lowest level.", form.notesTextBox.Text)
    End Sub

    ''' <summary>Eagle charged twice the cyberware essence and refunded it once.</summary>
    <Fact>
    Public Sub EagleRefundsTheEssenceItCharges()
        Dim form = Open("Shaman")
        Try
            ' A Datajack row costing 0.5 essence is added straight to the menu's cyberware table,
            ' and the form then recomputes essence from it.
            Dim ware = menu.cyberDT2.NewRow()
            ware(0) = "Datajack"
            ware(1) = "0.5"
            menu.cyberDT2.Rows.Add(ware)
            form.essence.Text = "5.5"
            form.calculateEssAndBioAndMP()
            Commit(form.totemsComBox, "Eagle")
            ' Eagle takes the cyberware's essence a second time: 5.5 - 0.5 = 5. Moving to Bear
            ' gives back that same 0.5, for 5.5.
            Assert.Equal("5", form.essence.Text)
            Commit(form.totemsComBox, "Bear")
            Assert.Equal("5.5", form.essence.Text)
        Finally
            ' The row is cleared from the shared menu table even when an assertion fails, so the
            ' menu table does not carry the Datajack further.
            menu.cyberDT2.Clear()
        End Try
    End Sub

    ''' <summary>A new aspect gave no Eagle Essence back, and Eagle refused after Bear left Bear's text in the notes.</summary>
    <Fact>
    Public Sub EagleIsUndoneByANewAspectAndLeavesNoTextWhenRefused()
        Dim form = Open("Aspected Magician:Shamanist")
        ' The 400000 credstick pays for the cyberlink here and for both cyber-arms further down.
        Commit(form.resourceComBox, "400000")
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK), DialogAnswers.Press(DialogResult.OK))
            Commit(form.CyberComBox, "BattleTac Cyberlink")
        End Using
        Commit(form.totemsComBox, "Eagle")
        ' With the cyberlink, essence is 5.7 before Eagle; Eagle takes another 0.3, for 5.4,
        ' compared to six decimal places.
        Assert.Equal(5.4, CDbl(form.essence.Text), 6)
        Commit(form.aspectedComBox, "Hermetic Conjurer")
        ' Changing the aspect drops the totem and gives back Eagle's 0.3, bringing essence back to
        ' 5.7.
        Assert.Equal(5.7, CDbl(form.essence.Text), 6)
        Commit(form.aspectedComBox, "Shamanist")
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK), DialogAnswers.Press(DialogResult.OK), DialogAnswers.Press(DialogResult.OK), DialogAnswers.Press(DialogResult.OK))
            ' Each arm raises two dialogs, so four OK answers cover both arms.
            Commit(form.CyberComBox, "Full Arm, Cyber-Obvious, Left")
            Commit(form.CyberComBox, "Full Arm, Cyber-Obvious, Right")
        End Using
        Commit(form.totemsComBox, "Bear")
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK))
            ' With the arms installed, Eagle is refused with a single warning, and the notes are
            ' expected to end up empty rather than holding Bear's text.
            Commit(form.totemsComBox, "Eagle")
            Assert.StartsWith("Warning", answers.Seen.Single())
        End Using
        Assert.Equal("", form.notesTextBox.Text)
    End Sub

    <Fact>
    Public Sub CustomTotemGivesAllSpellsAndNatureSpirits()
        Dim form = Open("Shaman")
        Commit(form.totemsComBox, "Use Custom Totem")
        ' The custom totem offers every stock spell; the empty prefix given to Stock matches all
        ' rows.
        Assert.Equal(Stock("spell", "name", ""), Items(form.spellsComBox))
        Assert.Contains("Sea Spirit", Items(form.spiritsComBox))
    End Sub

    ' ---- Adept powers ----

    ''' <summary>Also: a level change moves the attribute by the difference, and removal takes the levels off.</summary>
    <Fact>
    Public Sub BuyImprovedQuicknessRaisesTheAttribute()
        Dim form = Open("Physical Adept")
        ' The value and the minimum are both recorded, because the power raises the floor of the
        ' attribute as well as its value.
        Dim quickness = form.quickNat.Value
        Dim least = form.quickNat.Minimum
        Using answers As New DialogAnswers(Number(2))
            Commit(form.powersComBox, "Improved Quickness")
        End Using
        Assert.Equal({"2"}, Column(form.powersDataGrid, 1))
        Assert.Equal({quickness + 2, least + 2}, {form.quickNat.Value, form.quickNat.Minimum})
        ' Two levels cost twice the per-level cost from Stuff.jpf, taken from the 6 points an
        ' adept starts with.
        Assert.Equal(6 - 2 * Cost("Improved Quickness"), CDbl(form.PowerPoints.Text))
        Using answers As New DialogAnswers(Number(3))
            ' No row is picked first, so this changes the only power in the grid; going from level
            ' 2 to 3 moves both figures up by one more.
            form.changePowerLevel.PerformClick()
        End Using
        Assert.Equal({quickness + 3, least + 3}, {form.quickNat.Value, form.quickNat.Minimum})
        form.removePower.PerformClick()
        ' Removing the power takes all three levels off both the value and the minimum.
        Assert.Equal({quickness, least}, {form.quickNat.Value, form.quickNat.Minimum})
    End Sub

    ''' <summary>Also: a level change short of points leaves the attribute where it was.</summary>
    <Fact>
    Public Sub ChangeLevelPastTheMaximumIsRefusedWithNothingCharged()
        Dim form = Open("Physical Adept")
        Dim least = form.quickNat.Minimum
        ' Starting at 4 means buying 2 levels brings Quickness to 6, so the next level request
        ' pushes it past its limit.
        form.quickNat.Value = 4
        ' The answers, in order: buy at level 2, ask for level 6, close the warning, then ask for
        ' level 7 on the second attempt.
        Using answers As New DialogAnswers(Number(2), Number(6), DialogAnswers.Press(DialogResult.OK), Number(7))
            Commit(form.powersComBox, "Improved Quickness")
            form.changePowerLevel.PerformClick()
            Assert.StartsWith("Warning", answers.Seen.Last())
            ' The refused change leaves the value at 6 and charges no points; 6D makes both array
            ' elements Double.
            Assert.Equal({6D, 6 - 2 * Cost("Improved Quickness")}, {form.quickNat.Value, CDbl(form.PowerPoints.Text)})
            ' The value is lowered to its minimum, which the purchase has raised to least + 2,
            ' before the second change is tried.
            form.quickNat.Value = form.quickNat.Minimum
            form.changePowerLevel.PerformClick()
        End Using
        Assert.Equal({"2"}, Column(form.powersDataGrid, 1))
        ' The level remains 2, and value, minimum and points are exactly as they were after the
        ' purchase.
        Assert.Equal({least + 2, least + 2, 6 - 2 * Cost("Improved Quickness")}, {form.quickNat.Value, form.quickNat.Minimum, CDbl(form.PowerPoints.Text)})
    End Sub

    ''' <summary>Also: a second level of Improved Reflexes is refused while one is owned.</summary>
    <Fact>
    Public Sub RemovePowerRefundsAndUndoesIt()
        Dim form = Open("Physical Adept")
        Commit(form.powersComBox, "Improved Reflexes Level 1")
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK))
            Commit(form.powersComBox, "Improved Reflexes Level 2")
            Assert.StartsWith("Warning", answers.Seen.Single())
        End Using
        Assert.Equal({"Improved Reflexes Level 1"}, Column(form.powersDataGrid, 0))
        ' Level 1 of Improved Reflexes raises the natural initiative from 1 to 2, and removing it
        ' brings it back to 1 with all 6 points refunded.
        Assert.Equal("2", form.InitNat.Text)
        form.removePower.PerformClick()
        Assert.Empty(Column(form.powersDataGrid, 0))
        Assert.Equal("1", form.InitNat.Text)
        Assert.Equal("6", form.PowerPoints.Text)
    End Sub

    ''' <summary>Mystic Armor's gear row had no avail and no book, which broke the gear tooltips.</summary>
    <Fact>
    Public Sub MysticArmorGearRowHasAvailAndBook()
        Dim form = Open("Physical Adept")
        Using answers As New DialogAnswers(Number(2))
            Commit(form.powersComBox, "Mystic Armor")
        End Using
        ' The power is written into the menu's gear table as well, in row 0 because the character
        ' has no other gear.
        Dim armor = menu.gearDT2.Rows(0)
        ' Column 2 holds the armor rating "0/2" for level 2, column 9 an empty avail, and column
        ' 10 the book copied from the power's row in Stuff.jpf.
        Assert.Equal({"Mystic Armor", "0/2", "", Power("Mystic Armor")("book")}, {armor(0), armor(2), armor(9), armor(10)})
        ' Building the gear tooltips reads those columns; the test passes as long as this call
        ' returns without an exception.
        form.gearToolTips()
    End Sub

    ''' <summary>Relevelling Magical Power left the spell total and adeptMagic stale. Also: a cancelled level keeps the spells.</summary>
    <Fact>
    Public Sub MagicalPowerRelevelSetsSpellPointsThatLast()
        Dim form = Open("Hermetic Adept")
        ' The answers, in order: buy at level 1 and close a message, raise to level 2, learn a
        ' spell at force 3, then two level changes, the first cancelled and the second set to
        ' level 1.
        Using answers As New DialogAnswers(Number(1), DialogAnswers.Press(DialogResult.OK), Number(2), Number(3), DialogAnswers.Press(DialogResult.OK), DialogAnswers.Press(DialogResult.Cancel), DialogAnswers.Press(DialogResult.OK), Number(1))
            Commit(form.powersComBox, "Magical Power")
            Pick(form.powersDataGrid, 0)
            form.changePowerLevel.PerformClick()
            ' At level 2 the spell points come to 12.
            Assert.Equal("12", form.spellPoints.Text)
            Dim spell = Plain(form)
            Commit(form.spellsComBox, spell)
            Pick(form.powersDataGrid, 0)
            form.changePowerLevel.PerformClick()
            ' The spell learned at force 3 is still listed after the cancelled level change.
            Assert.Equal({spell}, Column(form.spellsDataGrid, 0))
            Pick(form.powersDataGrid, 0)
            form.changePowerLevel.PerformClick()
        End Using
        ' Going back to level 1 removes the learned spells.
        Assert.Empty(Column(form.spellsDataGrid, 0))
        form.calculateEssAndBioAndMP()
        ' Once essence and points are recomputed, the total is 6, the figure that matches level 1.
        Assert.Equal("6", form.spellPoints.Text)
    End Sub

    ''' <summary>The items read "Adapt" and the code "Adept", so a multi-path adept got no powers or points.</summary>
    <Fact>
    Public Sub MultiPathAdeptGetsPowersAndSpells()
        Dim form = Open("Shamanic Adept")
        ' A multi-path adept starts with 6 power points and 0 spell points, and both the power and
        ' totem boxes are shown.
        Assert.Equal({"6", "0"}, {form.PowerPoints.Text, form.spellPoints.Text})
        Assert.True(form.powersComBox.Visible)
        Assert.True(form.totemsComBox.Visible)
    End Sub

    ''' <summary>
    ''' Also: a custom power was stored with no level, its levels flag inverted and no book in one branch; and the
    ''' power point total was overwritten with the old balance (and rounded to a whole number), so the next essence change reset the points.
    ''' </summary>
    <Fact>
    Public Sub CustomPowersAreBoughtOnceOrInLevels()
        Dim form = Open("Physical Adept")
        ' The answers, in order: a once-bought power, a power with 2 levels, a message when the
        ' once-bought row is asked to change level, and level 4 for the levelled row.
        Using answers As New DialogAnswers(CustomPower("Test Once", "", "SR.2"), CustomPower("Test Levels", "2", "SR.2"), DialogAnswers.Press(DialogResult.OK), Number(4))
            form.addPower.PerformClick()
            form.addPower.PerformClick()
            Pick(form.powersDataGrid, 0)
            form.changePowerLevel.PerformClick()
            Pick(form.powersDataGrid, 1)
            form.changePowerLevel.PerformClick()
        End Using
        ' The once-bought power stays at level 1, while the levelled one moves from 2 to 4.
        Assert.Equal({"1", "4"}, Column(form.powersDataGrid, 1))
        Assert.Equal({"No", "Yes"}, Column(form.powersDataGrid, 3))
        Assert.Equal({"SR.2", "SR.2"}, Column(form.powersDataGrid, 4))
        ' 6 - 0.5 for the once-bought power - 4 × 0.5 for the levelled power = 3.5, keeping the
        ' half point.
        Assert.Equal("3.5", form.PowerPoints.Text)
        form.calculateEssAndBioAndMP()
        ' Recomputing essence and points must give the same 3.5.
        Assert.Equal("3.5", form.PowerPoints.Text)
        Pick(form.powersDataGrid, 1)
        form.removePower.PerformClick()
        ' Removing the four-level power gives back 2, for 5.5.
        Assert.Equal("5.5", form.PowerPoints.Text)
    End Sub

    ''' <summary>Also: a tick with no geas selected is taken back, and removal refunds the discounted cost.</summary>
    <Fact>
    Public Sub GeasBuysTheNextPowerForLess()
        Dim form = Open("Physical Adept")
        ' The willpower value of 2 sets the limit on how many geasa can be bought.
        form.willNat.Value = 2
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK), Geas("Needs a fetish"), Number(2))
            ' With no geas selected, the tick raises a message (answered with OK) and is cleared
            ' at once.
            form.buyGeasPowerCheckBox.Checked = True
            Assert.False(form.buyGeasPowerCheckBox.Checked)
            form.buyGeasaBtn.PerformClick()
            Pick(form.geasaDataGrid, 0)
            form.buyGeasPowerCheckBox.Checked = True
            ' Buys two levels while the geas tick is set; the form clears the tick after the
            ' purchase.
            Commit(form.powersComBox, "Improved Quickness")
        End Using
        Dim full = 2 * Cost("Improved Quickness")
        ' The discount is 25%, rounded up to a quarter point; for example, a full cost of 1.5
        ' gives 1.125, which rounds up to 1.25, leaving 4.75.
        Assert.Equal(6 - Math.Ceiling(full * 0.75 * 4) / 4, CDbl(form.PowerPoints.Text))
        Assert.False(form.buyGeasPowerCheckBox.Checked)
        form.removePower.PerformClick()
        ' Removal gives back the discounted amount actually paid, so the points return to exactly
        ' 6.
        Assert.Equal("6", form.PowerPoints.Text)
    End Sub

    ' ---- Spirits ----

    <Fact>
    Public Sub BindSpiritCostsForcePlusTwiceServices()
        Dim form = Open("Hermetic Mage")
        ' Gust is bound at force 2 with 1 service, costing 2 + 2 × 1 = 4 of the 6 points and
        ' leaving 2.
        Using answers As New DialogAnswers(SpiritStats("Gust", 2, 1))
            Commit(form.spiritsComBox, "Air Elemental")
        End Using
        ' Gale at force 7 is refused with a message, so only Gust remains and the points stay at
        ' 2.
        Using answers As New DialogAnswers(SpiritStats("Gale", 7, 0), DialogAnswers.Press(DialogResult.OK))
            Commit(form.spiritsComBox, "Air Elemental")
        End Using
        Assert.Equal({"Gust"}, Column(form.spiritsDataGrid, 0))
        ' Columns 1 to 3 of the spirit's row hold the spirit type, the force and the services.
        Assert.Equal({"Air Elemental", "2", "1"}, {Column(form.spiritsDataGrid, 1)(0), Column(form.spiritsDataGrid, 2)(0), Column(form.spiritsDataGrid, 3)(0)})
        Assert.Equal("2", form.spellPoints.Text)
    End Sub

    ''' <summary>Also: Remove Spirit with none left only warns.</summary>
    <Fact>
    Public Sub ReleaseSpiritRefundsItsCost()
        Dim form = Open("Hermetic Mage")
        Using answers As New DialogAnswers(SpiritStats("Gust", 2, 1))
            Commit(form.spiritsComBox, "Air Elemental")
        End Using
        Pick(form.spiritsDataGrid, 0)
        ' The spirit's 4 points are refunded; the second click finds no row and only shows a
        ' warning.
        form.removeSpirit.PerformClick()
        Assert.Empty(Column(form.spiritsDataGrid, 0))
        Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK))
            form.removeSpirit.PerformClick()
            Assert.StartsWith("Warning", answers.Seen.Single())
        End Using
        Assert.Equal("6", form.spellPoints.Text)
    End Sub

    <Fact>
    Public Sub ChangeSpiritForceChargesTheDifference()
        Dim form = Open("Hermetic Mage")
        ' The answers, in order: bind Gust, change to force 4, a cancelled change, a change to
        ' force 7, and the OK that closes its warning.
        Using answers As New DialogAnswers(SpiritStats("Gust", 2, 1), Number(4), Sub(f) f.DialogResult = DialogResult.Cancel, Number(7), DialogAnswers.Press(DialogResult.OK))
            Commit(form.spiritsComBox, "Air Elemental")
            Pick(form.spiritsDataGrid, 0)
            form.changeSpiritForce.PerformClick()
            Assert.Equal({"4"}, Column(form.spiritsDataGrid, 2))
            ' Going from force 2 to 4 charges the difference of 2, so the points fall from 2 to 0.
            Assert.Equal("0", form.spellPoints.Text)
            form.changeSpiritForce.PerformClick()
            form.changeSpiritForce.PerformClick()
            ' The cancelled change raises no warning; only the attempt at force 7 does.
            Assert.Equal(1, answers.Seen.Where(Function(s) s.StartsWith("Warning")).Count())
        End Using
        Assert.Equal({"4"}, Column(form.spiritsDataGrid, 2))
        ' Neither the cancelled change nor the refused one alters the force or the points.
        Assert.Equal("0", form.spellPoints.Text)
    End Sub

    ' ---- Geasa and initiation ----

    <Fact>
    Public Sub GeasaAreLimitedByWillpower()
        Dim form = Open("Hermetic Mage")
        ' With Willpower 1, only one geas may be bought, so the second purchase is refused.
        form.willNat.Value = 1
        Using answers As New DialogAnswers(Geas("Only at night"), DialogAnswers.Press(DialogResult.OK))
            form.buyGeasaBtn.PerformClick()
            form.buyGeasaBtn.PerformClick()
            ' Seen(1) is the second dialog, the warning shown for the second purchase.
            Assert.StartsWith("Warning", answers.Seen(1))
        End Using
        Assert.Equal({"Only at night"}, Column(form.geasaDataGrid, 0))
        ' Column 1 holds the book reference the form assigns to each geas.
        Assert.Equal({"MitS.31"}, Column(form.geasaDataGrid, 1))
    End Sub

    <Fact>
    Public Sub RemoveGeas()
        Dim form = Open("Hermetic Mage")
        ' Willpower 3 leaves room for the geas, so the test only exercises removal.
        form.willNat.Value = 3
        Using answers As New DialogAnswers(Geas("Only at night"))
            form.buyGeasaBtn.PerformClick()
        End Using
        Pick(form.geasaDataGrid, 0)
        form.removeGeas.PerformClick()
        Assert.Empty(Column(form.geasaDataGrid, 0))
    End Sub

    ''' <summary>Also: a second initiation raises the grade to 2.</summary>
    <Fact>
    Public Sub InitiateChargesSpellPointsAndLearnsMetamagic()
        Dim form = Open("Hermetic Mage")
        ' Setting the points to 20 by hand ensures both initiations can be paid for.
        form.spellPoints.Text = "20"
        Dim groupWithOrdeal As Action(Of Form) = Sub(f)
                                                     Dim choice = DirectCast(f, Jackpoint.initiation)
                                                     ' The two radio buttons choose group initiation with
                                                     ' an ordeal, the same options for both initiations.
                                                     choice.RadioButton2.Checked = True
                                                     choice.RadioButton4.Checked = True
                                                     choice.Button1.PerformClick()
                                                 End Sub
        Using answers As New DialogAnswers(groupWithOrdeal,
                                           Sub(f)
                                               DirectCast(f, Jackpoint.pickAMetamagic).ComboBox1.SelectedItem = "Centering"
                                               DirectCast(f, Jackpoint.pickAMetamagic).Button1.PerformClick()
                                           End Sub, groupWithOrdeal, DialogAnswers.Press(DialogResult.OK))
            form.initiateBtn.PerformClick()
            ' The first initiation costs 9 points (20 to 11), sets the grade to 1 and raises Magic
            ' from 6 to 7.
            Assert.Equal({"11", "1", "7"}, {form.spellPoints.Text, form.initiateGrade.Text, form.magic.Text})
            ' The second initiation raises no metamagic choice; it costs 9 more (11 to 2) and
            ' raises Magic to 8.
            form.initiateBtn.PerformClick()
        End Using
        Assert.Equal({"2", "2", "8"}, {form.spellPoints.Text, form.initiateGrade.Text, form.magic.Text})
        ' The chosen metamagic is written as row 0 of the table bound to the skills grid, with its
        ' type and book.
        Dim metamagic = DirectCast(form.skillsDataGrid.DataSource, DataTable).Rows(0)
        Assert.Equal({"Centering", "Metamagic", "MitS.72"}, {metamagic(0), metamagic(1), metamagic(4)})
    End Sub

    ' ---- Each tradition saved and loaded back ----

    <Fact>
    Public Sub EachTraditionKeepsItsMagicThroughSaveAndLoad()
        ' The database text is kept so the Finally block can write it back, undoing whatever the
        ' run changes in it.
        Dim stuff As String = File.ReadAllText(stuffPath)
        Dim folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "Characters")
        Try
            ' Covers a mage, a shaman, an aspected magician and an adept; the aspected entry uses
            ' the same colon split as Open.
            For Each tradition In {"Hermetic Mage", "Shaman", "Aspected Magician:Hermetic Sorcerer", "Physical Adept"}
                Dim form = Open(tradition)
                Dim kept As String()
                Try
                    form.characterName.Text = "Magic Test"
                    ' Bear is chosen for the Shaman before learning anything, since the totem sets
                    ' the shaman's spell and spirit lists.
                    If tradition = "Shaman" Then Commit(form.totemsComBox, "Bear")
                    ' The answers cover up to two forces, one spirit and one Mystic Armor level;
                    ' traditions that skip a step leave later answers unused.
                    Using answers As New DialogAnswers(Number(1), Number(1), SpiritStats("Wisp", 1, 0), Number(1))
                        If form.spellsComBox.Visible Then
                            ' Only spell names without a bracket are learned, so no target dialog
                            ' comes up.
                            Dim spells = form.spellsComBox.Items.Cast(Of String)().Where(Function(s) Not s.Contains("(")).Take(2).ToList()
                            spells.ForEach(Sub(s) Commit(form.spellsComBox, s))
                        End If
                        If form.spiritsComBox.Visible Then Commit(form.spiritsComBox, form.spiritsComBox.Items(0).ToString)
                        If form.powersComBox.Visible Then
                            Commit(form.powersComBox, "Improved Reflexes Level 1")
                            Commit(form.powersComBox, "Mystic Armor")
                        End If
                    End Using
                    kept = Column(form.spellsDataGrid, 0).Concat(Column(form.spiritsDataGrid, 0)).Concat(Column(form.powersDataGrid, 0)).ToArray()
                    ' Each tradition must learn at least two things, so the comparison after
                    ' loading is not trivially true.
                    Assert.True(kept.Length >= 2, tradition)
                    Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK), DialogAnswers.Press(DialogResult.OK))
                        Try
                            ' Saving also opens the printed sheet; where no program is set up to
                            ' open it, Windows raises a Win32Exception, which is ignored.
                            form.saveCharacter.PerformClick()
                        Catch ex As System.ComponentModel.Win32Exception
                            ' no viewer for the printed sheet on this machine
                        End Try
                    End Using
                Finally
                    Done(form)
                End Try
                ' A new menu and form are opened for the load, the same way Open does, but without
                ' choosing a tradition.
                menu = Program.Menu()
                menu.Show()
                menu.characterCreatorBtn.PerformClick()
                form = Forms.characterUpdater
                Try
                    Using answers As New DialogAnswers(Sub(f)
                                                           ' The editable combo box in the file dialog is the
                                                           ' file-name field; the full path is typed there and
                                                           ' Open is pressed.
                                                           Dim box = AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                                                           box.Text = Path.Combine(folder, "Magic Test.jpf")
                                                           AllControls(f).OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                                                       End Sub)
                        form.loadCharacter.PerformClick()
                    End Using
                    form.TabControl1.SelectedTab = form.TabPage4
                    Dim back = Column(form.spellsDataGrid, 0).Concat(Column(form.spiritsDataGrid, 0)).Concat(Column(form.powersDataGrid, 0))
                    ' Every name learned before saving must be back after loading; Except ignores
                    ' anything extra that the load adds.
                    Assert.Empty(kept.Except(back))
                    ' The saved magic type is the tradition before the colon, for example
                    ' "Aspected Magician".
                    Assert.Equal(tradition.Split(":"c)(0), form.magicTypeTextBox.Text)
                Finally
                    Done(form)
                End Try
            Next
        Finally
            File.WriteAllText(stuffPath, stuff)
            ' The saved character is written as both .jpf and .xml, and both files are deleted
            ' after the run.
            File.Delete(Path.Combine(folder, "Magic Test.jpf"))
            File.Delete(Path.Combine(folder, "Magic Test.xml"))
        End Try
    End Sub

    Private Shared Function AllControls(ByVal c As Control) As IEnumerable(Of Control)
        ' Walks the control tree depth-first, returning each control before its children, so
        ' controls nested inside panels are found too.
        Return c.Controls.Cast(Of Control)().SelectMany(Function(child) {child}.Concat(AllControls(child)))
    End Function
End Class
