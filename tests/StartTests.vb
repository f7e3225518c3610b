''' <summary>
''' The program's start (menuOne reads Settings.jpf), the settings window and the shared prompt dialogs.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' The path is built from the test's base directory, so every test here reads and rewrites the
    ''' copy of Settings.jpf beside the test binaries. Each test that writes it first keeps the text
    ''' it found and writes that text back when it ends.
    ''' </summary>
    Private Shared ReadOnly settingsPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files", "DBs", "Settings.jpf")

    <Fact>
    Public Sub MenuLoadReadsSettingsFile()
        Dim shipped As String = File.ReadAllText(settingsPath)
        Dim menu As Jackpoint.menuOne = Program.Menu()
        Try
            ' The Replace calls match the exact attribute text, changing attributeCost from 2 to 7
            ' and MM from True to False. If the file held other spacing or values, Replace would
            ' leave it as it was and the asserts on 7 and False would fail.
            File.WriteAllText(settingsPath, shipped.Replace("""attributeCost"" value=""2""", """attributeCost"" value=""7""").Replace("""MM"" value=""True""", """MM"" value=""False"""))
            ' The file is written before Show because showing the form runs its load, and the
            ' expected values are read there.
            menu.Show()
            Assert.Equal(7, menu.attributeCost)
            Assert.False(menu.allowMM)
            ' resourceCost500 is not edited, so -5 is whatever the file already holds.
            Assert.Equal(-5, menu.resourceCost500)
        Finally
            ' The form is closed before the file is restored, so its work is done before the
            ' original text goes back.
            menu.Close()
            File.WriteAllText(settingsPath, shipped)
        End Try
    End Sub

    <Fact>
    Public Sub SettingsWindowSavesCostIntoFileAndMenu()
        Dim shipped As String = File.ReadAllText(settingsPath)
        Dim menu As Jackpoint.menuOne = Program.Menu()
        Try
            menu.Show()
            ' The answer edits row 9, column 1 of the cost grid to "4" and presses OK on the
            ' settings window that settingsBtn opens.
            Using answers As New DialogAnswers(Sub(f)
                                                   Dim window = DirectCast(f, Jackpoint.settingsWindow)
                                                   window.costGrid.Rows(9).Cells(1).Value = "4"
                                                   window.OK.PerformClick()
                                               End Sub)
                menu.settingsBtn.PerformClick()
            End Using
            ' The menu's attributeCost reads 4 without another load, so the change has already
            ' reached the open menu when the dialog returns.
            Assert.Equal(4, menu.attributeCost)
            Dim saved As New DataSet
            ' InferSchema gives string columns, which is why the saved cell is compared with "4"
            ' and not with 4.
            saved.ReadXml(settingsPath, XmlReadMode.InferSchema)
            Assert.Equal("4", saved.Tables("componentCost").Rows(9).Item(1))
            ' A count of 21 rows shows that saving added and dropped no cost rows.
            Assert.Equal(21, saved.Tables("componentCost").Rows.Count)
        Finally
            menu.Close()
            File.WriteAllText(settingsPath, shipped)
        End Try
    End Sub

    <Fact>
    Public Sub SettingsWindowRefusesCostThatIsNotWholeNumber()
        Dim shipped As String = File.ReadAllText(settingsPath)
        Dim stillOpen As Boolean
        Using answers As New DialogAnswers(Sub(f)
                                               Dim window = DirectCast(f, Jackpoint.settingsWindow)
                                               window.costGrid.Rows(0).Cells(1).Value = "cheap"
                                               window.OK.PerformClick()
                                               ' Visible is read right after OK, so true means the
                                               ' non-integer value kept the window open.
                                               stillOpen = window.Visible
                                               ' Cancel closes the window so that the ShowDialog
                                               ' call below returns and the test can go on.
                                               window.Cancel.PerformClick()
                                           End Sub)
            Forms.settingsWindow.ShowDialog()
            Assert.Equal(1, answers.Seen.Where(Function(s) s.StartsWith("Warning")).Count())
        End Using
        Assert.True(stillOpen)
        ' The whole file must equal its starting text, so the refused edit wrote nothing.
        Assert.Equal(shipped, File.ReadAllText(settingsPath))
    End Sub

    <Fact>
    Public Sub ContactsRefusesEmptyFileName()
        Dim menu As Jackpoint.menuOne = Program.Menu()
        menu.tempTypeHolder = "journal"
        Dim refused As Boolean
        Using answers As New DialogAnswers(Sub(f)
                                               Dim prompt = DirectCast(f, Jackpoint.contacts)
                                               ' The first OK comes with an empty name box, and
                                               ' Visible records whether the prompt stayed up.
                                               prompt.OK.PerformClick()
                                               refused = prompt.Visible
                                               prompt.SStypeName.Text = "Session 1"
                                               prompt.OK.PerformClick()
                                           End Sub)
            Assert.Equal(DialogResult.OK, Forms.contacts.ShowDialog())
        End Using
        Assert.True(refused)
        ' The text box can still be read after the dialog closes, because a form shown with
        ' ShowDialog is hidden on close, not disposed.
        Assert.Equal("Session 1", Forms.contacts.SStypeName.Text)
        ' The value is cleared only when every assert passes; the menu form is reached again
        ' through Program.Menu by later tests.
        menu.tempTypeHolder = Nothing
    End Sub

    <Fact>
    Public Sub ChangeANumberStartsAtTempChangeHolder()
        Dim menu As Jackpoint.menuOne = Program.Menu()
        Dim shown As Decimal
        ' The two holders give a worked case each: 4 should start the picker at 4, and -1 should
        ' start it at 1.
        For Each holder In {4, -1}
            menu.tempChangeHolder = holder
            ' A new changeANumber is built for each pass, and Using disposes it, because a closed
            ' modal dialog is not disposed on its own.
            Using picker As New Jackpoint.changeANumber, answers As New DialogAnswers(Sub(f)
                                                                                            shown = DirectCast(f, Jackpoint.changeANumber).howManyPoints.Value
                                                                                            ' Setting DialogResult on a modal form closes it, so
                                                                                            ' ShowDialog returns without any button being
                                                                                            ' pressed.
                                                                                            f.DialogResult = DialogResult.OK
                                                                                        End Sub)
                picker.ShowDialog()
            End Using
            Assert.Equal(If(holder = -1, 1D, CDec(holder)), shown)
        Next
        ' tempChangeHolder is put back to 0 after both passes.
        menu.tempChangeHolder = 0
    End Sub
End Class
