''' <summary>
''' The GM console's jobs, run from the main menu on a roster that each test builds the way a user does:
''' character files laid out as the character form saves them (flags "True"/"False",
''' spirits after the character without descripLength), imported with "Add PC/NPC".
''' </summary>
Public Class GmConsoleTests
    Implements IDisposable

    ''' <summary>
    ''' Character files and the roster live under the output folder, so each test works on the same
    ''' files the application reads when it runs.
    ''' </summary>
    Private Shared ReadOnly folder As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "Characters")
    ''' <summary>
    ''' The roster file lists who is in play. New empties it and Dispose writes the shipped text
    ''' back.
    ''' </summary>
    Private Shared ReadOnly rosterPath As String = Path.Combine(folder, "Characters.jpf")
    ''' <summary>
    ''' Field names in the order the character element holds them. Sheet addresses them by position
    ''' (name 2, descripLength 9, currentInit 11, initDice 24, animalBody 28, essence 35, nuyen 74),
    ''' so inserting a name shifts every index used there.
    ''' </summary>
    Private Shared ReadOnly fields As String() = ("id type name realName race gender age magicType descrip descripLength notes currentInit " &
        "body augBody str augStr quick augQuick intel augIntel will augWill char augChar initDice augInitDice react augReact " &
        "animalBody animalStr animalQuick animalReact magic adeptMagic initiateGrade essence essenceIndex bioIndex goodKarma karmaPool " &
        "karmaPoolUsed totalKarma combatPool combatPoolUsed animalCombatPool animalCombatPoolUsed spellPool spellPoolUsed astralPool " &
        "astralPoolUsed controlPool controlPoolUsed deckingPool deckingPoolUsed taskPool taskPoolUsed stun physical overFlow " &
        "bodyChecked quickChecked strChecked charChecked intelChecked willChecked reactChecked initChecked " &
        "projecting rigging decking idiot editingPain adrenalinPump inAnimalForm nuyen").Split(" "c)
    ' The values the tests start from, in the order above ("-" is empty). No initiative dice, so Init gives Reaction.
    Private Shared ReadOnly defaults As String() = ("0 PC - Player Human Male 30 None - 0 - 0 4 4 4 4 4 4 4 4 4 4 4 4 0 0 4 4 " &
        "2 3 5 6 0 0 0 6 6 0 0 1 0 0 6 0 3 0 4 0 0 0 0 0 0 0 4 0 0 0 0 True True True True True True True True " &
        "False False False False False False False 0").Split(" "c)
    ''' <summary>
    ''' Each string is a child group's element name followed by its field names. Children writes the
    ''' groups in this order and fills a row's values into these names from left to right.
    ''' </summary>
    Private Shared ReadOnly groups As String() = {"credstick type nameAttached funds notes", "edgeFlaw name rating type book",
        "contact name rating type notes", "skill name type level linkAtt book",
        "cyber name essence rating ECU stress cost streetIndex type specialCost notes type2 inAnotherPiece pieceItsIn avail book",
        "spell name force type target duration drain type2 book", "power name level cost specialCost book", "geas descript book",
        "weapon name conceal strMin reach mode damage ammo range weight notes cost streetIndex type specialCost avail book",
        "gear name conceal rating weight cost streetIndex type notes specialCost avail book",
        "deck name rating hardening activemem storagemem iospeed responseIncrease cost streetIndex notes avail book",
        "vehicle name handle speed accel body armor sig autonav pilot sensor cargo load cost streetIndex type notes avail book"}

    ''' <summary>
    ''' Read when the instance is built, before New empties the roster, so Dispose can restore the
    ''' original text. xUnit builds a new instance for each test.
    ''' </summary>
    Private ReadOnly shippedRoster As String = File.ReadAllText(rosterPath)
    ''' <summary>
    ''' A DialogAnswers without steps. Answer swaps it out while a handler runs and makes a fresh
    ''' one afterwards.
    ''' </summary>
    Private guard As New DialogAnswers()
    ''' <summary>
    ''' Paths of files a test wrote, deleted in Dispose. A path added twice does no harm, because
    ''' File.Delete does not throw for a file that is already gone.
    ''' </summary>
    Private ReadOnly made As New List(Of String)
    Private ReadOnly menu As Jackpoint.menuOne = Program.Menu()

    ''' <summary>
    ''' Read from Forms on every use, so after the console is closed and reopened from the menu the
    ''' tests reach whatever instance Forms.gmConsole then holds.
    ''' </summary>
    Private ReadOnly Property con As Jackpoint.gmConsole
        Get
            Return Forms.gmConsole
        End Get
    End Property

    ''' <summary>Starts every test from an empty roster, with the console opened from the main menu.</summary>
    Public Sub New()
        ' The roster is emptied before the button is pressed, so the console opens with nobody in
        ' play and each test adds its own characters.
        File.WriteAllText(rosterPath, "<characters />")
        menu.Show()
        menu.gmConsoleBtn.PerformClick()
        ' Lets the console's load and show messages run before the test touches its controls.
        Application.DoEvents()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The guard is disposed first, so it cannot answer windows that closing the forms may
        ' raise.
        guard.Dispose()
        ' ToList copies OpenForms first, because closing a form removes it from that collection
        ' while it is being walked.
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            open.Close()
        Next
        ' Written after the forms are closed, so the shipped roster is what stays on disk whatever
        ' the closing forms did.
        File.WriteAllText(rosterPath, shippedRoster)
        For Each madeFile In made
            File.Delete(madeFile)
        Next
    End Sub

    ''' <summary>
    ''' Writes Characters\name.jpf as the character form saves it. A setting "field=value" changes a character field,
    ''' "group=v0|v1|…" adds a row to a child group, "spirit=type|name|force|services" adds a bound spirit.
    ''' </summary>
    Private Sub Sheet(ByVal name As String, ByVal ParamArray settings() As String)
        ' ToArray copies the defaults, so one call's settings never leak into the shared array
        ' used by the next Sheet call.
        Dim values As String() = defaults.ToArray()
        ' The name goes in at index 2. A later "name=" setting would overwrite it, but the file
        ' would still be named after the argument.
        values(2) = name
        Dim rows As New List(Of String), spirits As New Text.StringBuilder
        For Each setting In settings
            ' Only the first "=" splits, so a value may itself contain "=". A setting with no "="
            ' makes Substring throw. Example: "spirit=Forest Spirit|Woody|4|2" gives key "spirit"
            ' and value "Forest Spirit|Woody|4|2".
            Dim key As String = setting.Split("="c)(0), value As String = setting.Substring(key.Length + 1)
            If key = "spirit" Then
                ' s holds type, name, force and services, in that order.
                Dim s As String() = value.Split("|"c)
                ' Builds a full row by index band: id through notes empty; currentInit through
                ' augReact set to the force; animalBody through taskPoolUsed empty; stun, physical
                ' and overFlow "0"; the eight Checked flags and projecting "True"; the rest
                ' "False". With force 4, every attribute and its augmented value read 4.
                Dim spirit As String() = fields.Select(Function(f, i) If(i < 11, "", If(i < 28, s(2), If(i < 56, "", If(i < 59, "0", If(i < 68, "True", "False")))))).ToArray()
                ' Single fields are then overwritten: id 0, type and name from the setting,
                ' currentInit 0, and initDice and augInitDice 1.
                spirit(0) = "0" : spirit(1) = s(0) : spirit(2) = s(1) : spirit(11) = "0" : spirit(24) = "1" : spirit(25) = "1"
                ' animalBody takes the force and animalStr the services, essence takes the force,
                ' and nuyen becomes empty instead of "False".
                spirit(28) = s(2) : spirit(29) = s(3) : spirit(35) = s(2) : spirit(74) = ""
                ' The form writes a bound spirit its template's spells, powers and weapons only: none here.
                spirits.Append("<spirit>" & Elements(fields.Where(Function(f) f <> "descripLength"), spirit.Where(Function(v, i) i <> 9)) &
                    Text.RegularExpressions.Regex.Replace(Children(New List(Of String), "contact name rating type notes book"), "<(spell|power|weapon)>.*?</\1>", "") & "</spirit>")
            ElseIf Array.IndexOf(fields, key) >= 0 Then
                ' A known field name overwrites that default. On write, a value of "-" becomes
                ' empty just like the defaults.
                values(Array.IndexOf(fields, key)) = value
            Else
                ' Anything else is kept whole for Children, which matches it by group name. A key
                ' that is neither a field nor a group name is silently dropped there.
                rows.Add(setting)
            End If
        Next
        ' The path is registered before the write, so Dispose removes the file even if a later
        ' step fails.
        made.Add(Path.Combine(folder, name & ".jpf"))
        ' Spirits follow the character element inside aCharacter. "-" is turned to empty only in
        ' character fields, never in child rows.
        File.WriteAllText(made.Last(), "<?xml version=""1.0"" encoding=""utf-8""?><aCharacter><character>" & Elements(fields, values.Select(Function(v) If(v = "-", "", v))) &
            Children(rows, Nothing) & "</character>" & spirits.ToString() & "</aCharacter>")
    End Sub

    Private Shared Function Elements(ByVal names As IEnumerable(Of String), ByVal values As IEnumerable(Of String)) As String
        ' Zip stops at the shorter list, so surplus names or surplus values are dropped rather
        ' than raising an error.
        Return String.Concat(names.Zip(values, Function(n, v) "<" & n & ">" & v & "</" & n & ">"))
    End Function

    ''' <summary>Each child group in order: the given rows, or one element with all children empty (as the form writes an empty group).</summary>
    Private Shared Function Children(ByVal rows As List(Of String), ByVal contactGroup As String) As String
        Dim xml As New Text.StringBuilder
        ' When contactGroup is given it replaces the contact definition, which lets a spirit carry
        ' a contact group with an extra book field.
        For Each group In groups.Select(Function(g) If(contactGroup IsNot Nothing AndAlso g.StartsWith("contact "), contactGroup, g))
            Dim names As String() = group.Split(" "c)
            ' Rows match on the group name plus "=", so several rows of one group become several
            ' elements in the order given.
            Dim given = rows.Where(Function(r) r.StartsWith(names(0) & "=")).Select(Function(r) r.Substring(names(0).Length + 1)).ToList()
            If given.Count = 0 Then given.Add("")
            For Each row In given
                ' The row is padded with as many empty strings as there are names, so a short row
                ' still writes every child. Example: "credstick=Certified|Bravo|500|-" writes type
                ' Certified, nameAttached Bravo, funds 500 and notes "-".
                xml.Append("<" & names(0) & ">" & Elements(names.Skip(1), row.Split("|"c).Concat(Enumerable.Repeat("", names.Length))) & "</" & names(0) & ">")
            Next
        Next
        Return xml.ToString()
    End Function

    ''' <summary>Answers an open-file dialog of the console by typing the files' names and pressing Open.</summary>
    Private Shared Function Pick(ByVal ParamArray names() As String) As Action(Of Form)
        Return Sub(f)
                   ' Takes the first box whose type is exactly ComboBox and whose text has no "*",
                   ' which passes over the file-type filter. One name is typed bare; several are
                   ' each quoted and joined by spaces, the form a multi-select open dialog reads.
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso Not c.Text.Contains("*")).Text =
                       If(names.Length = 1, names(0), String.Join(" ", names.Select(Function(n) """" & n & """")))
                   ' First throws if the window has no Open button, so answering the wrong window
                   ' fails the test right here.
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    ''' <summary>Brings the named characters' files into play with "Add PC/NPC", answering what follows with Cancel.</summary>
    Private Function Import(ByVal ParamArray names() As String) As DialogAnswers
        ' Each name gets ".jpf". The returned answers let a test read any message the import
        ' showed.
        Return Answer(AddressOf con.AddNPC.PerformClick, Pick(names.Select(Function(n) n & ".jpf").ToArray()))
    End Function

    Private Function Names() As String()
        ' Column 2 holds the name, read in the list's current order, which Init and the arrows
        ' change.
        Return con.PCNPCListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(2).Text).ToArray()
    End Function

    Private Function Column(ByVal index As Integer) As String()
        ' The tests read column 1 as the order number and column 3 as the initiative score, both
        ' as displayed text.
        Return con.PCNPCListView.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(index).Text).ToArray()
    End Function

    Private Sub SelectRow(ByVal name As String)
        ' First throws if no row carries that name.
        con.PCNPCListView.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(2).Text = name).Selected = True
        ' Lets the selection handlers load the sheet before the next line reads it.
        Application.DoEvents()
    End Sub

    ''' <summary>A click as a user makes it: a check box toggles first, then the control's Click handlers run.</summary>
    Private Shared Sub Click(ByVal target As Control)
        ' OnClick is protected, so it is reached through reflection. This also covers check boxes
        ' and image controls, which have no public PerformClick.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs a handler while answering, step by step, the windows it opens (Seen stays readable); between such runs any
    ''' window the test does not expect is closed with Cancel, so that a fault fails the test instead of stopping it.
    ''' </summary>
    Private Function Answer(ByVal press As Action, ByVal ParamArray steps() As Action(Of Form)) As DialogAnswers
        ' The guard is disposed before the steps' DialogAnswers exists, so windows that press
        ' opens are answered by these steps instead of being cancelled.
        guard.Dispose()
        Try
            Using answers As New DialogAnswers(steps)
                press()
                ' Runs queued messages while the steps are still active, so windows opened from
                ' posted messages are answered too.
                Application.DoEvents()
                ' Returning inside Using disposes answers before the caller receives it.
                Return answers
            End Using
        Finally
            ' The guard is recreated even when press or a step throws, so the rest of the test and
            ' Dispose still run with unexpected windows cancelled.
            guard = New DialogAnswers()
        End Try
    End Function

    ''' <summary>Dice that show the given faces in turn.</summary>
    Private Class FixedDice
        Inherits Random
        ''' <summary>
        ''' Faces are handed out first in, first out.
        ''' </summary>
        Private ReadOnly faces As Queue(Of Integer)
        Public Sub New(ByVal ParamArray faces() As Integer)
            Me.faces = New Queue(Of Integer)(faces)
        End Sub
        Public Overrides Function [Next](ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
            ' The range is ignored. Once the queue is empty, Dequeue throws
            ' InvalidOperationException, so a test that gives too few faces fails instead of
            ' rolling at random. Only this overload is replaced.
            Return faces.Dequeue()
        End Function
    End Class

    Private Sub Dice(ByVal ParamArray faces() As Integer)
        ' Sets the console's private d6Random field through reflection. Each call starts a new
        ' queue and drops any faces an earlier call left unused.
        GetType(Jackpoint.gmConsole).GetField("d6Random", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(con, New FixedDice(faces))
    End Sub

    ''' <summary>Alpha, Bravo and Charlie with Reaction 4, 9 and 8 and no initiative dice, in play; Bravo takes the extra settings.</summary>
    Private Sub ThreeInPlay(ByVal ParamArray bravo() As String)
        ' Bravo's extra settings come after its reaction settings, so an extra "react=" wins.
        Sheet("Alpha") : Sheet("Bravo", {"react=9", "augReact=9"}.Concat(bravo).ToArray()) : Sheet("Charlie", "react=8", "augReact=8")
        ' Imported in this order, so before any Init the list reads Alpha, Bravo, Charlie.
        Import("Alpha", "Bravo", "Charlie")
    End Sub

    ''' <summary>The rows of the roster file as the console last wrote it.</summary>
    Private Shared Function Roster() As DataTable
        Dim saved As New DataSet
        ' Read fresh on every call, so assertions see what the console wrote last.
        saved.ReadXml(rosterPath)
        Return saved.Tables("character")
    End Function

    Private Shared Function Saved(ByVal name As String, ByVal field As String) As String
        ' The name sits inside single quotes in a DataTable filter, so it must not contain a quote
        ' itself. (0) throws when no row matches.
        Return Roster().Select("name = '" & name & "'")(0)(field)
    End Function

    Private Sub Init()
        ' Button.PerformClick does nothing while the button cannot be selected, so its tab is
        ' brought forward first. The tests switch tabs the same way before pressing other buttons.
        con.TabControl1.SelectedIndex = 0
        con.InitButton.PerformClick()
    End Sub

    Private Shared Function PickSpirit(ByVal name As String) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.pickASpirit).ComboBox1.SelectedItem = name
                   ' Button1 accepts the choice; other tests cancel with Button2.
                   DirectCast(f, Jackpoint.pickASpirit).Button1.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub OpeningListsTheRosterTickedWithTheFirstSheetShown()
        ThreeInPlay()
        ' Closing and reopening checks that the list, its ticks and the first sheet come back from
        ' the saved roster.
        con.Close()
        menu.gmConsoleBtn.PerformClick()
        Assert.Equal({"Alpha", "Bravo", "Charlie"}, Names())
        Assert.True(con.PCNPCListView.Items.Cast(Of ListViewItem)().All(Function(i) i.Checked))
        Assert.Equal("Alpha", con.characterName.Text)
    End Sub

    <Fact>
    Public Sub SelectingACharacterShowsItsWholeSheet()
        ' Bravo has one row in every child group plus a bound spirit. Alpha is imported first, so
        ' Bravo's sheet appears only after it is selected.
        Sheet("Alpha")
        Sheet("Bravo", "body=6", "skill=Pistols|Combat|5|Quick|SR3.1", "weapon=Ares Predator|5|0|0|SA|9M|15|Pistol|1|-|450|1|Pistol|-|3/24|SR3.2",
              "cyber=Datajack|0.2|0|0|0|1000|1|Cyber|-|-|-|-|-|2/24|SR3.3", "gear=Medkit|0|3|1|200|1|Gear|-|-|3/24|SR3.4",
              "spell=Manabolt|4|Mana|LOS|I|S|Combat|SR3.5", "power=Killing Hands|1|1|-|SR3.6", "contact=Fixer|1|Contact|Knows all",
              "credstick=Certified|Bravo|500|-", "geas=No iron|MitS.1", "edgeFlaw=Bad Luck|-4|Flaw|SR3.7", "spirit=Forest Spirit|Woody|4|2")
        Import("Alpha", "Bravo")
        SelectRow("Bravo")
        ' CombatP shows the default combat pool 6, and each grid's first cell shows the first
        ' value of its row.
        Assert.Equal({"Bravo", "6", "6", "Pistols", "Ares Predator", "Datajack", "Medkit", "Manabolt", "Killing Hands", "Fixer", "Certified", "No iron", "Bad Luck"},
                     {con.characterName.Text, con.BodNat.Text, con.CombatP.Text, con.skillsDataGrid(0, 0).Value, con.WeaponsDataGrid(0, 0).Value, con.cyberDataGrid(0, 0).Value,
                      con.gearDataGrid(0, 0).Value, con.spellsDataGrid(0, 0).Value, con.powersDataGrid(0, 0).Value, con.contactsDataGrid(0, 0).Value,
                      con.credstickDataGrid(0, 0).Value, con.geasaDataGrid(0, 0).Value, con.edgesFlawsDataGrid(0, 0).Value})
        ' The spirit grid's first four columns are name, type, force and services.
        Assert.Equal({"Woody", "Forest Spirit", "4", "2"}, Enumerable.Range(0, 4).Select(Function(c) con.spiritsDataGrid(c, 0).Value))
    End Sub

    <Fact>
    Public Sub AttributeBoxesAndStateTogglesAreKept()
        ThreeInPlay()
        ' Unticking Reaction also unticks rRollAug and leaves ReactNat black.
        Click(con.reactCheck)
        Assert.Equal({False, Drawing.Color.Black}, {con.rRollAug.Checked, con.ReactNat.ForeColor})
        ' These toggles pair with the saved fields inAnimalForm, idiot, decking, rigging and
        ' projecting, in that order.
        For Each toggle In {con.anAnimal, con.idiot, con.jackedIn, con.rigging, con.projecting}
            Click(toggle)
        Next
        ' In animal form, Body shows animalBody, which is 2 in the defaults, and the Body tick is
        ' cleared.
        Assert.Equal("2", con.BodNat.Text)
        Assert.False(con.bodyCheck.Checked)
        Init()
        ' The top row scores 26 with these states on, although no one has a Reaction above 9.
        Assert.Equal("26", con.PCNPCListView.Items(0).SubItems(3).Text)
        Answer(AddressOf con.saveCharacters.PerformClick)
        ' The expected casing differs by field: reactChecked is saved as "false" and the toggles
        ' as "true", while inAnimalForm keeps "True".
        Assert.Equal({"false", "True", "true", "true", "true", "true"}, {"reactChecked", "inAnimalForm", "idiot", "decking", "rigging", "projecting"}.Select(Function(f) Saved("Alpha", f)))
    End Sub

    <Fact>
    Public Sub PainEditorAndAdrenalPumpNeedTheirCyberware()
        Sheet("Alpha") : Sheet("Bravo", "cyber=Pain Editor") : Sheet("Charlie", "cyber=Adrenal Pump, Level 1")
        Import("Alpha", "Bravo", "Charlie")
        ' Alpha is shown and has no Pain Editor, so the tick is refused with a single Warning and
        ' stays off.
        Dim refused = Answer(Sub() Click(con.editingPainCheckBox))
        Assert.Equal({"Warning"}, refused.Seen.Select(Function(s) s.Split(":"c)(0)))
        Assert.False(con.editingPainCheckBox.Checked)
        SelectRow("Bravo")
        Click(con.editingPainCheckBox)
        ' With the Pain Editor on, Willpower 4 shows 5 and Intelligence 4 shows 3.
        Assert.Equal({"5", "3"}, {con.WillNat.Text, con.IntelNat.Text})
        SelectRow("Charlie")
        Click(con.adrenalinCheckBox)
        ' Adrenal Pump level 1 raises Quickness 4 to 5, Strength 4 to 6, Willpower 4 to 5,
        ' Reaction 4 to 6, and the combat pool from 6 to 7.
        Assert.Equal({"5", "6", "5", "6", "7"}, {con.QuickNat.Text, con.StrNat.Text, con.WillNat.Text, con.ReactNat.Text, con.CombatP.Text})
        SelectRow("Alpha")
        SelectRow("Charlie")
        ' After leaving Charlie and coming back, Reaction still reads 6 in both boxes, so the pump
        ' is neither lost nor added again.
        Assert.Equal({"6", "6"}, {con.ReactNat.Text, con.ReactAug.Text})
    End Sub

    ''' <summary>Also: a Bio Index of 10 over an Essence Index of 6 takes 4 off the death limit.</summary>
    <Fact>
    Public Sub DamageLowersInitiativeAndPlace()
        ' Only Bravo gets bioIndex 10.
        ThreeInPlay("bioIndex=10")
        Init()
        ' After Init, Bravo (9) leads and is shown. Three stun boxes take it to 07, behind
        ' Charlie's 08.
        Click(con.Stun3)
        Assert.Equal({"Charlie", "Bravo", "Alpha"}, Names())
        Assert.Equal({"08", "07", "04"}, Column(3))
        ' Ticking box 3 fills boxes 1 and 2 as well.
        Assert.True(con.Stun1.Checked And con.Stun2.Checked)
        SelectRow("Alpha")
        ' Alpha, Body 4, gets a Warning at five overflow boxes.
        Dim death = Answer(Sub() con.OverFlowBox.Value = 5)
        Assert.Equal({"Warning"}, death.Seen.Select(Function(s) s.Split(":"c)(0)))
        SelectRow("Bravo")
        ' For Bravo a single overflow box already brings the Warning that Alpha needed five for.
        death = Answer(Sub() con.OverFlowBox.Value = 1)
        Assert.Equal({"Warning"}, death.Seen.Select(Function(s) s.Split(":"c)(0)))
    End Sub

    <Fact>
    Public Sub DamagedRowDropsBehindTheRowBehindIt()
        ThreeInPlay()
        Init()
        ' After Init, Bravo (9) leads and is shown. A physical hit moves it below Charlie.
        Click(con.Physical7)
        Assert.Equal({"Charlie", "Bravo", "Alpha"}, Names())
        SelectRow("Charlie")
        ' Each further damage click on Charlie moves it one more place down, past the row that was
        ' behind it.
        Click(con.Stun6)
        Assert.Equal({"Bravo", "Charlie", "Alpha"}, Names())
        Click(con.Stun7)
        Assert.Equal({"Bravo", "Alpha", "Charlie"}, Names())
        ' The order numbers stay 3, 2, 1 from the top, whatever happened to the rows.
        Assert.Equal({"3", "2", "1"}, Column(1))
    End Sub

    <Fact>
    Public Sub PoolSpinnersKeepTheUseUpToThePool()
        ThreeInPlay()
        ' Alpha's combat pool is 6 and its karma pool 1, so 9 is more than the pool.
        con.CombatPUsed.Value = 9
        con.KarmaPUsed.Value = 1
        SelectRow("Bravo")
        SelectRow("Alpha")
        ' Reloading Alpha caps used combat at the pool size 6 and keeps karma used at 1.
        Assert.Equal({6D, 1D}, {con.CombatPUsed.Value, con.KarmaPUsed.Value})
        Init()
        SelectRow("Alpha")
        ' Init resets combat pool used to 0 but leaves karma pool used at 1.
        Assert.Equal({0D, 1D}, {con.CombatPUsed.Value, con.KarmaPUsed.Value})
    End Sub

    <Fact>
    Public Sub SwitchingCharactersKeepsEachOnesOverflowAndPoolsUsed()
        ThreeInPlay("body=2", "combatPool=9")
        SelectRow("Bravo")
        con.CombatPUsed.Value = 8
        SelectRow("Alpha")
        ' Answer absorbs the Warning that five overflow boxes bring.
        Answer(Sub() con.OverFlowBox.Value = 5)
        SelectRow("Bravo")
        SelectRow("Alpha")
        Assert.Equal(5D, con.OverFlowBox.Value)
        SelectRow("Bravo")
        con.TabControl1.SelectedIndex = 6
        con.poolByItself.Checked = True
        Dice(3)
        ' Bravo has 9 - 8 = 1 combat die left, so a single face, 3, is rolled and used becomes 9.
        con.RemainCombat.PerformClick()
        ' Roll text shows each face as two digits followed by a space.
        Assert.Equal({"03 ", "9"}, {con.poolThisRoll.Text, con.CombatPUsed.Text})
    End Sub

    ''' <summary>Also: the ticks the character form writes ("True") chose the natural values (a row not shown keeps them).</summary>
    <Fact>
    Public Sub InitiativeRollsSortsAndNumbersTheTickedRows()
        ' Alpha and Charlie get one augmented initiative die. Charlie's natural Reaction is 1 and
        ' its augmented Reaction 8.
        Sheet("Alpha", "augInitDice=1") : Sheet("Bravo", "react=9", "augReact=9") : Sheet("Charlie", "react=1", "augReact=8", "augInitDice=1")
        Import("Alpha", "Bravo", "Charlie")
        ' Items(1) is Bravo, the second import, so Bravo is left out of the roll.
        con.PCNPCListView.Items(1).Checked = False
        ' Alpha rolls first and takes the 6; Charlie takes the 1.
        Dice(6, 1)
        Init()
        Assert.Equal({"Alpha", "Charlie", "Bravo"}, Names())
        ' Alpha 4 + 6 = 10 and Charlie 8 + 1 = 09, padded to two digits. Unticked Bravo shows an
        ' unpadded 0 and sinks to the bottom.
        Assert.Equal({"10", "09", "0"}, Column(3))
        ' Order numbers count down over the ticked rows, and the unticked row gets 0.
        Assert.Equal({"2", "1", "0"}, Column(1))
        Assert.Equal("Alpha", con.characterName.Text)
    End Sub

    <Fact>
    Public Sub ArrowsMoveTheSelectedRowAndShowTheirStates()
        ThreeInPlay()
        Init()
        SelectRow("Charlie")
        ' After Init the scores are Bravo 09, Charlie 08, Alpha 04. Each up arrow adds 1 to
        ' Charlie: the first makes 09, a tie Bravo keeps through its higher Reaction; the second
        ' makes 10 and passes Bravo.
        Click(con.listViewUp)
        Assert.Equal({"Bravo", "Charlie", "Alpha"}, Names())
        Click(con.listViewUp)
        Assert.Equal({"Charlie", "Bravo", "Alpha"}, Names())
        Assert.Equal({"10", "09", "04"}, Column(3))
        ' The down arrow takes Charlie back to 09, behind Bravo again.
        Click(con.listViewDown)
        Assert.Equal({"Bravo", "Charlie", "Alpha"}, Names())
        Dim mouse As New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
        For Each arrow In {con.listViewUp, con.listViewDown}
            For Each handler In {"OnMouseMove", "OnMouseDown", "OnMouseUp", "OnMouseLeave"}
                Dim before As Drawing.Image = arrow.Image
                ' Each mouse event must swap in a new image, so the hover, press, release and
                ' leave states are all drawn.
                GetType(Control).GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(arrow, {If(handler = "OnMouseLeave", EventArgs.Empty, mouse)})
                Assert.NotNull(arrow.Image)
                Assert.NotSame(before, arrow.Image)
            Next
        Next
    End Sub

    <Fact>
    Public Sub RollCountsSuccessesAndRerollsFailuresForKarma()
        ThreeInPlay()
        con.TabControl1.SelectedIndex = 6
        ' With the Rule of Six off, a 6 is not rolled again.
        con.openTestRoll.Checked = False
        Assert.Equal("Rule of Six: Off", con.openTestRoll.Text)
        con.numOfDice.Value = 3
        ' The three dice take 1, 2 and 5; the queue keeps 6 and 4 for the reroll.
        Dice(1, 2, 5, 6, 4)
        con.Roll.PerformClick()
        ' Only the 5 succeeds, so there is 1 success and the highest face is 5.
        Assert.Equal({"01 02 05 ", "1", "5"}, {con.thisRoll.Text, con.successes.Text, con.highestRoll.Text})
        con.rerollDice.PerformClick()
        ' The reroll replaces both failures with 6 and 4, giving 3 successes for one karma pool
        ' die. The roll text is sorted.
        Assert.Equal({"04 05 06 ", "3", "1"}, {con.thisRoll.Text, con.successes.Text, con.KarmaPUsed.Text})
        con.openTestRoll.Checked = True
        con.numOfDice.Value = 1
        ' With the Rule of Six on, the 6 is rolled again and the 2 is added, showing 08.
        Dice(6, 2)
        con.Roll.PerformClick()
        Assert.Equal("08 ", con.thisRoll.Text)
    End Sub

    <Fact>
    Public Sub PoolAttributeAndSkillRollsUseTheSheet()
        ThreeInPlay("skill=Pistols|Combat|5|Quick|SR3.1")
        SelectRow("Bravo")
        con.TabControl1.SelectedIndex = 6
        con.poolByItself.Checked = True
        ' Bravo's combat pool of 6 uses all six faces, shown in sorted order.
        Dice(5, 1, 4, 2, 3, 1)
        con.RemainCombat.PerformClick()
        Assert.Equal({"01 01 02 03 04 05 ", "6"}, {con.poolThisRoll.Text, con.CombatPUsed.Text})
        Dice(3, 3, 3, 3)
        ' Body 4 rolls four dice.
        con.rollBody.PerformClick()
        Assert.Equal("03 03 03 03 ", con.thisRoll.Text)
        con.TabControl1.SelectedIndex = 0
        ' The skill roll takes Bravo's first skill, Pistols 5, sets TN 4 and five dice, and
        ' switches to the dice tab, index 6.
        con.rollSkill.PerformClick()
        Assert.Equal({4D, 5D, 6D}, {con.TN.Value, con.numOfDice.Value, CDec(con.TabControl1.SelectedIndex)})
    End Sub

    ''' <summary>Also: a file already in play blocked the files picked after it.</summary>
    <Fact>
    Public Sub ImportAddsThePickedFilesAndSkipsOnlyTheOneInPlay()
        Sheet("Alpha") : Sheet("Bravo") : Sheet("Charlie")
        Import("Alpha", "Bravo")
        Assert.Equal({"Alpha", "Bravo"}, Names())
        ' Bravo is already in play and is skipped with a Warning, while Charlie is still added.
        Dim again = Import("Bravo", "Charlie")
        Assert.Equal({"Alpha", "Bravo", "Charlie"}, Names())
        Assert.StartsWith("Warning", again.Seen.Last())
    End Sub

    <Fact>
    Public Sub RemoveDropsTheSelectedCharacter()
        ThreeInPlay()
        SelectRow("Bravo")
        con.RemoveNPC.PerformClick()
        Assert.Equal({"Alpha", "Charlie"}, Names())
        ' The removal is written to the roster file at once.
        Assert.Equal(2, Roster().Rows.Count)
    End Sub

    <Fact>
    Public Sub CloneAddsANumberedCopyAfterItsSource()
        ThreeInPlay()
        SelectRow("Alpha")
        con.clone.PerformClick()
        ' The copy is named after its source plus " - 1" and is placed directly after it.
        Assert.Equal({"Alpha", "Alpha - 1", "Bravo", "Charlie"}, Names())
        Assert.Equal("clone", Saved("Alpha - 1", "type"))
    End Sub

    <Fact>
    Public Sub RefreshAllReadsEachCharactersOwnFile()
        ThreeInPlay()
        ' Bravo's file is rewritten with Body 9 after the import, so only Refresh can bring that
        ' value into the console.
        Sheet("Bravo", "body=9")
        Dim done = Answer(AddressOf con.refreshCharacters.PerformClick)
        Assert.StartsWith("Woo-Hoo!", done.Seen.Single())
        SelectRow("Bravo")
        Assert.Equal("9", con.BodNat.Text)
    End Sub

    <Fact>
    Public Sub SaveAllWritesOwnFilesWithTheirSpiritsAndTheRoster()
        ThreeInPlay("spirit=Forest Spirit|Woody|4|2")
        SelectRow("Bravo")
        ' Bravo is shown and takes one stun box.
        Click(con.Stun1)
        Dim done = Answer(AddressOf con.saveCharacters.PerformClick)
        Assert.StartsWith("Woo-Hoo!", done.Seen.Single())
        Dim own As New DataSet
        own.ReadXml(Path.Combine(folder, "Bravo.jpf"))
        ' Bravo's own file keeps the spirit Sheet wrote along with the new stun of 1, and the
        ' roster holds the same stun.
        Assert.Equal({"1", "Woody", "1"}, {own.Tables("character").Rows(0)("stun"), own.Tables("spirit").Rows(0)("name"), Saved("Bravo", "stun")})
    End Sub

    <Fact>
    Public Sub AddSpiritPutsANewOneFromTheTemplatesOrOneTheCharacterOwns()
        ThreeInPlay("spirit=Forest Spirit|Woody|4|2")
        ' Yes takes a new spirit from the templates. The saved animalBody and animalStr hold the
        ' numbers given to SpiritStats, the same fields Sheet fills with force and services.
        Answer(AddressOf con.addSpiritToPlay.PerformClick, DialogAnswers.Press(DialogResult.Yes), PickSpirit("Air Elemental"), SpiritStats("Gust", 4, 3))
        Assert.Equal({"Air Elemental", "2", "4", "3"}, {"type", "body", "animalBody", "animalStr"}.Select(Function(f) Saved("Gust", f)))
        SelectRow("Bravo")
        ' No picks from the shown character's own spirits, so Bravo is selected first.
        Answer(AddressOf con.addSpiritToPlay.PerformClick, DialogAnswers.Press(DialogResult.No), PickSpirit("Woody"))
        ' New spirits are appended after the rows already in play.
        Assert.Equal({"Alpha", "Bravo", "Charlie", "Gust", "Woody"}, Names())
        Assert.Equal("Forest Spirit", Saved("Woody", "type"))
        SelectRow("Woody")
        ' Woody's Body is its force 4, as Sheet wrote it.
        Assert.Equal({"Woody", "4"}, {con.characterName.Text, con.BodNat.Text})
        Dice(1, 1)
        Init()
        ' With faces 1 and 1, both spirits outscore the characters, who keep their Reaction
        ' scores.
        Assert.Equal({"Gust", "Woody", "Bravo", "Charlie", "Alpha"}, Names())
        Assert.Equal({"27", "25", "09", "08", "04"}, Column(3))
    End Sub

    <Fact>
    Public Sub ShowingASpiritsSheetKeepsTheRosterOnTheNextWrite()
        ThreeInPlay("spirit=Forest Spirit|Woody|4|2")
        SelectRow("Bravo")
        Answer(AddressOf con.addSpiritToPlay.PerformClick, DialogAnswers.Press(DialogResult.No), PickSpirit("Woody"))
        SelectRow("Woody")
        ' A new spirit is added while a spirit's own sheet is showing.
        Answer(AddressOf con.addSpiritToPlay.PerformClick, DialogAnswers.Press(DialogResult.Yes), PickSpirit("Earth Elemental"), SpiritStats("Rubble", 5, 2))
        Assert.Equal({"Alpha", "Bravo", "Charlie", "Woody", "Rubble"}, Roster().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))))
    End Sub

    <Fact>
    Public Sub JournalsAreCreatedSavedAndOpened()
        ' The journal is written under Game Master Files with the .gmf extension and registered
        ' for deletion.
        Dim journal As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Game Master Files", "GmConsoleTests journal.gmf")
        made.Add(journal)
        ' Tab 7 holds the journal buttons, which PerformClick needs to be visible.
        con.TabControl1.SelectedIndex = 7
        Answer(AddressOf con.newJournal.PerformClick, Sub(f)
                                                          DirectCast(f, Jackpoint.contacts).SStypeName.Text = "GmConsoleTests journal"
                                                          DirectCast(f, Jackpoint.contacts).OK.PerformClick()
                                                      End Sub)
        Assert.True(File.Exists(journal))
        Assert.Equal("GmConsoleTests journal.gmf:", con.journalNameLabel.Text)
        con.campaignNotesTextBox.Text = "Session one"
        Dim saved = Answer(AddressOf con.saveJournal.PerformClick)
        ' Saving writes the notes text as the whole file.
        Assert.Equal({"Session one", "Woo-Hoo!"}, {File.ReadAllText(journal), saved.Seen.Single().Split(":"c)(0)})
        con.campaignNotesTextBox.Text = ""
        ' Opening reads the file back into the cleared notes box.
        Answer(AddressOf con.openJournal.PerformClick, Pick(Path.GetFileName(journal)))
        Assert.Equal("Session one", con.campaignNotesTextBox.Text)
    End Sub

    <Fact>
    Public Sub ToolButtonsAndMenuOpenTheirWindows()
        ThreeInPlay()
        con.groupPerception.PerformClick()
        ' The tool buttons sit on tab 8.
        con.TabControl1.SelectedIndex = 8
        For Each button In {con.randomPersonBtn, con.securitySystemGenerator, con.magicalGroupBtn, con.Button1}
            button.PerformClick()
        Next
        ' Each window is checked visible and then closed, so only the menu's windows are open for
        ' the steps below.
        Dim tools As Form() = {Forms.perception, Forms.randomPerson, Forms.securitySystem, Forms.magicalGroupGenerator, Forms.gridPad}
        Assert.True(tools.All(Function(f) f.Visible))
        For Each tool In tools
            tool.Close()
        Next
        Dim seen = Answer(Sub()
                              con.SettingsToolStripMenuItem.PerformClick()
                              con.AboutToolStripMenuItem.PerformClick()
                              con.HelpToolStripMenuItem.PerformClick()
                          End Sub, Sub(f) DirectCast(f, Jackpoint.settingsWindow).Cancel.PerformClick(), Sub(f) f.Close(), DialogAnswers.Press(DialogResult.OK))
        Assert.Equal(3, seen.Seen.Count)
        con.CloseToolStripMenuItem1.PerformClick()
        Assert.False(con.Visible)
    End Sub

    <Fact>
    Public Sub PerceptionWithNobodyInPlayLeavesTheRosterReadable()
        ' Runs with nobody in play, then the reopened console must still read the roster.
        con.groupPerception.PerformClick()
        con.Close()
        menu.gmConsoleBtn.PerformClick()
        Assert.Empty(Names())
    End Sub

    <Fact>
    Public Sub ArrowBeforeTheFirstInitiativeMovesTheRowUp()
        ThreeInPlay()
        ' Before any Init, the order numbers already run 3, 2, 1 in import order.
        Assert.Equal({"3", "2", "1"}, Column(1))
        SelectRow("Bravo")
        ' Without scores, the up arrow swaps Bravo with the row above it.
        Click(con.listViewUp)
        Assert.Equal({"Bravo", "Alpha", "Charlie"}, Names())
    End Sub

    <Fact>
    Public Sub OwnedSpiritKeepsItsOwnPainEditorAndPumpFlags()
        Sheet("Alpha") : Sheet("Bravo", "spirit=Forest Spirit|Woody|4|2") : Sheet("Charlie", "cyber=Pain Editor", "cyber=Adrenal Pump, Level 1")
        Import("Alpha", "Bravo", "Charlie")
        SelectRow("Charlie")
        Click(con.editingPainCheckBox)
        Click(con.adrenalinCheckBox)
        SelectRow("Bravo")
        Answer(AddressOf con.addSpiritToPlay.PerformClick, DialogAnswers.Press(DialogResult.No), PickSpirit("Woody"))
        ' Woody is added while Bravo is shown and is saved with both flags False, not with
        ' Charlie's ticks.
        Assert.Equal({"False", "False"}, {Saved("Woody", "editingPain"), Saved("Woody", "adrenalinPump")})
    End Sub

    <Fact>
    Public Sub EveryCancelOrRefusalInAddSpiritLeavesTheRosterAsItWas()
        ThreeInPlay("spirit=Forest Spirit|Woody|4|2")
        SelectRow("Bravo")
        ' The clone "Bravo - 1" is made before the snapshot, so it is part of before.
        con.clone.PerformClick()
        Dim before As String() = Names()
        ' Each attempt selects a row, runs Add Spirit with the given answers, and checks that the
        ' list and the roster file are unchanged.
        Dim attempt = Function(name As String, steps As Action(Of Form)()) As DialogAnswers
                          SelectRow(name)
                          Dim answers = Answer(AddressOf con.addSpiritToPlay.PerformClick, steps)
                          Assert.Equal(before, Names())
                          Assert.Equal(before, Roster().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("name"))))
                          Return answers
                      End Function
        Dim cancelPick As Action(Of Form) = Sub(f) DirectCast(f, Jackpoint.pickASpirit).Button2.PerformClick()
        attempt("Alpha", {DialogAnswers.Press(DialogResult.Yes), cancelPick})
        ' Here a template is chosen and the window after it is cancelled.
        attempt("Alpha", {DialogAnswers.Press(DialogResult.Yes), PickSpirit("Air Elemental"), DialogAnswers.Press(DialogResult.Cancel)})
        ' Alpha owns no spirit, so No ends with a Warning.
        Assert.StartsWith("Warning", attempt("Alpha", {DialogAnswers.Press(DialogResult.No)}).Seen.Last())
        ' The clone also ends with a Warning on No.
        Assert.StartsWith("Warning", attempt("Bravo - 1", {DialogAnswers.Press(DialogResult.No)}).Seen.Last())
        ' Bravo owns Woody, but the picker is cancelled.
        attempt("Bravo", {DialogAnswers.Press(DialogResult.No), cancelPick})
    End Sub

    <Fact>
    Public Sub NewSpiritGoesIntoTheShippedEmptyRoster()
        ' Starts from the roster New wrote, with nobody in play.
        Answer(AddressOf con.addSpiritToPlay.PerformClick, DialogAnswers.Press(DialogResult.Yes), PickSpirit("Fire Elemental"), SpiritStats("Cinder", 3, 1))
        Assert.Equal({"Cinder"}, Names())
    End Sub

    <Fact>
    Public Sub NewForestSpiritGetsTheLandSpiritStats()
        ThreeInPlay()
        Answer(AddressOf con.addSpiritToPlay.PerformClick, DialogAnswers.Press(DialogResult.Yes), PickSpirit("Forest Spirit"), SpiritStats("Oak", 4, 1))
        ' Oak is saved with Body and Strength 8, Quickness 4, Reaction 2, and Intelligence and
        ' Willpower 4.
        Assert.Equal({"8", "8", "4", "2", "4", "4"}, {"body", "str", "quick", "react", "intel", "will"}.Select(Function(f) Saved("Oak", f)))
    End Sub

    <Fact>
    Public Sub CharacterFormSavesAndPrintsAForestSpiritWithTheLandSpiritStats()
        Dim stuffPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "DBs", "Stuff.jpf")
        ' The text is kept so Finally can write it back whatever the form's save did.
        Dim stuff As String = File.ReadAllText(stuffPath)
        ' Both the saved file and the printed .xml sheet are registered for deletion.
        made.AddRange({Path.Combine(folder, "Druid.jpf"), Path.Combine(folder, "Druid.xml")})
        Try
            menu.characterCreatorBtn.PerformClick()
            Dim form As Jackpoint.characterUpdater = Forms.characterUpdater
            form.characterName.Text = "Druid"
            form.spendingCheckBox.Checked = False
            Answer(Sub() Commit(form.spiritsComBox, "Forest Spirit"),
                   SpiritStats("Oak", 4, 1))
            Answer(Sub()
                       Try
                           form.saveCharacter.PerformClick()
                       Catch unshown As ComponentModel.Win32Exception
                           ' Without an xdg-open the printed sheet cannot be shown; both files are written by then.
                       End Try
                   End Sub)
            ' The last two registered paths are Druid.jpf and Druid.xml, and both must carry the
            ' same spirit stats.
            For Each printed In made.Skip(made.Count - 2)
                Dim sheet As New DataSet
                sheet.ReadXml(printed)
                Assert.Equal({"8", "8", "4"}, {"body", "str", "intel"}.Select(Function(f) sheet.Tables("spirit").Rows(0)(f)))
            Next
            ' The console's Add PC/NPC takes the file the form saved.
            Import("Druid")
            Assert.Equal({"Druid"}, Names())
        Finally
            ' Stuff.jpf is restored even if an assertion fails.
            File.WriteAllText(stuffPath, stuff)
        End Try
    End Sub

    <Fact>
    Public Sub RollSkillRollsTheSkillChosenOnTheShownSheet()
        ' Alpha's skills fill rows 0 to 3, with Etiquette 6 at row 3.
        Sheet("Alpha", "skill=Pistols|Combat|5|Quick|-", "skill=Rifles|Combat|4|Quick|-", "skill=Stealth|Active|3|Quick|-", "skill=Etiquette|Social|6|Charisma|-")
        Sheet("Bravo", "skill=Biotech|Knowledge|2|Intelligence|-")
        Import("Alpha", "Bravo")
        con.skillsDataGrid.CurrentCell = con.skillsDataGrid(1, 3)
        ' OnCellClick is protected, so it is raised through reflection as a mouse click on that
        ' cell would raise it.
        GetType(DataGridView).GetMethod("OnCellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(con.skillsDataGrid, {New DataGridViewCellEventArgs(1, 3)})
        SelectRow("Bravo")
        ' The roll must use Bravo's shown skill, Biotech 2, not the Etiquette 6 chosen on Alpha.
        con.rollSkill.PerformClick()
        Assert.Equal(2D, con.numOfDice.Value)
    End Sub

    <Fact>
    Public Sub RollSkillFollowsThePainEditorOfTheShownCharacter()
        Sheet("Alpha", "skill=Pistols|Combat|5|Quick|-") : Sheet("Bravo", "cyber=Pain Editor")
        Import("Alpha", "Bravo")
        SelectRow("Bravo")
        Click(con.editingPainCheckBox)
        SelectRow("Alpha")
        Click(con.Stun4)
        con.rollSkill.PerformClick()
        ' Bravo's Pain Editor does not cover Alpha, whose four stun boxes give Pistols TN 6
        ' instead of the 4 it gets unhurt.
        Assert.Equal(6D, con.TN.Value)
    End Sub

    <Fact>
    Public Sub InitiativeTakesEachRowsOwnPainEditorAndCompensators()
        Sheet("Alpha") : Sheet("Bravo", "react=9", "augReact=9", "cyber=Pain Editor", "cyber=Damage Compensators, Level 3")
        Import("Alpha", "Bravo")
        ' Alpha is shown first and takes four stun boxes.
        Click(con.Stun4)
        SelectRow("Bravo")
        Click(con.Stun4)
        Init()
        ' Alpha drops from 4 to 02, while Bravo, with compensators, drops only from 9 to 08.
        Assert.Equal({"08", "02"}, Column(3))
        ' After Init, Bravo leads and is shown, so this tick is Bravo's.
        Click(con.editingPainCheckBox)
        Init()
        ' With its Pain Editor on, Bravo keeps its full 09; Alpha stays at 02.
        Assert.Equal({"09", "02"}, Column(3))
    End Sub

    <Fact>
    Public Sub RerollReplacesTheFailedDiceOfAnyPool()
        ThreeInPlay()
        con.TabControl1.SelectedIndex = 6
        con.openTestRoll.Checked = False
        con.numOfDice.Value = 2
        ' Two test dice plus two spell pool dice.
        con.numOfSPool.Value = 2
        ' The roll takes 1, 1 for the test dice and 2, 2 for the pool; the reroll takes 5, 5, 6,
        ' 6.
        Dice(1, 1, 2, 2, 5, 5, 6, 6)
        con.Roll.PerformClick()
        Assert.Equal({"01 01 ", "02 02 "}, {con.thisRoll.Text, con.poolThisRoll.Text})
        con.rerollDice.PerformClick()
        ' Every failed die in both sets is replaced, so all four succeed.
        Assert.Equal({"05 05 ", "06 06 ", "4"}, {con.thisRoll.Text, con.poolThisRoll.Text, con.successes.Text})
    End Sub

    <Fact>
    Public Sub RollCountsOnlyTheDiceRolled()
        ' A karma pool of 3 leaves enough for more than one reroll.
        Sheet("Alpha", "karmaPool=3")
        Import("Alpha")
        con.TabControl1.SelectedIndex = 6
        con.openTestRoll.Checked = False
        con.numOfDice.Value = 3
        ' At TN 0, all three dice succeed.
        con.TN.Value = 0
        Dice(3, 4, 5)
        con.Roll.PerformClick()
        Assert.Equal("3", con.successes.Text)
        con.TN.Value = 4
        ' The roll takes 1, 2 and 5, and the reroll replaces the two failures with 6 and 5. The
        ' trailing 1 is never used.
        Dice(1, 2, 5, 6, 5, 1)
        con.Roll.PerformClick()
        con.rerollDice.PerformClick()
        Assert.Equal("05 05 06 ", con.thisRoll.Text)
        ' The new queue gives 2, 5, 6, and the reroll replaces only the 2, with 4.
        Dice(2, 5, 6, 4)
        con.Roll.PerformClick()
        con.rerollDice.PerformClick()
        Assert.Equal("04 05 06 ", con.thisRoll.Text)
    End Sub

    <Fact>
    Public Sub TieBreaksCompareReactionsAsNumbers()
        Sheet("Alpha", "react=9", "augReact=10", "reactChecked=False") : Sheet("Bravo", "react=9", "augReact=9")
        ' Bravo is imported first, so Alpha can lead only by the comparison.
        Import("Bravo", "Alpha")
        Init()
        ' Alpha must end above Bravo. Compared as text, "10" would sort below "9".
        Assert.Equal({"Alpha", "Bravo"}, Names())
        Click(con.listViewDown)
        ' With Alpha shown, down then up returns the same order.
        Click(con.listViewUp)
        Assert.Equal({"Alpha", "Bravo"}, Names())
        SelectRow("Bravo")
        Click(con.listViewUp)
        ' With Bravo shown, up then down also returns the same order.
        Click(con.listViewDown)
        Assert.Equal({"Alpha", "Bravo"}, Names())
    End Sub

    <Fact>
    Public Sub ElevenTiedRowsAreNumberedInOrder()
        Dim eleven As String() = Enumerable.Range(1, 11).Select(Function(i) "Runner " & i).ToArray()
        For Each name In eleven
            Sheet(name)
        Next
        Import(eleven)
        Init()
        ' The tied rows stay in import order, numbered 11 down to 1, so the two-digit numbers sit
        ' in their numeric place.
        Assert.Equal(Enumerable.Range(1, 11).Reverse().Select(Function(i) CStr(i)), Column(1))
    End Sub
End Class
