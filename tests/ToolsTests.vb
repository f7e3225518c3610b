''' <summary>
''' The GM console's tool windows: security system, magical group, random person, cross-reference and group perception.
''' Tests that write a data file put the shipped one back (or remove theirs) when they end.
''' </summary>
Public Class ToolsTests

    ''' <summary>
    ''' Random People.jpf and the Game Master Files folder are found next to the test binaries, as
    ''' the settings file is.
    ''' </summary>
    Private Shared ReadOnly peoplePath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "DBs", "Random People.jpf")
    Private Shared ReadOnly gmFolder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Game Master Files")

    ''' <summary>Ann (row 0), Bob and Carol: Ann and Carol are Wage Workers, only Bob is used.</summary>
    Private Const ann As String = "<person name=""Ann"" gender=""Female"" age=""30"" race=""Human"" cat1=""Wage Worker"" special1=""Retail"" cat2=""Socialite"" special2=""Club Hopper"" cat3="""" special3="""" descript=""Ann's notes"" used=""False"" />"
    ''' <summary>
    ''' The three people are joined with CRLF and end with a line break. One test turns every used
    ''' flag to True in this exact text, then compares the file with it character for character, so
    ''' any rewrite of the file would show.
    ''' </summary>
    Private Const people As String = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & "<people>" & vbCrLf & "  " & ann & vbCrLf &
        "  <person name=""Bob"" gender=""Male"" age=""40"" race=""Ork"" cat1=""SINless"" special1=""Thief"" cat2="""" special2="""" cat3="""" special3="""" descript=""Bob's notes"" used=""True"" />" & vbCrLf &
        "  <person name=""Carol"" gender=""Female"" age=""25"" race=""Elf"" cat1=""Wage Worker"" special1=""Club Hopper"" cat2="""" special2="""" cat3="""" special3="""" descript=""Carol's notes"" used=""False"" />" & vbCrLf &
        "</people>" & vbCrLf

    ''' <summary>Writes Random People.jpf, runs the test with the random person window, then restores the file.</summary>
    Private Shared Sub WithPeople(ByVal content As String, ByVal test As Action(Of Jackpoint.randomPerson))
        ' Nothing marks a file that did not exist, so the cleanup deletes the test file instead of
        ' writing text back.
        Dim shipped As String = If(File.Exists(peoplePath), File.ReadAllText(peoplePath), Nothing)
        ' The test content is written before the window is shown.
        File.WriteAllText(peoplePath, content)
        Try
            Dim window As Jackpoint.randomPerson = Forms.randomPerson
            window.Show()
            test(window)
        Finally
            ' Both windows are closed, since the match-name tests also open the Cross-Reference
            ' window. Closing a default form that was shown disposes it, so the next access
            ' through Forms builds a fresh one.
            Forms.secondRandomPerson.Close()
            Forms.randomPerson.Close()
            ' The original file comes back even when the test throws, because this runs in
            ' Finally.
            If shipped Is Nothing Then File.Delete(peoplePath) Else File.WriteAllText(peoplePath, shipped)
        End Try
    End Sub

    ''' <summary>The used flag of each person in Random People.jpf, by name.</summary>
    Private Shared Function UsedInFile() As Dictionary(Of String, String)
        Dim saved As New DataSet
        saved.ReadXml(peoplePath, XmlReadMode.InferSchema)
        ' Values come back as strings ("True"/"False") under InferSchema. ToDictionary would throw
        ' if two people shared a name.
        Return saved.Tables("person").Rows.Cast(Of DataRow)().ToDictionary(Function(r) CStr(r("name")), Function(r) CStr(r("used")))
    End Function

    ''' <summary>Presses the file dialog's Open button, which takes the file name shown in the dialog.</summary>
    Private Shared Sub PressOpen(ByVal dialog As Form)
        ' The dialog's controls are searched depth-first with an explicit stack. The first Button
        ' whose text is "Open" is clicked. If there is none, the method returns without doing
        ' anything.
        Dim pending As New Stack(Of Control)({dialog})
        Do While pending.Count > 0
            Dim c As Control = pending.Pop()
            If TypeOf c Is Button AndAlso c.Text = "Open" Then DirectCast(c, Button).PerformClick() : Exit Sub
            For Each child As Control In c.Controls
                pending.Push(child)
            Next
        Loop
    End Sub

    <Fact>
    Public Sub RandomPersonModesFillOrHideTheFilterBoxes()
        WithPeople(people, Sub(window)
                               ' Before a mode is chosen, the first filter box is hidden.
                               Assert.False(window.ComboBox1.Visible)
                               window.RadioButton1.PerformClick()
                               Assert.True(window.ComboBox1.Visible)
                               ' Category mode offers 9 entries and specialization mode 42, while
                               ' the file holds only three categories and three specializations,
                               ' so the lists come from the window and not from the file.
                               Assert.Equal(9, window.ComboBox1.Items.Count)
                               Assert.Equal("No Second Category", window.ComboBox2.SelectedItem)
                               window.RadioButton2.PerformClick()
                               Assert.Equal(42, window.ComboBox1.Items.Count)
                               Assert.Equal("No Third Specialization", window.ComboBox3.SelectedItem)
                               window.RadioButton3.PerformClick()
                               ' Or joins the three Visible flags, so one assert shows that all
                               ' three boxes are hidden in the third mode.
                               Assert.False(window.ComboBox1.Visible Or window.ComboBox2.Visible Or window.ComboBox3.Visible)
                           End Sub)
    End Sub

    <Fact>
    Public Sub RandomPersonGenerateShowsOnlyPeopleOfTheChosenCategoryOrSpecialization()
        WithPeople(people, Sub(window)
                               window.RadioButton1.PerformClick()
                               ' In the file, Ann and Carol are Wage Workers and Bob is not, so
                               ' every draw must be one of the two women.
                               window.ComboBox1.SelectedItem = "Wage Worker"
                               ' Draws are random, so ten draws are made and each one is checked.
                               For draw = 1 To 10
                                   window.generate.PerformClick()
                                   Assert.Contains(window.nameTextBox.Text, {"Ann", "Carol"})
                                   ' The notes and race must come from the same row as the drawn
                                   ' name: "Ann's notes" and Human, or "Carol's notes" and Elf.
                                   Assert.Equal(window.nameTextBox.Text & "'s notes", window.TextBox1.Text)
                                   Assert.Equal(If(window.nameTextBox.Text = "Ann", "Human", "Elf"), window.RaceTextBox.Text)
                                   ' Ann and Carol are both stored as unused, so the Used box
                                   ' stays clear.
                                   Assert.False(window.CheckBox1.Checked)
                               Next
                               ' In specialization mode, Thief in the first box and Retail in the
                               ' third match Bob and Ann. Carol (Club Hopper) matches neither.
                               window.RadioButton2.PerformClick()
                               window.ComboBox1.SelectedItem = "Thief"
                               window.ComboBox3.SelectedItem = "Retail"
                               For draw = 1 To 10
                                   window.generate.PerformClick()
                                   Assert.Contains(window.nameTextBox.Text, {"Ann", "Bob"})
                                   ' The Used box follows the file: it is ticked only for Bob, who
                                   ' is stored as used.
                                   Assert.Equal(window.nameTextBox.Text = "Bob", window.CheckBox1.Checked)
                               Next
                               ' With Clergyman, a specialization no one in the file has, and the
                               ' third box set to its first entry, no row fits. The name is
                               ' cleared and the no-match message is shown.
                               window.ComboBox1.SelectedItem = "Clergyman"
                               window.ComboBox3.SelectedIndex = 0
                               window.generate.PerformClick()
                               Assert.Equal("", window.nameTextBox.Text)
                               Assert.Equal("A suitable match could not be found.", window.TextBox1.Text)
                           End Sub)
    End Sub

    <Fact>
    Public Sub RandomPersonUsedTickRewritesTheFile()
        WithPeople(people, Sub(window)
                               window.RadioButton1.PerformClick()
                               window.ComboBox1.SelectedItem = "Wage Worker"
                               window.generate.PerformClick()
                               Dim shown As String = window.nameTextBox.Text
                               ' Ticking Used writes the file at once. Read back, it shows the
                               ' drawn person and Bob as True and the other Wage Worker still
                               ' False.
                               window.CheckBox1.Checked = True
                               Dim used = UsedInFile()
                               Assert.Equal("True", used(shown))
                               Assert.Equal("True", used("Bob"))
                               Assert.Equal("False", used(If(shown = "Ann", "Carol", "Ann")))
                           End Sub)
    End Sub

    <Fact>
    Public Sub RandomPersonMatchNameOpensCrossReferenceWhoseTickRewritesTheFile()
        WithPeople(people, Sub(window)
                               ' "Bob" matches his row exactly, which opens the Cross-Reference
                               ' window filled from that row.
                               window.matchNameTextBox.Text = "Bob"
                               window.matchName.PerformClick()
                               Dim cross As Jackpoint.secondRandomPerson = Forms.secondRandomPerson
                               Assert.True(cross.Visible)
                               Assert.Equal("Ork", cross.RaceTextBox.Text)
                               Assert.Equal("Bob's notes", cross.TextBox1.Text)
                               ' The tick comes from Bob's stored used="True", and the next check
                               ' shows that opening the window did not change the file.
                               Assert.True(cross.CheckBox1.Checked)
                               Assert.Equal("True", UsedInFile()("Bob"))
                               ' Unticking in the Cross-Reference window writes False for Bob to
                               ' the file.
                               cross.CheckBox1.Checked = False
                               Assert.Equal("False", UsedInFile()("Bob"))
                               ' Lowercase "bob" gives exactly one message starting with
                               ' "Warning", so no case-blind match is made. Press(OK) closes that
                               ' message.
                               window.matchNameTextBox.Text = "bob"
                               Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK))
                                   window.matchName.PerformClick()
                                   Assert.StartsWith("Warning", answers.Seen.Single())
                               End Using
                           End Sub)
    End Sub

    ''' <summary>The first row could never be drawn, and a file of one person threw.</summary>
    <Fact>
    Public Sub RandomPersonDrawsTheFirstPersonOfTheFile()
        ' The file holds only Ann and no XML declaration, so Generate has one row to choose from
        ' and must show her.
        WithPeople("<people>" & ann & "</people>", Sub(window)
                                                       window.generate.PerformClick()
                                                       Assert.Equal("Ann", window.nameTextBox.Text)
                                                   End Sub)
    End Sub

    ''' <summary>Also S3a: after Mark All as Unused with an unticked person shown, the next tick of Used was not saved.</summary>
    <Fact>
    Public Sub RandomPersonMarkAllUnusedClearsEveryFlagAndTheNextTickIsSaved()
        WithPeople(people, Sub(window)
                               window.RadioButton1.PerformClick()
                               window.ComboBox1.SelectedItem = "Wage Worker"
                               window.generate.PerformClick()
                               Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.OK))
                                   ' Mark All as Unused reports once, with a message starting
                                   ' "Woo-Hoo!", and afterwards every flag in the file is False.
                                   window.markAllUnused.PerformClick()
                                   Assert.StartsWith("Woo-Hoo!", answers.Seen.Single())
                               End Using
                               Assert.All(UsedInFile().Values, Sub(flag) Assert.Equal("False", flag))
                               window.CheckBox1.Checked = True
                               Assert.Equal("True", UsedInFile()(window.nameTextBox.Text))
                           End Sub)
    End Sub

    ''' <summary>S3b: Generate ticked the Used box of a used person as if the user had, and rewrote the file.</summary>
    <Fact>
    Public Sub RandomPersonGenerateLeavesTheFileAlone()
        ' Every person is stored as used, so whoever Generate draws must show a ticked box.
        Dim allUsed As String = people.Replace("used=""False""", "used=""True""")
        WithPeople(allUsed, Sub(window)
                                window.generate.PerformClick()
                                Assert.True(window.CheckBox1.Checked)
                                ' The file text must still equal what was written, so showing a
                                ' used person writes nothing.
                                Assert.Equal(allUsed, File.ReadAllText(peoplePath))
                            End Sub)
    End Sub

    ''' <summary>A second Match Name while the Cross-Reference window was open left it on the first person.</summary>
    <Fact>
    Public Sub RandomPersonSecondMatchNameShowsTheSecondPerson()
        WithPeople(people, Sub(window)
                               window.matchNameTextBox.Text = "Bob"
                               window.matchName.PerformClick()
                               window.matchNameTextBox.Text = "Carol"
                               window.matchName.PerformClick()
                               Assert.Equal("Carol", Forms.secondRandomPerson.nameTextBox.Text)
                               ' Carol's stored flag is False, so a clear box shows the
                               ' Cross-Reference window switched to her row.
                               Assert.False(Forms.secondRandomPerson.CheckBox1.Checked)
                           End Sub)
    End Sub

    ''' <summary>Answers the contacts dialog with a file name.</summary>
    Private Shared Function NameAs(ByVal name As String) As Action(Of Form)
        Return Sub(f)
                   Dim prompt = DirectCast(f, Jackpoint.contacts)
                   prompt.SStypeName.Text = name
                   prompt.OK.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub MagicalGroupGenerateFollowsTheRulesOfEachGroupType()
        ' These are the only 13 names a listed stricture may have.
        Dim strictures = {"Attendance", "Belief", "Deed", "Exclusive Membership", "Exclusive Ritual", "Fraternity", "Geasa", "Limited Membership", "Material Link", "Oath", "Obedience", "Sacrifice", "Secrecy"}
        Dim window As Jackpoint.magicalGroupGenerator = Forms.magicalGroupGenerator
        Try
            window.Show()
            For Each type In {window.RadioButton1, window.RadioButton2, window.RadioButton3}
                type.PerformClick()
                ' Each group type is generated 30 times, because the output is random.
                For run = 1 To 30
                    window.generate.PerformClick()
                    Dim text As String = window.TextBox1.Text
                    Dim lines = text.Split({vbCrLf}, StringSplitOptions.None)
                    Assert.Equal("Magical Group", lines(0))
                    ' The prefix is a tab plus "Number of Members:  " (1 + 20 characters), so
                    ' Substring(21) leaves just the number, which must lie from 2 to 36.
                    Assert.InRange(CInt(lines.Single(Function(l) l.StartsWith(vbTab & "Number of Members:  ")).Substring(21)), 2, 36)
                    Assert.Matches("\n\tMembership Restrictions:  (None|Biological Limitation|Religious/Moral Limitation|Magical Tradition|Social Limitation|Any two)", text)
                    Dim at As Integer = Array.FindIndex(lines, Function(l) l.StartsWith(vbTab & "Strictures:  "))
                    ' The stricture lines run from after the header to the first empty line, and
                    ' Substring(2) drops their two-character indent.
                    Dim kept = lines.Skip(at + 1).TakeWhile(Function(l) l <> "").Select(Function(l) l.Substring(2)).ToList()
                    ' The header ends in "None" exactly when no stricture lines follow it.
                    Assert.Equal(lines(at).EndsWith("None"), kept.Count = 0)
                    ' Only the first group type may have no strictures.
                    Assert.True(kept.Count > 0 Or type Is window.RadioButton1)
                    Assert.Subset(strictures.ToHashSet(), kept.ToHashSet())
                    ' A distinct count no smaller than the full count means no stricture repeats,
                    ' and there are at most 6.
                    Assert.InRange(kept.Distinct().Count(), kept.Count, 6)
                    ' The second type always lists Belief first, and the third lists Oath first.
                    If type IsNot window.RadioButton1 Then Assert.Equal(If(type Is window.RadioButton2, "Belief", "Oath"), kept(0))
                    ' The text must end with resources and patron paired: Street with Patron None,
                    ' Squatter with No, and Low to Luxury with Yes or No.
                    Assert.Matches("\r\n\tResources:  (Street\r\n\r\n\tPatron:  None|Squatter\r\n\r\n\tPatron:  No|(Low|Middle|High|Luxury)\r\n\r\n\tPatron:  (Yes|No))$", text)
                Next
            Next
        Finally
            window.Close()
        End Try
    End Sub

    ''' <summary>Also: "successfully saved" showed also when the name was cancelled or the overwrite declined; a new group went over the saved file.</summary>
    <Fact>
    Public Sub MagicalGroupSaveWritesTheNamedFileOnlyWhenTheOverwriteIsAccepted()
        Dim saved As String = Path.Combine(gmFolder, "Test group.gmf")
        ' The file is made beforehand, so a save under this name meets an existing file and must
        ' ask before overwriting.
        File.WriteAllText(saved, "old")
        Dim window As Jackpoint.magicalGroupGenerator = Forms.magicalGroupGenerator
        Try
            window.Show()
            window.generate.PerformClick()
            ' Cancelling the name prompt ends the save after that single dialog, with no success
            ' message.
            Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.Cancel))
                window.saveCurrent.PerformClick()
                Assert.Equal(1, answers.Seen.Count)
            End Using
            ' With a name given and the overwrite refused, two dialogs appear and the old text
            ' stays.
            Using answers As New DialogAnswers(NameAs("Test group"), DialogAnswers.Press(DialogResult.No))
                window.saveCurrent.PerformClick()
                Assert.Equal(2, answers.Seen.Count)
            End Using
            Assert.Equal("old", File.ReadAllText(saved))
            ' Three dialogs in turn: the name prompt, whose text mentions the magical group, then
            ' Yes to overwrite, then the "Woo-Hoo!" success message.
            Using answers As New DialogAnswers(NameAs("Test group"), DialogAnswers.Press(DialogResult.Yes), DialogAnswers.Press(DialogResult.OK))
                window.saveCurrent.PerformClick()
                Assert.Contains("magical group", answers.Seen(0))
                Assert.StartsWith("Woo-Hoo!", answers.Seen(2))
            End Using
            Assert.Equal(window.TextBox1.Text, File.ReadAllText(saved))
            ' After the save, the label names the file, followed by a colon.
            Assert.Equal("Test group.gmf:", window.ssNameLabel.Text)
            Dim first As String = window.TextBox1.Text
            window.generate.PerformClick()
            ' After a new Generate, Save asks for a name again. Cancelling it leaves the file
            ' holding the first group.
            Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.Cancel))
                window.saveCurrent.PerformClick()
                Assert.Contains("magical group", answers.Seen.Single())
            End Using
            Assert.Equal(first, File.ReadAllText(saved))
        Finally
            window.Close()
            File.Delete(saved)
        End Try
    End Sub

    ''' <summary>Writes Game Master Files\Test open.gmf, opens it with the window's Open button and checks what the window shows.</summary>
    Private Shared Sub OpenShowsTheFile(ByVal window As Form, ByVal dialog As OpenFileDialog, ByVal open As Button, ByVal shown As TextBox, ByVal label As Label, ByVal text As String)
        Dim saved As String = Path.Combine(gmFolder, "Test open.gmf")
        File.WriteAllText(saved, text)
        Try
            window.Show()
            ' FileName is set before the button is pressed, so when the dialog opens, PressOpen's
            ' click takes this path.
            dialog.FileName = saved
            Using answers As New DialogAnswers(AddressOf PressOpen)
                open.PerformClick()
            End Using
            Assert.Equal(text, shown.Text)
            ' Only the end of the label is checked: the file name and its colon.
            Assert.EndsWith("Test open.gmf:", label.Text)
        Finally
            window.Close()
            File.Delete(saved)
        End Try
    End Sub

    <Fact>
    Public Sub MagicalGroupOpenShowsTheChosenFile()
        Dim window As Jackpoint.magicalGroupGenerator = Forms.magicalGroupGenerator
        OpenShowsTheFile(window, window.OpenFileDialog1, window.openExisting, window.TextBox1, window.ssNameLabel, "Magical Group" & vbCrLf & "text")
    End Sub

    Private Shared ReadOnly rosterPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "Characters", "Characters.jpf")

    ''' <summary>
    ''' The XML is the least a roster entry holds here: intel 3, the given augIntel, the pain-editor
    ''' flag and one edge or flaw, with the other fields empty.
    ''' </summary>
    Private Shared Function Character(ByVal name As String, ByVal augIntel As Integer, ByVal editingPain As String, ByVal edge As String) As String
        Return "<character><id>0</id><name>" & name & "</name><intel>3</intel><augIntel>" & augIntel & "</augIntel><editingPain>" & editingPain &
            "</editingPain><edgeFlaw><name>" & edge & "</name><rating /><type /><book /></edgeFlaw></character>"
    End Function

    ''' <summary>
    ''' Writes a roster (file order Ann: Perceptive, edits pain, 2 dice; Ben: Oblivious, 6 dice; Cid: 4 dice), lists it in
    ''' the GM console as sorted by initiative (Ben, Ann, Cid; Cid unticked), opens Group Perception and restores the roster.
    ''' </summary>
    Private Shared Sub WithPerception(ByVal test As Action(Of Jackpoint.perception))
        Dim shipped As String = If(File.Exists(rosterPath), File.ReadAllText(rosterPath), Nothing)
        ' In file order Ann is row 0, Ben row 1 and Cid row 2.
        File.WriteAllText(rosterPath, "<characters>" & Character("Ann", 2, "true", "Perceptive") & Character("Ben", 6, "false", "Oblivious") & Character("Cid", 4, "false", "") & "</characters>")
        Try
            ' Menu is called only to point the program's resources back at its own assembly. The
            ' form it returns is not used.
            Program.Menu()
            For Each id In {1, 0, 2}
                ' Items are added for ids 1, 0 and 2, so the console lists Ben, Ann, Cid. The
                ' sub-items are a blank, id + 1, the name, "0" and the row id. Only Cid is left
                ' unticked.
                Forms.gmConsole.PCNPCListView.Items.Add(New ListViewItem({"", CStr(id + 1), {"Ann", "Ben", "Cid"}(id), "0", CStr(id)}) With {.Checked = id <> 2})
            Next
            Forms.perception.Show()
            test(Forms.perception)
        Finally
            Forms.perception.Close()
            ' Closing the GM console too means the next test's rows start from an empty list.
            Forms.gmConsole.Close()
            If shipped Is Nothing Then File.Delete(rosterPath) Else File.WriteAllText(rosterPath, shipped)
        End Try
    End Sub

    ''' <summary>The TN column, in list order.</summary>
    Private Shared Function TNs(ByVal window As Jackpoint.perception) As String()
        ' Column 2 of the perception list holds the target number.
        Return window.charactersListView.Items.Cast(Of ListViewItem)().Select(Function(item) item.SubItems(2).Text).ToArray()
    End Function

    ''' <summary>Also: each character's edge and pain editor were taken from the character at its list position.</summary>
    <Fact>
    Public Sub PerceptionSenseShowsItsModifiersAndRecomputesTargetNumbers()
        WithPerception(Sub(window)
                           ' In list order Ben (Oblivious) starts at 5, Ann (Perceptive) at 3 and
                           ' Cid at 4.
                           Assert.Equal({"5", "3", "4"}, TNs(window))
                           window.touch.PerformClick()
                           Assert.True(window.painEditerTouch.Visible)
                           Assert.False(window.smallObject.Visible)
                           ' With touch, only Ann, who edits pain, changes, from 3 to 7. The
                           ' small-object box is hidden and the pain-editor box is shown.
                           Assert.Equal({"5", "7", "4"}, TNs(window))
                       End Sub)
    End Sub

    <Fact>
    Public Sub PerceptionSituationalModifiersChangeTheTargetNumbers()
        WithPerception(Sub(window)
                           window.smallObject.Checked = True
                           ' A small object raises Ben from 5 to 11 and Ann from 3 to 9, while Cid
                           ' stays at 4.
                           Assert.Equal({"11", "9", "4"}, TNs(window))
                           window.sound.PerformClick()
                           window.grenade.Checked = True
                           ' With sound and a grenade the numbers become -3, -5 and -4.
                           Assert.Equal({"-3", "-5", "-4"}, TNs(window))
                       End Sub)
    End Sub

    ''' <summary>Also: a selected character's modifier was stored on the row of the character with the list position as id.</summary>
    <Fact>
    Public Sub PerceptionCharacterModifierStaysWithTheSelectedCharacter()
        WithPerception(Sub(window)
                           window.charactersListView.Items(0).Selected = True
                           window.distracted.Checked = True
                           ' Distracted on Ben raises only his number, from 5 to 7.
                           Assert.Equal({"7", "3", "4"}, TNs(window))
                           window.charactersListView.Items(1).Selected = True
                           ' The box follows the selection: it is clear for Ann and ticked again
                           ' when Ben is selected.
                           Assert.False(window.distracted.Checked)
                           window.charactersListView.Items(0).Selected = True
                           Assert.True(window.distracted.Checked)
                       End Sub)
    End Sub

    ''' <summary>Also: the dice count was taken from the character at the list position.</summary>
    <Fact>
    Public Sub PerceptionRollShowsEachCharactersDice()
        WithPerception(Sub(window)
                           window.Button1.PerformClick()
                           Dim counts = {6, 2, 4}
                           For i = 0 To 2
                               Dim dice = window.charactersListView.Items(i).SubItems(3).Text.Split({", "}, StringSplitOptions.None)
                               ' The dice counts 6, 2 and 4 are the augIntel of Ben, Ann and Cid,
                               ' the same order as the list.
                               Assert.Equal(counts(i), dice.Length)
                               ' Each shown die must be at least two characters long and not a
                               ' multiple of 6.
                               Assert.All(dice, Sub(d) Assert.True(d.Length >= 2 And CInt(d) Mod 6 <> 0, d))
                               ' The dice must be listed in ascending numeric order.
                               Assert.Equal(dice.OrderBy(Function(d) CInt(d)), dice)
                           Next
                       End Sub)
    End Sub

    <Fact>
    Public Sub SecurityGenerateWritesEverySectionWithinTheRatingsBounds()
        Dim window As Jackpoint.securitySystem = Forms.securitySystem
        Try
            window.Show()
            Dim ratings = {window.RadioButton1, window.RadioButton2, window.RadioButton3, window.RadioButton4, window.RadioButton5, window.RadioButton6, window.RadioButton7, window.RadioButton8, window.RadioButton9, window.RadioButton10}
            Dim settings = {window.RadioButtonHome, window.RadioButtonUrbanCorp, window.RadioButtonIndustrialCorp, window.RadioButtonRemoteCorp}
            Dim headers = {"Home or Apartment", "Corporation Located in an Urban Area", "Corporation Located in an Industrial Area", "Corporation Located in a Remote Area"}
            For s = 0 To 3
                settings(s).PerformClick()
                Dim home As Boolean = s = 0
                For r = 1 To 10
                    ratings(r - 1).PerformClick()
                    window.generate.PerformClick()
                    Dim text As String = window.TextBox2.Text
                    ' figure returns the first run of digits after a label pattern. If the label
                    ' is missing, the group is empty and CInt throws, which fails the test.
                    Dim figure = Function(label As String) CInt(System.Text.RegularExpressions.Regex.Match(text, label & "(\d+)").Groups(1).Value)
                    ' The text must start with the chosen setting's header, followed by the four
                    ' sections in this order.
                    Assert.Matches("^" & headers(s) & "\r\n\r\nPhysical Security\r\n(.*\r\n)+\r\nMagical Security\r\n(.*\r\n)+\r\nMatrix Security\r\n(.*\r\n)+\r\nMiscellaneous\r\n", text)
                    ' The barrier is the text between "Perimeter Barrier:  " and ".  Full".
                    Dim barrier As String = System.Text.RegularExpressions.Regex.Match(text, "\tPerimeter Barrier:  (.*)\.  Full").Groups(1).Value
                    If r >= 8 Then Assert.NotEqual("None", barrier)
                    Assert.NotEqual("", barrier)
                    ' At rating 10, corporate sites always have a barrier containing "wall".
                    If r = 10 And Not home Then Assert.Contains("wall", barrier)
                    If home And r < 8 Then Assert.Contains(barrier, {"None", "Chain-link fence", "Brick wall"})
                    ' Lock rating bounds: rating 1–2 gives 2–4, 3–4 gives 2–5, 5–8 gives 6–8 and
                    ' 9–10 gives 8–10. For example, rating 3 must give 2 to 5.
                    Assert.InRange(figure("\tLocks \(Type/Rating\):  [^/]*/"), If(r > 8, 8, If(r > 4, 6, 2)), If(r > 8, 10, If(r > 4, 8, If(r > 2, 5, 4))))
                    If r >= 8 Then Assert.InRange(figure("Door and Window Alarms:  Rating "), 6, 10) : Assert.InRange(figure("Camera System \(Type/Rating\):  [^/]*/"), 6, 10)
                    If r <= 2 Then Assert.Contains(vbTab & "Door and Window Alarms:  None", text)
                    If home And r <= 2 Then Assert.Contains(vbTab & vbTab & "Camera System:  None", text)
                    ' The number of watchers is at least 1 and at most 2 up to rating 4, 4 for
                    ' ratings 5–7 and 6 from rating 8.
                    Assert.InRange(figure("Watchers \(Amount/Force\):  "), 1, If(r > 7, 6, If(r > 4, 4, 2)))
                    ' Rating 1–3 allows Blue or Green with 4–6, 4–6 allows Green or Orange with
                    ' 7–9, 7–9 allows Red or Orange with 8–12, and 10 allows only Red with 8–12.
                    Assert.Matches("Security Code/Value:  " & If(r < 4, "(Blue|Green)-[4-6]", If(r < 7, "(Green|Orange)-[7-9]", If(r = 10, "Red", "(Red|Orange)") & "-([89]|1[0-2])")) & "\r\n", text)
                    ' Slave values must be 8–10 below rating 4, 11–15 for ratings 4–6 and 13–18
                    ' from rating 7.
                    Assert.InRange(figure("\t\tSlave:  "), If(r < 4, 8, If(r < 7, 11, 13)), If(r < 4, 10, If(r < 7, 15, 18)))
                    Assert.Single(System.Text.RegularExpressions.Regex.Matches(text, "Biotechnological:  "))
                    ' A home always has an open host topology and no distributed databases line,
                    ' and corporations are the other way round.
                    Assert.Equal(home, text.Contains("Host Topology:  Open."))
                    Assert.Equal(Not home, text.Contains("System Uses Distributed Databases:  "))
                    Assert.Matches("\tSocial Engineering TN:  \d+\r\n", text)
                Next
            Next
        Finally
            window.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SecuritySaveWritesTheNamedFileAfterAskingToOverwrite()
        Dim saved As String = Path.Combine(gmFolder, "Test security.gmf")
        File.WriteAllText(saved, "old")
        Dim window As Jackpoint.securitySystem = Forms.securitySystem
        Try
            window.Show()
            window.generate.PerformClick()
            ' Two dialogs are expected: the name prompt, whose text mentions the security system,
            ' then Yes to overwrite the existing file.
            Using answers As New DialogAnswers(NameAs("Test security"), DialogAnswers.Press(DialogResult.Yes))
                window.saveCurrent.PerformClick()
                Assert.Contains("security system", answers.Seen(0))
                Assert.Equal(2, answers.Seen.Count)
            End Using
            Assert.Equal(window.TextBox2.Text, File.ReadAllText(saved))
            Assert.Equal("Test security.gmf:", window.ssNameLabel.Text)
            Dim first As String = window.TextBox2.Text
            window.generate.PerformClick()
            ' After a new Generate, Save asks for a name again. Cancelling it leaves the first
            ' system in the file.
            Using answers As New DialogAnswers(DialogAnswers.Press(DialogResult.Cancel))
                window.saveCurrent.PerformClick()
                Assert.Contains("security system", answers.Seen.Single())
            End Using
            Assert.Equal(first, File.ReadAllText(saved))
        Finally
            window.Close()
            File.Delete(saved)
        End Try
    End Sub

    <Fact>
    Public Sub SecurityOpenShowsTheChosenFile()
        Dim window As Jackpoint.securitySystem = Forms.securitySystem
        OpenShowsTheFile(window, window.OpenFileDialog1, window.openExisting, window.TextBox2, window.ssNameLabel, "Home or Apartment" & vbCrLf & "text")
    End Sub
End Class
