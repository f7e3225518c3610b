' Both handlers rebuild the shared Characters.jpf file from scratch. Each opens an XmlWriter on
' it, writes a "characters" root, writes every row of charactersDT back through writeACharacter,
' adds new entries, closes the writer and then calls createCharactersDS to reload. AddNPC appends
' characters read from user-picked .jpf files, skipping names already shown in the list view's
' third column. clone writes a renamed copy directly after the selected character.
Imports System.IO
Imports System.Xml

Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    Private Sub AddNPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNPC.Click
        OpenFileDialog1.FileName = "Character"
        OpenFileDialog1.Filter = "Character Files (*.jpf)|*.jpf"
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.InitialDirectory = System.AppDomain.CurrentDomain.BaseDirectory() & "Jackpoint Files\Characters"
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim characterWriter As XmlWriter

            ' Creating the writer truncates Characters.jpf, so every existing row must be written
            ' back before closing or it is lost.
            characterWriter = XmlTextWriter.Create(System.AppDomain.CurrentDomain.BaseDirectory() & "Jackpoint Files\Characters\Characters.jpf")
            Try

            characterWriter.WriteStartDocument()
            characterWriter.WriteStartElement("characters")
            If charactersDS.Tables.Count <> 0 Then
                For Each charactersDR In charactersDT.Rows
                    writeACharacter(charactersDR, characterWriter, charactersDS)
                Next
            End If
            Dim i As Integer = 0
            Dim characterFiles(OpenFileDialog1.FileNames.Length) As Object
            characterFiles = OpenFileDialog1.FileNames
            ' Each picked file gets its own DataSet, and only the first row of its "character"
            ' table is used.
            For i = 0 To characterFiles.Length - 1
                Dim characterDS As New DataSet
                characterDS.ReadXml(characterFiles(i))
                Dim characterDR As DataRow = characterDS.Tables("character").Rows(0)
                Dim i2 As Integer = 0
                For i2 = 0 To PCNPCListView.Items.Count - 1
                    ' SubItems(2), the third column, holds the name, and any match sets stophere
                    ' so the file is skipped.
                    If PCNPCListView.Items(i2).SubItems(2).Text = characterDR("name") Then
                        MsgBox(characterDR("name") + " is already in play.", MsgBoxStyle.Exclamation, "Warning")
                        stophere = True
                    End If
                Next
                If stophere = False Then
                    writeACharacter(characterDR, characterWriter, characterDS)
                End If
                ' A file already in play blocks only itself; the next picked file is checked afresh.
                stophere = False
            Next
            characterWriter.WriteEndElement()
            characterWriter.Flush()
            characterWriter.WriteEndDocument()
            Finally
            characterWriter.Close()
            End Try
            ' Reloading from the rewritten file is what brings the added characters into
            ' charactersDS.
            createCharactersDS()
        End If
        stophere = False
    End Sub

    Private Sub clone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clone.Click
        If PCNPCListView.SelectedItems.Count <> 0 Then
            Dim characterWriter As XmlWriter
            characterToSelect = PCNPCListView.SelectedIndices.Item(0)
            ' AcceptChanges commits pending edits and drops rows marked deleted, so the loop below
            ' reads only live rows.
            charactersDS.AcceptChanges()


            characterWriter = XmlTextWriter.Create(System.AppDomain.CurrentDomain.BaseDirectory() & "Jackpoint Files\Characters\Characters.jpf")
            Try

            characterWriter.WriteStartDocument()
            characterWriter.WriteStartElement("characters")
            For Each charactersDR In charactersDT.Rows
                writeACharacter(charactersDR, characterWriter, charactersDS)
                ' A clone is written right after each row whose name matches the selected item.
                If charactersDR("name") = PCNPCListView.SelectedItems.Item(0).SubItems(2).Text Then
                    Dim cloneNumber As Integer = 1
                    Dim checkCount As Integer = 0
                    Dim stop1 As Boolean = False
                    ' The new row takes the table's schema and a copy of the source values but is
                    ' never added to the table; it is only written out.
                    Dim dr As DataRow = charactersDT.NewRow
                    dr.ItemArray() = charactersDR.ItemArray
                    ' A suffix number is free when every row's name differs from "name - n". With
                    ' "Ganger" and "Ganger - 1" present, n=1 fails and n=2 passes, giving "Ganger
                    ' - 2".
                    Do Until stop1 = True
                        For Each drTest As DataRow In charactersDT.Rows
                            If drTest("name") <> charactersDR("name") + " - " + cloneNumber.ToString Then
                                checkCount = checkCount + 1
                            End If
                        Next
                        If checkCount = charactersDT.Rows.Count Then
                            stop1 = True
                        Else
                            cloneNumber = cloneNumber + 1
                            checkCount = 0
                        End If
                    Loop
                    dr.Item("name") = charactersDR("name") + " - " + cloneNumber.ToString
                    dr.Item("type") = "clone"
                    writeACharacter(dr, characterWriter, charactersDS)
                End If
            Next
            characterWriter.WriteEndElement()
            characterWriter.Flush()
            characterWriter.WriteEndDocument()
            Finally
            characterWriter.Close()
            End Try
            createCharactersDS()
        Else
            ' With nothing selected the file is left untouched.
            MsgBox("You must first select a character to clone.", MsgBoxStyle.Exclamation, "Warning")
        End If
        characterToSelect = 0
    End Sub

End Class
