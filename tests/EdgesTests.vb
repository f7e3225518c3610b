''' <summary>
''' The character form's edges and flaws, contacts and enemies, becoming a ghoul, the printed sheet and the stock lists.
''' The lists are read from the tables behind the grids.
''' </summary>
Public Class EdgesTests
    Implements IDisposable

    Private Shared ReadOnly files As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files")
    Private Shared ReadOnly stuffPath As String = Path.Combine(files, "DBs", "Stuff.jpf")
    ''' <summary>
    ''' Holds the form the test opened last, so Dispose can close it even when an assertion stops
    ''' the test partway.
    ''' </summary>
    Private opened As Jackpoint.characterUpdater

    ''' <summary>
    ''' Opens the character form as the menu does, with the karma a new character starts with.
    ''' </summary>
    Private Function OpenForm() As Jackpoint.characterUpdater
        Program.Menu()
        Dim form As Jackpoint.characterUpdater = Forms.characterUpdater
        opened = form
        form.Show()
        Return form
    End Function

    ''' <summary>Closes the form that the test opened last, unless the test closed it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The IsDisposed check skips a form the test has already closed, as CloseAndRestore does.
        If opened IsNot Nothing AndAlso Not opened.IsDisposed Then opened.Close()
    End Sub

    ''' <summary>
    ''' Chooses an item in a drop-down on its tab, which commits the choice as a user's click does, answering the
    ''' windows it opens with the steps given (any other gets Cancel). Returns the windows seen.
    ''' </summary>
    Private Shared Function Pick(ByVal box As ComboBox, ByVal item As Object, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        ' The tab holding the box is selected first, so the box is on the page that is shown.
        OnTab(box)
        box.SelectedItem = item
        ' This assertion fails when the box does not list the item, because SelectedItem then does
        ' not hold it.
        Assert.Equal(item, box.SelectedItem)
        Using answers As New DialogAnswers(steps)
            ' Setting SelectedItem in code does not raise SelectionChangeCommitted, so the
            ' protected OnSelectionChangeCommitted is called by reflection. The call is made
            ' inside the Using so that a modal window the handler opens runs its message loop
            ' while the Idle handler is attached, and gets answered.
            GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
            ' Each given step must have been used, so a window the test expected cannot silently
            ' fail to appear.
            Assert.Equal(0, answers.Unused)
            Return answers.Seen
        End Using
    End Function

    ''' <summary>Takes an edge or flaw from whichever of the eight drop-downs lists it.</summary>
    Private Shared Function PickEdge(ByVal form As Jackpoint.characterUpdater, ByVal name As String, ByVal ParamArray steps() As Action(Of Form)) As List(Of String)
        Dim boxes = {form.EFAttribComBox, form.EFSkillsComBox, form.EFPhysicalComBox, form.EFMentalComBox, form.EFSocialComBox, form.EFMagicalComBox, form.EFMatrixComBox, form.EFMiscComBox}
        ' First throws when none of the drop-downs lists the name, so a misspelt edge fails the
        ' test at this point.
        Return Pick(boxes.First(Function(box) box.Items.Contains(name)), name, steps)
    End Function

    ''' <summary>Ticks or clears the ghoul box, answering the windows it opens as Pick does.</summary>
    Private Shared Sub Ghoul(ByVal form As Jackpoint.characterUpdater, ByVal checked As Boolean, ByVal ParamArray steps() As Action(Of Form))
        OnTab(form.GhoulCheckBox)
        Using answers As New DialogAnswers(steps)
            ' Setting Checked raises the form's handler right away, so any windows it opens are
            ' answered inside this Using.
            form.GhoulCheckBox.Checked = checked
            Assert.Equal(0, answers.Unused)
        End Using
    End Sub

    ''' <summary>
    ''' Walks up the Parent chain to the enclosing TabPage and selects it in its TabControl. The
    ''' control must sit on a tab, or the walk reaches Nothing and throws.
    ''' </summary>
    Private Shared Sub OnTab(ByVal control As Control)
        Dim page As Control = control
        While Not TypeOf page Is TabPage
            page = page.Parent
        End While
        DirectCast(page.Parent, TabControl).SelectedTab = DirectCast(page, TabPage)
    End Sub

    Private Shared Function Rows(ByVal grid As DataGridView) As DataRow()
        ' Reads the DataTable bound to the grid rather than its cells. The cast throws if the grid
        ' is bound to anything else.
        Return DirectCast(grid.DataSource, DataTable).Rows.Cast(Of DataRow)().ToArray()
    End Function

    Private Shared Function Names(ByVal grid As DataGridView) As String()
        ' Column 0 of each row holds the shown name.
        Return Rows(grid).Select(Function(r) r(0).ToString()).ToArray()
    End Function

    ''' <summary>Selects row i of a grid and clicks its Remove button.</summary>
    Private Shared Sub Remove(ByVal grid As DataGridView, ByVal i As Integer, ByVal button As Button)
        OnTab(grid)
        ' The selection is cleared first, so only row i is selected when the button is clicked.
        grid.ClearSelection()
        grid.Rows(i).Selected = True
        Using answers As New DialogAnswers()
            button.PerformClick()
            ' No window is expected. Any window that does appear is cancelled and recorded in
            ' Seen, which fails this check.
            Assert.Empty(answers.Seen)
        End Using
    End Sub

    Private Shared Function Named(ByVal name As String) As Action(Of Form)
        ' This step answers the contacts window by typing the name and pressing OK.
        Return Sub(f)
                   DirectCast(f, Jackpoint.contacts).SStypeName.Text = name
                   DirectCast(f, Jackpoint.contacts).OK.PerformClick()
               End Sub
    End Function

    ''' <summary>
    ''' Sets Intelligence and Charisma, and Willpower 0 so that the ghoul's roll counts no dice (no sixes), and ticks
    ''' the ghoul box, pressing OK in the window it opens. Returns the karma there was before the tick.
    ''' </summary>
    Private Shared Function BecomeGhoul(ByVal form As Jackpoint.characterUpdater, ByVal intel As Integer, ByVal charisma As Integer) As Decimal
        form.intelNat.Value = intel
        form.charNat.Value = charisma
        form.willNat.Value = 0
        Dim karma As Decimal = form.goodKarma.Value
        Ghoul(form, True, DialogAnswers.Press(DialogResult.OK))
        Return karma
    End Function

    ''' <summary>
    ''' Clicks Save and Print Character with the xdg-open stand-in on the PATH and returns the printed sheet's XML as
    ''' it was while the sheet was open. Stuff.jpf and the character file are put back by the caller.
    ''' </summary>
    Private Shared Function SaveAndPrint(ByVal form As Jackpoint.characterUpdater) As String
        ' PATH applies to the whole process, so it is saved here and restored in Finally to keep
        ' it from leaking into later tests.
        Dim path0 As String = Environment.GetEnvironmentVariable("PATH")
        Dim sheet As String = Nothing
        ' The sheet is written to the Characters folder under the character's name, for example
        ' "Edges Test.xml".
        Dim sheetPath As String = Path.Combine(files, "Characters", form.characterName.Text & ".xml")
        Try
            ' The stubs folder, four parent levels above the base directory, goes in front of the
            ' existing PATH with ":" as the separator, so the programs in it are found first.
            Environment.SetEnvironmentVariable("PATH", Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs")) & ":" & path0)
            ' Two windows are answered in order. The first gets OK. The second reads the sheet
            ' while that window is still open, which is the only moment its text is captured, and
            ' then gets OK.
            Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK), Sub(f)
                                                                                        sheet = File.ReadAllText(sheetPath)
                                                                                        f.DialogResult = DialogResult.OK
                                                                                    End Sub)
                form.saveCharacter.PerformClick()
                Assert.Equal(0, answers.Unused)
            End Using
        Finally
            Environment.SetEnvironmentVariable("PATH", path0)
        End Try
        ' Once the last window has closed, the sheet file is expected to be gone.
        Assert.False(File.Exists(sheetPath))
        Return sheet
    End Function

    Private Shared Sub CloseAndRestore(ByVal form As Jackpoint.characterUpdater, ByVal stuff As String)
        form.Close()
        ' A save that stopped halfway leaves its writer open on the file, so the file is replaced, not rewritten.
        File.Delete(stuffPath)
        File.WriteAllText(stuffPath, stuff)
        ' File.Delete does not throw when the file is missing, so this also works for tests that
        ' never saved a character.
        File.Delete(Path.Combine(files, "Characters", "Edges Test.jpf"))
    End Sub

    <Fact>
    Public Sub EdgesAndFlawsAreTakenFromTheirDropDownsAndRemoved()
        Dim form = OpenForm()
        ' The karma is read before any pick, so the check below can subtract what the grid rows
        ' hold.
        Dim karma As Decimal = form.goodKarma.Value
        PickEdge(form, "Exceptional Body")
        PickEdge(form, "Infirm -1")
        Assert.Equal({"Exceptional Body", "Infirm -1"}, Names(form.edgesFlawsDataGrid))
        ' The karma left should equal the start minus the sum of column 1 over the rows in the
        ' grid.
        Assert.Equal(karma - Rows(form.edgesFlawsDataGrid).Sum(Function(r) CInt(r(1))), form.goodKarma.Value)
        ' The body maximum is 7 with both picks and 6 once Exceptional Body is removed, so
        ' removing that edge lowers the limit by one.
        Assert.Equal(7, form.bodyNat.Maximum)
        Remove(form.edgesFlawsDataGrid, 0, form.removeEdgeFlaw)
        Assert.Equal({"Infirm -1"}, Names(form.edgesFlawsDataGrid))
        Assert.Equal(karma - CInt(Rows(form.edgesFlawsDataGrid)(0)(1)), form.goodKarma.Value)
        Assert.Equal(6, form.bodyNat.Maximum)
    End Sub

    ''' <summary>An edge short of points is refused before its bonus point is applied.</summary>
    <Fact>
    Public Sub EdgeShortOfPointsRaisesNothing()
        Dim form = OpenForm()
        form.otakuCheckBox.Checked = True
        Pick(form.raceComBox, "Shapeshifter")
        Pick(form.magicComBox, "Hermetic Mage")
        Pick(form.resourceComBox, "1000000")
        ' Each attribute is raised by one only while at least 2 karma remains, which drains the
        ' karma below 2 before the edge is tried.
        For Each attribute In {form.quickNat, form.strNat, form.charNat, form.intelNat, form.willNat}
            If form.goodKarma.Value >= 2 Then attribute.Value += 1
        Next
        Assert.True(form.goodKarma.Value < 2)
        Dim body As Decimal = form.bodyNat.Value
        ' Single requires exactly one window, and it must begin with "Warning".
        Assert.StartsWith("Warning", PickEdge(form, "Bonus Body Point", DialogAnswers.Press(DialogResult.OK)).Single())
        Assert.Equal(body, form.bodyNat.Value)
        Assert.Empty(Names(form.edgesFlawsDataGrid))
    End Sub

    <Fact>
    Public Sub AptitudeAndAllergyAskForWhatTheyAreFor()
        Dim form = OpenForm()
        Dim skill As String = Nothing
        PickEdge(form, "Aptitude", Sub(f)
                                       Dim picker = DirectCast(f, Jackpoint.pickASkill)
                                       ' The last skill listed is chosen, and the name captured
                                       ' here builds the expected grid entry.
                                       picker.EFSkillComBox.SelectedIndex = picker.EFSkillComBox.Items.Count - 1
                                       skill = picker.EFSkillComBox.SelectedItem
                                       picker.OK.PerformClick()
                                   End Sub)
        PickEdge(form, "Allergy", Sub(f)
                                      Dim allergy = DirectCast(f, Jackpoint.allergyPhobia)
                                      allergy.allergyPhobName.Text = "Pollen"
                                      allergy.severeComBox.SelectedItem = "Moderate"
                                      allergy.OK.PerformClick()
                                  End Sub)
        ' The grid names follow the patterns "Aptitude - <skill>" and "<severity> Allergy to
        ' <name>".
        Assert.Equal({"Aptitude - " & skill, "Moderate Allergy to Pollen"}, Names(form.edgesFlawsDataGrid))
    End Sub

    <Fact>
    Public Sub NewEdgeFlawIsListedUnderItsTypeTakenAndReadAtNextOpening()
        ' The new edge is saved into Stuff.jpf, so the shipped text is kept here for
        ' CloseAndRestore to put back.
        Dim stuff As String = File.ReadAllText(stuffPath)
        Dim form = OpenForm()
        Try
            ' This name also names the saved character file, "Edges Test.jpf", which
            ' CloseAndRestore deletes.
            form.characterName.Text = "Edges Test"
            OnTab(form.addEdgeFlaw)
            Using answers As New DialogAnswers(Sub(f)
                                                   Dim edge = DirectCast(f, Jackpoint.newEdgeFlaw)
                                                   edge.newEFName.Text = "Lucky Streak"
                                                   edge.newEFRatingComBox.SelectedItem = "2"
                                                   edge.newEFTypeComBox.SelectedItem = "Social"
                                                   edge.bookTextBox.Text = "Home"
                                                   edge.OK.PerformClick()
                                               End Sub)
                form.addEdgeFlaw.PerformClick()
            End Using
            Assert.Contains("Lucky Streak", form.EFSocialComBox.Items.Cast(Of String)().ToArray())
            Assert.Equal({"Lucky Streak"}, Names(form.edgesFlawsDataGrid))
            ' A rating of "2" takes 2 from the points a new character starts with.
            Assert.Equal(Program.Menu().pointsSetTo - 2, form.goodKarma.Value)
            SaveAndPrint(form)
            form.Close()
            ' A fresh form must list the new edge, which shows it was read back from the saved
            ' stock list.
            form = OpenForm()
            Assert.Contains("Lucky Streak", form.EFSocialComBox.Items.Cast(Of String)().ToArray())
        Finally
            CloseAndRestore(form, stuff)
        End Try
    End Sub

    <Fact>
    Public Sub SensitiveSystemBarsBioRejection()
        Dim form = OpenForm()
        PickEdge(form, "Sensitive System Non-Magical")
        ' No steps are given, so the one window raised by refusing Bio-Rejection is cancelled, and
        ' the grid keeps only the first flaw.
        Assert.Single(PickEdge(form, "Bio-Rejection Non-Magical"))
        Assert.Equal({"Sensitive System Non-Magical"}, Names(form.edgesFlawsDataGrid))
    End Sub

    <Fact>
    Public Sub RemovingAnotherEdgeKeepsInfirmLimit()
        Dim form = OpenForm()
        ' With the limits box cleared, the body maximum is 8 with both picks and stays 8 after
        ' Exceptional Body is removed.
        form.limitsCheckBox.Checked = False
        PickEdge(form, "Exceptional Body")
        PickEdge(form, "Infirm -1")
        Assert.Equal(8, form.bodyNat.Maximum)
        Remove(form.edgesFlawsDataGrid, 0, form.removeEdgeFlaw)
        Assert.Equal({"Infirm -1"}, Names(form.edgesFlawsDataGrid))
        Assert.Equal(8, form.bodyNat.Maximum)
    End Sub

    <Fact>
    Public Sub ContactsAndEnemiesAreAddedByNameAndRemoved()
        Dim form = OpenForm()
        Pick(form.contactsComBox, "Contact", Named("Fixer Joe"))
        Pick(form.contactsComBox, "Enemy, Level 2", Named("Lone Star Cop"))
        ' Columns 0, 1 and 2 hold the name, level and kind. "Contact" gives level 1, and "Enemy,
        ' Level 2" gives level 2 of kind Enemy.
        Assert.Equal({"Fixer Joe|1|Contact", "Lone Star Cop|2|Enemy"}, Rows(form.contactsDataGrid).Select(Function(r) r(0) & "|" & r(1) & "|" & r(2)).ToArray())
        Remove(form.contactsDataGrid, 0, form.removeContact)
        Assert.Equal({"Lone Star Cop"}, Names(form.contactsDataGrid))
    End Sub

    <Fact>
    Public Sub ContactWithNoNameCostsNothing()
        Dim form = OpenForm()
        Dim sticks = DirectCast(form.credstickDataGrid.DataSource, DataTable)
        ' Two credsticks are added, and the first one is selected before any contact is picked.
        sticks.Rows.Add("Credstick", "Edges Test", "10000", "")
        sticks.Rows.Add("Credstick", "Edges Test", "0", "")
        OnTab(form.credstickDataGrid)
        form.credstickDataGrid.ClearSelection()
        form.credstickDataGrid.Rows(0).Selected = True
        ' The first two picks are cancelled in the name window, and the final check shows that
        ' they added no row.
        Pick(form.contactsComBox, "Buddy", DialogAnswers.Press(DialogResult.Cancel))
        Pick(form.contactsComBox, "Contact", DialogAnswers.Press(DialogResult.Cancel))
        Pick(form.contactsComBox, "Buddy", Named("Buddy Bob"))
        Pick(form.contactsComBox, "Contact", Named("One"))
        Pick(form.contactsComBox, "Contact", Named("Two"))
        Assert.Equal({"Buddy Bob", "One", "Two"}, Names(form.contactsDataGrid))
    End Sub

    <Fact>
    Public Sub BecomingAGhoulAddsItsFlawsTraitsAndCost()
        Dim form = OpenForm()
        Dim karma As Decimal = BecomeGhoul(form, 5, 5)
        ' Becoming a ghoul adds four rows, each marked "- Ghoul".
        Assert.Equal({"Sensitive System Non-Magical - Ghoul", "Mild Allergy to Sunlight - Ghoul", "Blind - Ghoul", "Enhanced Hearing and Smell - Ghoul"}, Names(form.edgesFlawsDataGrid))
        Assert.Equal(karma - Program.Menu().raceCostGhoul, form.goodKarma.Value)
        Assert.Equal(5.5, CDbl(form.essence.Text))
        ' With Intelligence set to 5, the ghoul leaves it at 3.
        Assert.Equal(3, form.intelNat.Value)
        Assert.StartsWith("Dietary Requirement", form.notesTextBox.Text)
        ' Clearing the box with no steps leaves it ticked, so the change cannot be undone this
        ' way.
        Ghoul(form, False)
        Assert.True(form.GhoulCheckBox.Checked)
    End Sub

    <Fact>
    Public Sub GhoulRefusedForKarmaGivesNothingBack()
        Dim form = OpenForm()
        ' Otaku, Shapeshifter, Hermetic Mage and 1,000,000 nuyen leave less karma than a ghoul costs.
        form.otakuCheckBox.Checked = True
        Pick(form.raceComBox, "Shapeshifter")
        Pick(form.magicComBox, "Hermetic Mage")
        Pick(form.resourceComBox, "1000000")
        Dim karma As Decimal = form.goodKarma.Value
        ' The karma left must be below raceCostGhoul for the refusal to be tested.
        Assert.True(karma < Program.Menu().raceCostGhoul)
        Ghoul(form, True, DialogAnswers.Press(DialogResult.OK))
        Assert.False(form.GhoulCheckBox.Checked)
        Assert.Equal(karma, form.goodKarma.Value)
        ' The essence text stays "6", so nothing of the ghoul was applied.
        Assert.Equal("6", form.essence.Text)
    End Sub

    <Fact>
    Public Sub GhoulRefusedForEssenceGivesBackKarmaAndItsFlawOnly()
        Dim form = OpenForm()
        form.essence.Text = "0.5"
        ' Choosing a tradition reads Essence from its box.
        Pick(form.magicComBox, "Non-Magical")
        Dim karma As Decimal = BecomeGhoul(form, 5, 5)
        Assert.False(form.GhoulCheckBox.Checked)
        Assert.Equal(karma, form.goodKarma.Value)
        Assert.Equal(0.5, CDbl(form.essence.Text))
        ' A refusal for Essence leaves the grid empty.
        Assert.Empty(Names(form.edgesFlawsDataGrid))
        ' Bio-Rejection can be taken afterwards, which shows no ghoul Sensitive System flaw was
        ' left behind to bar it.
        PickEdge(form, "Bio-Rejection Non-Magical")
        Assert.Equal({"Bio-Rejection Non-Magical"}, Names(form.edgesFlawsDataGrid))
    End Sub

    ''' <summary>Also: the player's own copy of the required flaw is kept, with the points it gave.</summary>
    <Fact>
    Public Sub GhoulRefusedAtCharismaPutsIntelligenceBack()
        Dim form = OpenForm()
        PickEdge(form, "Sensitive System Non-Magical")
        ' Intelligence 3 and Charisma 1 lead to a refusal at the Charisma step.
        Dim karma As Decimal = BecomeGhoul(form, 3, 1)
        Assert.False(form.GhoulCheckBox.Checked)
        Assert.Equal(3, form.intelNat.Value)
        Assert.Equal(karma, form.goodKarma.Value)
        ' The player's own copy of the flaw stays as the only row.
        Assert.Equal({"Sensitive System Non-Magical"}, Names(form.edgesFlawsDataGrid))
    End Sub

    <Fact>
    Public Sub SaveWritesTheSheetWithRaceAndMagicTypeAndOpensIt()
        Dim stuff As String = File.ReadAllText(stuffPath)
        Dim form = OpenForm()
        Try
            form.characterName.Text = "Edges Test"
            form.raceTextBox.Text = "Ork"
            form.magicTypeTextBox.Text = "Hermetic Mage"
            PickEdge(form, "Exceptional Body")
            Dim sheet As String = SaveAndPrint(form)
            ' The sheet's stylesheet instruction must point at characterSheet.xsl.
            Assert.Contains("href=""characterSheet.xsl""", sheet)
            Assert.Contains("<race>Ork</race>", sheet)
            Assert.Contains("<magicType>Hermetic Mage</magicType>", sheet)
            Dim page As New StringWriter
            Dim stylesheet As New Xml.Xsl.XslCompiledTransform
            stylesheet.Load(Path.Combine(files, "Characters", "characterSheet.xsl"))
            stylesheet.Transform(Xml.XmlReader.Create(New StringReader(sheet)), Nothing, page)
            For Each shown In {"Edges Test", "Ork", "Hermetic Mage", "Exceptional Body"}
                ' The shipped stylesheet is applied, and h1 tags are turned into td so that the
                ' name heading and the table cells can be checked with one pattern.
                Assert.Contains("<td>" & shown & "</td>", page.ToString().Replace("<h1>", "<td>").Replace("</h1>", "</td>"))
            Next
        Finally
            CloseAndRestore(form, stuff)
        End Try
    End Sub

    <Fact>
    Public Sub GhoulIsSavedAndPrintedWithItsFlaws()
        Dim stuff As String = File.ReadAllText(stuffPath)
        Dim form = OpenForm()
        Try
            form.characterName.Text = "Edges Test"
            BecomeGhoul(form, 5, 5)
            Dim flaw As String = "<name>Enhanced Hearing and Smell - Ghoul</name>"
            Assert.Contains(flaw, SaveAndPrint(form))
            ' The ghoul flaw must appear both in the printed sheet and in the saved character
            ' file.
            Assert.Contains(flaw, File.ReadAllText(Path.Combine(files, "Characters", "Edges Test.jpf")))
        Finally
            CloseAndRestore(form, stuff)
        End Try
    End Sub

    <Fact>
    Public Sub CustomPowerWithoutBookIsSavedWithTheWholeStockList()
        Dim stuff As String = File.ReadAllText(stuffPath)
        Dim form = OpenForm()
        Try
            form.characterName.Text = "Edges Test"
            Pick(form.magicComBox, "Physical Adept")
            OnTab(form.addPower)
            ' New Power, bought in levels, with its book left empty.
            Using answers As New DialogAnswers(Sub(f)
                                                   Dim power = DirectCast(f, Jackpoint.newPower)
                                                   power.newPowerNameTextBox.Text = "Custom Power"
                                                   power.newPowerCost.Text = "1"
                                                   power.newPowerLSComBox.SelectedIndex = 1
                                                   power.newPowerLevelTextBox.Text = "2"
                                                   power.Ok1.PerformClick()
                                               End Sub)
                form.addPower.PerformClick()
            End Using
            SaveAndPrint(form)
            Dim saved As New DataSet
            ' Stuff.jpf is read back the same way its readers load it.
            saved.ReadXml(stuffPath, XmlReadMode.InferSchema)
            Assert.Contains("Custom Power", saved.Tables("power").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
            ' "ward" is the last table of the stock list, so finding it shows the list was written
            ' out to its end.
            Assert.NotNull(saved.Tables("ward"))
        Finally
            CloseAndRestore(form, stuff)
        End Try
    End Sub
End Class
