' Saves each player and non-player character from charactersDT back to its own XML file, carrying
' over the spirits already stored in that file. It then writes a master list of every character
' and, when one is open, the GM journal. Each character file is read into a DataSet before an
' XmlWriter reopens the same path, so the old spirit rows and their spells, powers and weapons can
' be written out again. writeACharacter writes the character's own fields into both the
' per-character file and the master file. The remaining handlers keep the selected row's
' projecting, rigging, decking and idiot flags in step with their checkboxes. They act only when a
' list item is selected and characterChangedAuto is false, and they address the row through
' PCNPCnum.
Imports System.Drawing.Drawing2D
Imports System.Data.OleDb
Imports System.Xml

Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

#Region "SAVE CHARACTER"

    ''' <summary>
    ''' Runs in three stages, in this order: one file per PC or NPC row, then the master
    ''' Characters.jpf, then the journal and a confirmation message. An exception in any stage skips
    ''' the stages after it and the message.
    ''' </summary>
    Private Sub saveCharacters_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles saveCharacters.Click

        ' Used only for the master file, after the per-character loop has finished.
        Dim characterWriter As XmlWriter

        ' Rows whose type is neither PC nor NPC get no file of their own, but the master file loop
        ' below still writes them.
        For Each charactersDR In charactersDT.Rows

            ' The file name comes straight from the row's name column, so two rows with the same
            ' name write to one file and the later row wins.
            If charactersDR("type") = "PC" Or charactersDR("type") = "NPC" Then

                Dim aCharacter As New DataSet
                ' This read must come before the writer on the same path is created, because
                ' creating the writer truncates the file and this DataSet is then the only copy of
                ' the old spirits. If the file does not exist, ReadXml throws and the whole save
                ' stops.
                aCharacter.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" + charactersDR("name") + ".jpf")

                '// START WRITIN' //

                Dim aCharacterWriter As XmlWriter = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" + charactersDR("name") + ".jpf")
                ' Finally closes the writer even when a write throws. The exception still
                ' propagates and ends the loop, so this file keeps only what was written before
                ' the failure and the later characters are not saved.
                Try

                aCharacterWriter.WriteStartDocument()
                ' Root of the per-character file. The character fields from writeACharacter and
                ' any spirit elements below are all children of this one element.
                aCharacterWriter.WriteStartElement("aCharacter")

                ' The master file loop calls the same routine, so a character's fields have the
                ' same layout in both files.
                writeACharacter(charactersDR, aCharacterWriter, charactersDS)

                '// START WRITING SPIRITS CHARACTERS OWNS //

                If aCharacter.Tables.Count > 13 Then
                    ' Spirits are rewritten only when the previously saved file produced more than
                    ' 13 tables; otherwise the new file holds the character element with no spirit
                    ' elements. Past that check, the spirit, spell, power and weapon tables are
                    ' looked up by name, and the last three need a spirit_id column for the
                    ' filters below; the form writes none into a table that no spirit has a row in.
                    For Each childTable In {"spell", "power", "weapon"}
                        ' A column added here holds DBNull in every row, so no row passes a
                        ' "spirit_id = n" filter and that table contributes nothing to any spirit.
                        If Not aCharacter.Tables(childTable).Columns.Contains("spirit_Id") Then aCharacter.Tables(childTable).Columns.Add("spirit_Id", GetType(Integer))
                    Next
                    ' Holds the 0-based position of the current spirit row. When ReadXml infers
                    ' nested tables, it numbers each spirit from 0 in file order and gives every
                    ' nested spell, power and weapon the number of its parent, so this counter
                    ' selects the current spirit's children.
                    Dim spiritCount As Integer = 0
                    For Each spiritsDR As DataRow In aCharacter.Tables("spirit").Rows
                        ' These are the tables' shared DefaultViews, so the filters set below stay
                        ' on them after this handler returns.
                        Dim spellsDV As DataView, powerDV As DataView, weaponsDV As DataView
                        spellsDV = aCharacter.Tables("spell").DefaultView
                        powerDV = aCharacter.Tables("power").DefaultView
                        weaponsDV = aCharacter.Tables("weapon").DefaultView
                        ' Example: for the third spirit, spiritCount is 2 and the filter is
                        ' "spirit_id = 2", which keeps only the rows nested under the third spirit
                        ' element.
                        spellsDV.RowFilter = "spirit_id = " + spiritCount.ToString
                        powerDV.RowFilter = "spirit_id = " + spiritCount.ToString
                        weaponsDV.RowFilter = "spirit_id = " + spiritCount.ToString
                        ' Incrementing here is safe because the three filters have already taken
                        ' the current value.
                        spiritCount = spiritCount + 1
                        aCharacterWriter.WriteStartElement("spirit")
                        ' Every spirit is written with id 0, whatever value its row holds.
                        aCharacterWriter.WriteElementString("id", 0)
                        ' Each field is read by column name, so every column listed from here on
                        ' must exist in the spirit table; a missing name makes the indexer throw
                        ' and ends the save.
                        aCharacterWriter.WriteElementString("type", spiritsDR("type"))
                        aCharacterWriter.WriteElementString("name", spiritsDR("name"))
                        aCharacterWriter.WriteElementString("realName", spiritsDR("realName"))
                        aCharacterWriter.WriteElementString("race", spiritsDR("race"))
                        aCharacterWriter.WriteElementString("gender", spiritsDR("gender"))
                        aCharacterWriter.WriteElementString("age", spiritsDR("age"))
                        aCharacterWriter.WriteElementString("magicType", spiritsDR("magicType"))
                        aCharacterWriter.WriteElementString("descrip", spiritsDR("descrip"))
                        ' Recomputed from the current descrip text rather than copied; for
                        ' example, a descrip of "Tall" is written as 4.
                        aCharacterWriter.WriteElementString("descripLength", spiritsDR("descrip").Length)
                        aCharacterWriter.WriteElementString("notes", spiritsDR("notes"))
                        ' All spirit values are copied unchanged from the file read at the top, so
                        ' spirits are saved exactly as they were last stored on disk.
                        aCharacterWriter.WriteElementString("currentInit", spiritsDR("currentInit"))
                        aCharacterWriter.WriteElementString("body", spiritsDR("body"))
                        aCharacterWriter.WriteElementString("augBody", spiritsDR("augBody"))
                        aCharacterWriter.WriteElementString("str", spiritsDR("str"))
                        aCharacterWriter.WriteElementString("augStr", spiritsDR("augStr"))
                        aCharacterWriter.WriteElementString("quick", spiritsDR("quick"))
                        aCharacterWriter.WriteElementString("augQuick", spiritsDR("augQuick"))
                        aCharacterWriter.WriteElementString("intel", spiritsDR("intel"))
                        aCharacterWriter.WriteElementString("augIntel", spiritsDR("augIntel"))
                        aCharacterWriter.WriteElementString("will", spiritsDR("will"))
                        aCharacterWriter.WriteElementString("augWill", spiritsDR("augWill"))
                        aCharacterWriter.WriteElementString("char", spiritsDR("char"))
                        aCharacterWriter.WriteElementString("augChar", spiritsDR("augChar"))
                        aCharacterWriter.WriteElementString("initDice", spiritsDR("initDice"))
                        aCharacterWriter.WriteElementString("augInitDice", spiritsDR("augInitDice"))
                        aCharacterWriter.WriteElementString("react", spiritsDR("react"))
                        aCharacterWriter.WriteElementString("augReact", spiritsDR("augReact"))
                        aCharacterWriter.WriteElementString("animalBody", spiritsDR("animalBody"))
                        aCharacterWriter.WriteElementString("animalStr", spiritsDR("animalStr"))
                        aCharacterWriter.WriteElementString("animalQuick", spiritsDR("animalQuick"))
                        aCharacterWriter.WriteElementString("animalReact", spiritsDR("animalReact"))
                        '// All Karma AND Pool Stuff in here //
                        'Attributes first and then spent
                        aCharacterWriter.WriteElementString("magic", spiritsDR("magic"))
                        aCharacterWriter.WriteElementString("adeptMagic", spiritsDR("adeptMagic"))
                        aCharacterWriter.WriteElementString("initiateGrade", spiritsDR("initiateGrade"))
                        aCharacterWriter.WriteElementString("essence", spiritsDR("essence"))
                        aCharacterWriter.WriteElementString("essenceIndex", spiritsDR("essenceIndex"))
                        aCharacterWriter.WriteElementString("bioIndex", spiritsDR("bioIndex"))
                        ' The karma and pool values pass through as they were stored; nothing here
                        ' checks whether a used amount is larger than its pool.
                        aCharacterWriter.WriteElementString("goodKarma", spiritsDR("goodKarma"))
                        aCharacterWriter.WriteElementString("karmaPool", spiritsDR("karmaPool"))
                        aCharacterWriter.WriteElementString("karmaPoolUsed", spiritsDR("karmaPoolUsed"))
                        aCharacterWriter.WriteElementString("totalKarma", spiritsDR("totalKarma"))
                        aCharacterWriter.WriteElementString("combatPool", spiritsDR("combatPool"))
                        aCharacterWriter.WriteElementString("combatPoolUsed", spiritsDR("combatPoolUsed"))
                        aCharacterWriter.WriteElementString("animalCombatPool", spiritsDR("animalCombatPool"))
                        aCharacterWriter.WriteElementString("animalCombatPoolUsed", spiritsDR("animalCombatPoolUsed"))
                        aCharacterWriter.WriteElementString("spellPool", spiritsDR("spellPool"))
                        aCharacterWriter.WriteElementString("spellPoolUsed", spiritsDR("spellPoolUsed"))
                        aCharacterWriter.WriteElementString("astralPool", spiritsDR("astralPool"))
                        aCharacterWriter.WriteElementString("astralPoolUsed", spiritsDR("astralPoolUsed"))
                        aCharacterWriter.WriteElementString("controlPool", spiritsDR("controlPool"))
                        aCharacterWriter.WriteElementString("controlPoolUsed", spiritsDR("controlPoolUsed"))
                        aCharacterWriter.WriteElementString("deckingPool", spiritsDR("deckingPool"))
                        aCharacterWriter.WriteElementString("deckingPoolUsed", spiritsDR("deckingPoolUsed"))
                        aCharacterWriter.WriteElementString("taskPool", spiritsDR("taskPool"))
                        aCharacterWriter.WriteElementString("taskPoolUsed", spiritsDR("taskPoolUsed"))
                        '// combat stuff in here also //
                        aCharacterWriter.WriteElementString("stun", spiritsDR("stun"))
                        aCharacterWriter.WriteElementString("physical", spiritsDR("physical"))
                        aCharacterWriter.WriteElementString("overFlow", spiritsDR("overFlow"))
                        ' The eight Checked flags are copied from the spirit row as they are;
                        ' checkUncheckAllAttributes below changes only the form's checkboxes, not
                        ' these values.
                        aCharacterWriter.WriteElementString("bodyChecked", spiritsDR("bodyChecked"))
                        aCharacterWriter.WriteElementString("quickChecked", spiritsDR("quickChecked"))
                        aCharacterWriter.WriteElementString("strChecked", spiritsDR("strChecked"))
                        aCharacterWriter.WriteElementString("charChecked", spiritsDR("charChecked"))
                        aCharacterWriter.WriteElementString("intelChecked", spiritsDR("intelChecked"))
                        aCharacterWriter.WriteElementString("willChecked", spiritsDR("willChecked"))
                        aCharacterWriter.WriteElementString("reactChecked", spiritsDR("reactChecked"))
                        aCharacterWriter.WriteElementString("initChecked", spiritsDR("initChecked"))
                        aCharacterWriter.WriteElementString("projecting", spiritsDR("projecting"))
                        aCharacterWriter.WriteElementString("rigging", spiritsDR("rigging"))
                        aCharacterWriter.WriteElementString("decking", spiritsDR("decking"))
                        aCharacterWriter.WriteElementString("idiot", spiritsDR("idiot"))
                        aCharacterWriter.WriteElementString("editingPain", spiritsDR("editingPain"))
                        aCharacterWriter.WriteElementString("adrenalinPump", spiritsDR("adrenalinPump"))
                        aCharacterWriter.WriteElementString("inAnimalForm", spiritsDR("inAnimalForm")) 'INANIMALFORM

                        '// CHARACTER STUFF BEGINS HERE //

                        aCharacterWriter.WriteElementString("nuyen", spiritsDR("nuyen"))
                        ' Credsticks and value
                        aCharacterWriter.WriteStartElement("credstick")
                        ' Whatever the spirit held under the credstick, edgeFlaw, contact, skill
                        ' and cyber names in the old file is not carried over. Each spirit gets
                        ' exactly one record of each, with every field empty.
                        aCharacterWriter.WriteElementString("type", "")
                        aCharacterWriter.WriteElementString("nameAttached", "")
                        aCharacterWriter.WriteElementString("funds", "")
                        aCharacterWriter.WriteElementString("notes", "")
                        aCharacterWriter.WriteEndElement()
                        ' Flush pushes buffered output to the file after each element; it does not
                        ' change the XML produced.
                        aCharacterWriter.Flush()
                        aCharacterWriter.WriteStartElement("edgeFlaw")
                        aCharacterWriter.WriteElementString("name", "")
                        aCharacterWriter.WriteElementString("rating", "")
                        aCharacterWriter.WriteElementString("type", "")
                        aCharacterWriter.WriteElementString("book", "")
                        aCharacterWriter.WriteEndElement()
                        aCharacterWriter.Flush()
                        aCharacterWriter.WriteStartElement("contact")
                        aCharacterWriter.WriteElementString("name", "")
                        aCharacterWriter.WriteElementString("rating", "")
                        aCharacterWriter.WriteElementString("type", "")
                        aCharacterWriter.WriteElementString("notes", "")
                        aCharacterWriter.WriteEndElement()
                        aCharacterWriter.Flush()
                        aCharacterWriter.WriteStartElement("skill")
                        aCharacterWriter.WriteElementString("name", "")
                        aCharacterWriter.WriteElementString("type", "")
                        aCharacterWriter.WriteElementString("level", "")
                        aCharacterWriter.WriteElementString("linkAtt", "")
                        aCharacterWriter.WriteElementString("book", "")
                        aCharacterWriter.WriteEndElement()
                        aCharacterWriter.Flush()
                        aCharacterWriter.WriteStartElement("cyber")
                        aCharacterWriter.WriteElementString("name", "")
                        aCharacterWriter.WriteElementString("essence", "")
                        aCharacterWriter.WriteElementString("rating", "")
                        aCharacterWriter.WriteElementString("ECU", "")
                        aCharacterWriter.WriteElementString("stress", "")
                        aCharacterWriter.WriteElementString("cost", "")
                        aCharacterWriter.WriteElementString("streetIndex", "")
                        aCharacterWriter.WriteElementString("type", "")
                        aCharacterWriter.WriteElementString("specialCost", "")
                        aCharacterWriter.WriteElementString("notes", "")
                        aCharacterWriter.WriteElementString("type2", "")
                        aCharacterWriter.WriteElementString("inAnotherPiece", "")
                        aCharacterWriter.WriteElementString("pieceItsIn", "")
                        aCharacterWriter.WriteElementString("avail", "")
                        aCharacterWriter.WriteElementString("book", "")
                        aCharacterWriter.WriteEndElement()
                        aCharacterWriter.Flush()
                        ' ToTable copies only the filtered rows into a new table. Fields are read
                        ' by position, so the spell table's column order decides which value lands
                        ' in which element: column 0 becomes name and column 7 becomes book.
                        For Each spellsDR In spellsDV.ToTable.Rows
                            aCharacterWriter.WriteStartElement("spell")
                            aCharacterWriter.WriteElementString("name", spellsDR(0))
                            aCharacterWriter.WriteElementString("force", spellsDR(1))
                            aCharacterWriter.WriteElementString("type", spellsDR(2))
                            aCharacterWriter.WriteElementString("target", spellsDR(3))
                            aCharacterWriter.WriteElementString("duration", spellsDR(4))
                            aCharacterWriter.WriteElementString("drain", spellsDR(5))
                            aCharacterWriter.WriteElementString("type2", spellsDR(6))
                            aCharacterWriter.WriteElementString("book", spellsDR(7))
                            aCharacterWriter.WriteEndElement()
                            aCharacterWriter.Flush()
                        Next
                        ' Power rows are read by position 0 to 4 in the same way, so the power
                        ' table needs at least five columns.
                        For Each powersDR In powerDV.ToTable.Rows
                            aCharacterWriter.WriteStartElement("power")
                            aCharacterWriter.WriteElementString("name", powersDR(0))
                            aCharacterWriter.WriteElementString("level", powersDR(1))
                            aCharacterWriter.WriteElementString("cost", powersDR(2))
                            aCharacterWriter.WriteElementString("specialCost", powersDR(3))
                            aCharacterWriter.WriteElementString("book", powersDR(4))
                            aCharacterWriter.WriteEndElement()
                            aCharacterWriter.Flush()
                        Next
                        ' The loop variable is the weaponsDR member of menuOne, so each pass
                        ' overwrites that member and it refers to the last weapon written here.
                        ' Positions 0 to 15 require at least sixteen columns.
                        For Each menuOne.weaponsDR In weaponsDV.ToTable.Rows
                            aCharacterWriter.WriteStartElement("weapon")
                            aCharacterWriter.WriteElementString("name", menuOne.weaponsDR(0))
                            aCharacterWriter.WriteElementString("conceal", menuOne.weaponsDR(1))
                            aCharacterWriter.WriteElementString("strMin", menuOne.weaponsDR(2))
                            aCharacterWriter.WriteElementString("reach", menuOne.weaponsDR(3))
                            aCharacterWriter.WriteElementString("mode", menuOne.weaponsDR(4))
                            aCharacterWriter.WriteElementString("damage", menuOne.weaponsDR(5))
                            aCharacterWriter.WriteElementString("ammo", menuOne.weaponsDR(6))
                            aCharacterWriter.WriteElementString("range", menuOne.weaponsDR(7))
                            aCharacterWriter.WriteElementString("weight", menuOne.weaponsDR(8))
                            aCharacterWriter.WriteElementString("notes", menuOne.weaponsDR(9))
                            aCharacterWriter.WriteElementString("cost", menuOne.weaponsDR(10))
                            aCharacterWriter.WriteElementString("streetIndex", menuOne.weaponsDR(11))
                            aCharacterWriter.WriteElementString("type", menuOne.weaponsDR(12))
                            aCharacterWriter.WriteElementString("specialCost", menuOne.weaponsDR(13))
                            aCharacterWriter.WriteElementString("avail", menuOne.weaponsDR(14))
                            aCharacterWriter.WriteElementString("book", menuOne.weaponsDR(15))
                            aCharacterWriter.WriteEndElement()
                            aCharacterWriter.Flush()
                        Next
                        ' Gear, deck and vehicle are blank single records written after the
                        ' weapons. Each spirit therefore comes out as its fields, five blank
                        ' records, its spells, powers and weapons, then three more blank records.
                        aCharacterWriter.WriteStartElement("gear")
                        aCharacterWriter.WriteElementString("name", "")
                        aCharacterWriter.WriteElementString("conceal", "")
                        aCharacterWriter.WriteElementString("rating", "")
                        aCharacterWriter.WriteElementString("weight", "")
                        aCharacterWriter.WriteElementString("cost", "")
                        aCharacterWriter.WriteElementString("streetIndex", "")
                        aCharacterWriter.WriteElementString("type", "")
                        aCharacterWriter.WriteElementString("notes", "")
                        aCharacterWriter.WriteElementString("specialCost", "")
                        aCharacterWriter.WriteElementString("avail", "")
                        aCharacterWriter.WriteElementString("book", "")
                        aCharacterWriter.WriteEndElement()
                        aCharacterWriter.Flush()
                        aCharacterWriter.WriteStartElement("deck")
                        aCharacterWriter.WriteElementString("name", "")
                        aCharacterWriter.WriteElementString("rating", "")
                        aCharacterWriter.WriteElementString("hardening", "")
                        aCharacterWriter.WriteElementString("activemem", "")
                        aCharacterWriter.WriteElementString("storagemem", "")
                        aCharacterWriter.WriteElementString("iospeed", "")
                        aCharacterWriter.WriteElementString("responseIncrease", "")
                        aCharacterWriter.WriteElementString("cost", "")
                        aCharacterWriter.WriteElementString("streetIndex", "")
                        aCharacterWriter.WriteElementString("notes", "")
                        aCharacterWriter.WriteElementString("avail", "")
                        aCharacterWriter.WriteElementString("book", "")
                        aCharacterWriter.WriteEndElement()
                        aCharacterWriter.Flush()
                        aCharacterWriter.WriteStartElement("vehicle")
                        aCharacterWriter.WriteElementString("name", "")
                        aCharacterWriter.WriteElementString("handle", "")
                        aCharacterWriter.WriteElementString("speed", "")
                        aCharacterWriter.WriteElementString("accel", "")
                        aCharacterWriter.WriteElementString("body", "")
                        aCharacterWriter.WriteElementString("armor", "")
                        aCharacterWriter.WriteElementString("sig", "")
                        aCharacterWriter.WriteElementString("autonav", "")
                        aCharacterWriter.WriteElementString("pilot", "")
                        aCharacterWriter.WriteElementString("sensor", "")
                        aCharacterWriter.WriteElementString("cargo", "")
                        aCharacterWriter.WriteElementString("load", "")
                        aCharacterWriter.WriteElementString("cost", "")
                        aCharacterWriter.WriteElementString("streetIndex", "")
                        aCharacterWriter.WriteElementString("type", "")
                        aCharacterWriter.WriteElementString("notes", "")
                        aCharacterWriter.WriteElementString("avail", "")
                        aCharacterWriter.WriteElementString("book", "")
                        aCharacterWriter.WriteEndElement()
                        aCharacterWriter.Flush()
                        ' Closes the spirit element opened at the top of this pass.
                        aCharacterWriter.WriteEndElement() 'Spirit Element for each Spirit 
                        aCharacterWriter.Flush()
                    Next

                End If 'spirit table

                ' Closes the aCharacter root whether or not any spirits were written.
                aCharacterWriter.WriteEndElement() 'Character Element
                aCharacterWriter.Flush()
                aCharacterWriter.WriteEndDocument()
                Finally
                aCharacterWriter.Close()
                End Try
            End If
        Next

        '// START Master Characters File //
        characterWriter = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory + "Jackpoint Files\Characters\Characters.jpf")
        ' Finally closes the master writer even if a row fails to write, but the exception still
        ' skips the journal and the message.
        Try

        characterWriter.WriteStartDocument()
        ' The master file has a single characters root with one writeACharacter block per row of
        ' charactersDT.
        characterWriter.WriteStartElement("characters")

        ' Unlike the per-character loop, this one has no type check, so every row appears in the
        ' master file in table order.
        For Each charactersDR In charactersDT.Rows
            writeACharacter(charactersDR, characterWriter, charactersDS)
        Next

        characterWriter.WriteEndElement() 'characters
        characterWriter.Flush()
        characterWriter.WriteEndDocument()
        Finally
        characterWriter.Close()
        End Try

        ' The journal is written only after both character saves have completed. It replaces the
        ' whole file with the text box contents.
        If Not journalPath = Nothing Then
            Dim journalWriter As New System.IO.StreamWriter(journalPath)
            journalWriter.Write(campaignNotesTextBox.Text)
            journalWriter.Close()
            ' The message mentions the journal only when journalPath is set, matching the branch
            ' that wrote it.
            MsgBox("All characters successfully saved, as well as your currently open GM journal.", MsgBoxStyle.Information, "Woo-Hoo!")
        Else
            MsgBox("All characters successfully saved.", MsgBoxStyle.Information, "Woo-Hoo!")
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Sets all eight attribute checkboxes to the given value. The projecting, rigging and decking
    ''' handlers call it with False when a state turns on and True when it turns off.
    ''' </summary>
    Public Sub checkUncheckAllAttributes(ByVal checkedOrNot As Boolean)

        bodyCheck.Checked = checkedOrNot
        quickCheck.Checked = checkedOrNot
        strCheck.Checked = checkedOrNot
        charCheck.Checked = checkedOrNot
        intelCheck.Checked = checkedOrNot
        willCheck.Checked = checkedOrNot
        reactCheck.Checked = checkedOrNot
        initCheck.Checked = checkedOrNot

    End Sub

    ''' <summary>
    ''' Stores the projecting checkbox state in the selected character's row and, on a user change,
    ''' clears or sets all attribute checkboxes to match.
    ''' </summary>
    Private Sub projecting_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles projecting.CheckedChanged
        ' Without a selection there is no character to update, so the change is ignored.
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If projecting.CheckState = CheckState.Checked Then
                ' While characterChangedAuto is set, neither the row nor the attribute checkboxes
                ' change, so only changes made while the flag is clear are recorded.
                If Not characterChangedAuto Then
                    ' The flag is stored as the text "true" or "false" in the row that PCNPCnum
                    ' indexes, so PCNPCnum must point at the selected character.
                    charactersDT.Rows(PCNPCnum).Item("projecting") = "true"
                    checkUncheckAllAttributes(False)
                End If
            Else
                If Not characterChangedAuto Then
                    ' Turning projecting off checks all attribute boxes again, even ones that were
                    ' unchecked before projecting was turned on.
                    charactersDT.Rows(PCNPCnum).Item("projecting") = "false"
                    checkUncheckAllAttributes(True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other state handlers, this one updates only the idiot column and leaves the
    ''' attribute checkboxes alone.
    ''' </summary>
    Private Sub idiot_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles idiot.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If idiot.CheckState = CheckState.Checked Then
                If Not characterChangedAuto Then
                    charactersDT.Rows(PCNPCnum).Item("idiot") = "true"
                End If
            Else
                If Not characterChangedAuto Then
                    charactersDT.Rows(PCNPCnum).Item("idiot") = "false"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the projecting handler: the rigging column gets "true" or "false", and the attribute
    ''' checkboxes are cleared or set together.
    ''' </summary>
    Private Sub rigging_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rigging.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If rigging.CheckState = CheckState.Checked Then
                If Not characterChangedAuto Then
                    charactersDT.Rows(PCNPCnum).Item("rigging") = "true"
                    checkUncheckAllAttributes(False)
                End If
            Else
                If Not characterChangedAuto Then
                    charactersDT.Rows(PCNPCnum).Item("rigging") = "false"
                    checkUncheckAllAttributes(True)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The jackedIn checkbox is stored in the decking column, which is the column name the spirit
    ''' section above also writes.
    ''' </summary>
    Private Sub jackedIn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jackedIn.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If jackedIn.CheckState = CheckState.Checked Then
                If Not characterChangedAuto Then
                    ' Going into decking unchecks all attribute boxes, just as projecting and
                    ' rigging do.
                    charactersDT.Rows(PCNPCnum).Item("decking") = "true"
                    checkUncheckAllAttributes(False)
                End If
            Else
                If Not characterChangedAuto Then
                    charactersDT.Rows(PCNPCnum).Item("decking") = "false"
                    checkUncheckAllAttributes(True)
                End If
            End If
        End If
    End Sub

End Class
