' Handlers on the game-master form that switch a selected character's shown physical stats between
' normal and animal form, and that rewrite the shared Characters.jpf roster.
' refreshCharactersFunction walks the list view and takes each listed character's data row. It
' uses that character's own .jpf file when one exists, and passes each row to writeACharacter
' along with the one open XmlWriter. groupPerception_Click writes every row of charactersDT the
' same way, then shows the perception window. In both, each character is written between the
' opening and closing of a single "characters" element.
Imports System.Xml
Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    Private Sub anAnimal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anAnimal.CheckedChanged
        ' With no list item selected, the empty branch leaves the form and table untouched;
        ' otherwise PCNPCnum picks the row.
        If PCNPCListView.SelectedItems.Count.Equals(0) Then
        ElseIf anAnimal.CheckState = CheckState.Checked Then
            ' When characterChangedAuto is True only the text boxes change and the stored
            ' inAnimalForm string is left as it was. The flag is kept as the text "True" or
            ' "False", not a Boolean.
            If Not (characterChangedAuto = True) Then
                charactersDT.Rows(PCNPCnum).Item("inAnimalForm") = "True"
            End If
            ' Animal form has one column per attribute, so the natural and augmented boxes both
            ' show the same animal value.
            BodNat.Text = charactersDT.Rows(PCNPCnum).Item("animalBody")
            BodAug.Text = charactersDT.Rows(PCNPCnum).Item("animalBody")
            StrNat.Text = charactersDT.Rows(PCNPCnum).Item("animalStr")
            StrAug.Text = charactersDT.Rows(PCNPCnum).Item("animalStr")
            QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("animalQuick")
            QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("animalQuick")
            ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("animalReact")
            ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("animalReact")
            CombatP.Text = charactersDT.Rows(PCNPCnum).Item("animalCombatPool")
            CombatPUsed.Value = charactersDT.Rows(PCNPCnum).Item("animalCombatPoolUsed")
        Else
            If Not (characterChangedAuto = True) Then
                charactersDT.Rows(PCNPCnum).Item("inAnimalForm") = "False"
            End If
            ' Normal form reads separate natural and augmented columns, so the two boxes can
            ' differ.
            BodNat.Text = charactersDT.Rows(PCNPCnum).Item("body")
            BodAug.Text = charactersDT.Rows(PCNPCnum).Item("augBody")
            StrNat.Text = charactersDT.Rows(PCNPCnum).Item("str")
            StrAug.Text = charactersDT.Rows(PCNPCnum).Item("augStr")
            QuickNat.Text = charactersDT.Rows(PCNPCnum).Item("quick")
            QuickAug.Text = charactersDT.Rows(PCNPCnum).Item("augQuick")
            ReactNat.Text = charactersDT.Rows(PCNPCnum).Item("react")
            ReactAug.Text = charactersDT.Rows(PCNPCnum).Item("augReact")
            CombatP.Text = charactersDT.Rows(PCNPCnum).Item("combatPool")
            CombatPUsed.Value = charactersDT.Rows(PCNPCnum).Item("combatPoolUsed")
        End If
    End Sub

    Private Sub randomPersonBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles randomPersonBtn.Click
        randomPerson.Show()
    End Sub
    Private Sub refreshCharacters_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles refreshCharacters.Click
        refreshCharactersFunction()
    End Sub
    Sub refreshCharactersFunction()
        ' XmlWriter.Create replaces any existing roster file, so every character must be rewritten
        ' below or it is lost from the roster.
        Dim charactersXW As XmlWriter = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\Characters.jpf")
        Try
        charactersXW.WriteStartDocument()
        charactersXW.WriteStartElement("characters")
        Dim c As Integer = 0
        For c = 0 To (PCNPCListView.Items.Count - 1) Step 1
            Dim charactersDR2 As DataRow
            charactersDR2 = charactersDT.NewRow
            ' Sub-item 4 holds the text of the row index in the "character" table. Its values are
            ' copied into a new, detached row of charactersDT.
            charactersDR2.ItemArray = charactersDS.Tables("character").Rows(PCNPCListView.Items(c).SubItems(4).Text).ItemArray
            ' The name gives the character's own file name. That file's first character row wins
            ' over the list row.
            If System.IO.File.Exists((AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" + charactersDR2.Item("name") + ".jpf")) Then
                Dim charactersDS2 As DataSet = New DataSet
                charactersDS2.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" + charactersDR2.Item("name") + ".jpf")
                ' Only the first character row of the personal file is used.
                Dim charactersDR3 As DataRow = charactersDS2.Tables("character").Rows(0)
                writeACharacter(charactersDR3, charactersXW, charactersDS2)
            Else
                writeACharacter(charactersDR2, charactersXW, charactersDS)
            End If
        Next
        charactersXW.WriteEndElement()
        charactersXW.Flush()
        charactersXW.WriteEndDocument()
        Finally
        ' Closing in Finally releases the file even if writeACharacter throws partway.
        charactersXW.Close()
        End Try
        ' Runs only after the writer is closed, then the success message is shown.
        createCharactersDS()
        MsgBox("All characters successfully updated.", MsgBoxStyle.Information, "Woo-Hoo!")
    End Sub
    Private Sub groupPerception_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles groupPerception.Click
        ' Same overwrite as in refreshCharactersFunction, but every table row is written rather
        ' than only the listed ones.
        Dim charactersXW As XmlWriter = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\Characters.jpf")
        Try
        charactersXW.WriteStartDocument()
        charactersXW.WriteStartElement("characters")
        ' This loop reuses the charactersDR field, which is left on the last row. With no tables
        ' loaded there are no rows to write.
        If charactersDS.Tables.Count <> 0 Then
            For Each charactersDR In charactersDT.Rows
                writeACharacter(charactersDR, charactersXW, charactersDS)
            Next
        End If
        charactersXW.WriteEndElement()
        charactersXW.Flush()
        charactersXW.WriteEndDocument()
        Finally
        charactersXW.Close()
        End Try
        ' The perception window opens only after the roster file has been written and closed.
        perception.Show()
    End Sub
End Class
