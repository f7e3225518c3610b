' Handles events on the game master console form: picking a skill row, two check boxes that show a
' character's augmented attributes, opening, creating and saving a journal file, and menu items
' that open other windows. The check box handlers read the selected character's stored values from
' charactersDT at row PCNPCnum and put adjusted numbers only into the text boxes, writing nothing
' back but a "true"/"false" flag, so unchecking can restore the display from the row. The journal
' handlers share journalPath: opening or creating a journal sets it, and saving writes to it. A
' comparer class orders list view items by the number in one column.
Imports System.IO
Imports System.Xml
Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    ' every time the user clicks on a new character from the menu a series
    ' of changes take place sequentially setting all a character's vars to change
    ' this boolean allows me to know when auto changes occur to avoid set changes in their adash

    Private Sub skillsDataGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles skillsDataGrid.CellClick
        ' Handles CellClick, not CellContentClick, so a click anywhere in a cell records the row
        ' index of the first selected cell in skillNum.
        skillNum = skillsDataGrid.SelectedCells(0).RowIndex()
    End Sub

    ' for adding pain editors
    Private Sub editingPainCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editingPainCheckBox.CheckedChanged
        ' With no character selected in the list, PCNPCnum may not match a shown character, so the
        ' handler does nothing.
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If hasAPainEditor Then
                If editingPainCheckBox.Checked Then
                    ' While characterChangedAuto is set, the box is being set from the loaded
                    ' character's data, so the handler leaves the display and the row's flag
                    ' alone.
                    If Not characterChangedAuto Then
                        painEditor = True

                        ' Subtracting forces numeric arithmetic on the stored value. Subtracting
                        ' -1 adds one to Will and subtracting 1 takes one from Intel, so a Will of
                        ' 4 shows 5 and an Intel of 5 shows 4.
                        WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will") - (-1)
                        WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill") - (-1)
                        IntelNat.Text = charactersDT.Rows(PCNPCnum).Item("intel") - (1)
                        IntelAug.Text = charactersDT.Rows(PCNPCnum).Item("augIntel") - (1)

                        ' Only the flag is stored. The attribute columns keep their unmodified
                        ' values, which the unchecked branch relies on.
                        charactersDT.Rows(PCNPCnum).Item("editingPain") = "true"
                    End If
                Else
                    If Not characterChangedAuto Then
                        painEditor = False

                        ' Restores the display from the row, which still holds the values from
                        ' before the box was checked.
                        WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will")
                        WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill")
                        IntelNat.Text = charactersDT.Rows(PCNPCnum).Item("intel")
                        IntelAug.Text = charactersDT.Rows(PCNPCnum).Item("augIntel")

                        charactersDT.Rows(PCNPCnum).Item("editingPain") = "false"
                    End If
                End If
            Else
                If editingPainCheckBox.Checked Then
                    MsgBox("This character doesn't have a Pain Editor.", MsgBoxStyle.Exclamation, "Warning")
                    ' Unchecking here raises this event again, but with Checked now False and no
                    ' Pain Editor, that second call changes nothing.
                    editingPainCheckBox.Checked = False
                End If
            End If
        End If
    End Sub

    ' variables for adrenal pump CKB

    Private Sub adrenalinCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles adrenalinCheckBox.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If hasAdrenalPump Then
                If adrenalinCheckBox.Checked Then
                    If Not characterChangedAuto Then
                        ' Level 1 adds 1 to Quick and Will and 2 to Strength and Reaction. Any
                        ' other level doubles these bonuses.
                        If adrenalPumpLevel = 1 Then
                            ' At level 1 the duration in adrenalinWillLast is one call to
                            ' getRandomNumber. Any other level sums two calls.
                            adrenalinWillLast = getRandomNumber()

                            QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("quick") + 1
                            QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("augQuick") + 1
                            StrNat.Text = charactersDT.Rows(PCNPCnum).Item("str") + 2
                            StrAug.Text = charactersDT.Rows(PCNPCnum).Item("augStr") + 2
                            WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will") + 1
                            WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill") + 1
                            ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("react") + 2
                            ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("augReact") + 2
                        Else
                            adrenalinWillLast = getRandomNumber() + getRandomNumber()

                            QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("quick") + 2
                            QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("augQuick") + 2
                            StrNat.Text = charactersDT.Rows(PCNPCnum).Item("str") + 4
                            StrAug.Text = charactersDT.Rows(PCNPCnum).Item("augStr") + 4
                            WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will") + 2
                            WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill") + 2
                            ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("react") + 4
                            ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("augReact") + 4
                        End If
                        charactersDT.Rows(PCNPCnum).Item("adrenalinPump") = "true"

                        ' Subtracting the negated text makes each box a number, so this floors
                        ' half the sum of augmented Quick, Intel and Will. With 6, 4 and 5 it
                        ' gives Math.Floor(15 / 2) = 7.
                        CombatP.Text = Math.Floor((QuickAug.Text - -IntelAug.Text - -WillAug.Text) / 2)
                    End If
                Else
                    If Not characterChangedAuto Then
                        QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("quick")
                        QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("augQuick")
                        StrNat.Text = charactersDT.Rows(PCNPCnum).Item("str")
                        StrAug.Text = charactersDT.Rows(PCNPCnum).Item("augStr")
                        WillNat.Text = charactersDT.Rows(PCNPCnum).Item("will")
                        WillAug.Text = charactersDT.Rows(PCNPCnum).Item("augWill")
                        ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("react")
                        ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("augReact")
                        ' The combat pool is restored from its stored column rather than
                        ' recomputed, which undoes the value set when the box was checked.
                        CombatP.Text = charactersDT.Rows(PCNPCnum).Item("combatPool")

                        charactersDT.Rows(PCNPCnum).Item("adrenalinPump") = "false"
                    End If
                End If
            Else
                If adrenalinCheckBox.Checked Then
                    MsgBox("This character doesn't have an Adrenal Pump.", MsgBoxStyle.Exclamation, "Warning")
                    adrenalinCheckBox.Checked = False
                End If
            End If
        End If
    End Sub

    Private Sub magicalGroupBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles magicalGroupBtn.Click
        ' Show opens the window without blocking this form, unlike the ShowDialog calls further
        ' down.
        magicalGroupGenerator.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        gridPad.Show()
    End Sub


    Private Sub openTestRoll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openTestRoll.CheckedChanged
        If openTestRoll.Checked Then
            ' Only the caption changes here. Other code reads openTestRoll.Checked when rolling.
            openTestRoll.Text = "Rule of Six: On"
        Else
            openTestRoll.Text = "Rule of Six: Off"
        End If
    End Sub

    Private Sub openJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openJournal.Click
        OpenFileDialog1.FileName = "Journal"
        OpenFileDialog1.Filter = "Game Master Files (*.gmf)|*.gmf"
        OpenFileDialog1.Multiselect = False
        ' The dialog starts in the "Game Master Files" folder beside the running program, which is
        ' also where newJournal_Click creates its files.
        OpenFileDialog1.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory & "Game Master Files"

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim myStream As New System.IO.StreamReader(OpenFileDialog1.OpenFile)

            Dim GMMasterFileContent As String

            ' The whole file is read as plain text into the notes box, so what is saved is exactly
            ' what the box holds.
            GMMasterFileContent = myStream.ReadToEnd

            campaignNotesTextBox.Text = GMMasterFileContent
            ' Remembering the chosen path lets saveJournal_Click overwrite this same file later.
            journalPath = OpenFileDialog1.FileName

            journalNameLabel.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName) & ":"

            myStream.Close()

            campaignNotesTextBox.Visible = True
        End If
    End Sub

    Private Sub newJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newJournal.Click
        ' The contacts dialog is reused to ask for a name, and tempTypeHolder tells it the name is
        ' for a journal. It is cleared to "" after the dialog closes, whatever the result.
        menuOne.tempTypeHolder = "journal"

        If contacts.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' When a file with that name already exists, a warning is shown and the current
            ' journal path and text are kept.
            If File.Exists(AppDomain.CurrentDomain.BaseDirectory & "Game Master Files\" & contacts.SStypeName.Text & ".gmf") Then
                MsgBox(contacts.SStypeName.Text & " already exists.", MsgBoxStyle.Exclamation, "Warning")
            Else
                ' Creating and closing the writer with nothing written leaves a new file, so later
                ' opens and saves find it on disk.
                Dim xmlReaderAndWriter As XmlWriter = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Game Master Files\" & contacts.SStypeName.Text & ".gmf")

                journalPath = AppDomain.CurrentDomain.BaseDirectory & "Game Master Files\" & contacts.SStypeName.Text & ".gmf"
                journalNameLabel.Text = contacts.SStypeName.Text & ".gmf:"
                campaignNotesTextBox.Text = ""
                xmlReaderAndWriter.Close()
            End If
        End If

        menuOne.tempTypeHolder = ""

        ' The notes box is shown even when the dialog was cancelled or the name already existed.
        campaignNotesTextBox.Visible = True
    End Sub

    Private Sub saveJournal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveJournal.Click
        ' In Visual Basic a string compared with Nothing also matches an empty string, so with no
        ' journal opened or created nothing is written and no message appears.
        If Not journalPath = Nothing Then
            ' This StreamWriter constructor replaces the file's earlier contents instead of
            ' appending.
            Dim saveJournal As New System.IO.StreamWriter(journalPath)
            saveJournal.Write(campaignNotesTextBox.Text)

            saveJournal.Close()

            MsgBox("Your campaign journal has been successfully saved.", MsgBoxStyle.Information, "Woo-Hoo!")
        End If
    End Sub

    Private Sub securitySystemGenerator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles securitySystemGenerator.Click
        securitySystem.Show()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        settingsWindow.ShowDialog()
    End Sub

    Private Sub CloseToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem1.Click
        Me.Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        about.ShowDialog()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        MsgBox("No help section yet...next release maybe!", MsgBoxStyle.OkOnly, "Doh!")
    End Sub
End Class

''' <summary>
''' Compares two ListView items by the number in one column, column 0 by default.
''' </summary>
Friend Class ListViewItemComparer
    Implements System.Collections.IComparer
    ''' <summary>
    ''' Index into SubItems, where index 0 is the item's own text.
    ''' </summary>
    Private col As Integer

    Public Sub New()
        col = 0
    End Sub

    Public Sub New(ByVal column As Integer)
        col = column
    End Sub

    ''' <summary>
    ''' The parameters are taken in reverse order, so the result compares second with first.
    ''' That sorts items in descending order of the column's number, so 10 comes before 9.
    ''' </summary>
    Public Function Compare(ByVal y As Object, ByVal x As Object) As Integer _
       Implements System.Collections.IComparer.Compare
        ' Val reads the leading number of the text, so "12 pts" gives 12 and text with no leading
        ' number gives 0.
        Return Val(CType(x, ListViewItem).SubItems(col).Text).CompareTo( _
           Val(CType(y, ListViewItem).SubItems(col).Text))
    End Function

End Class
