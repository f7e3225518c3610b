' Puts a spirit into play by rebuilding the roster file Characters.jpf: every row of charactersDT
' is written back through writeACharacter, then at most one spirit is added as a new character
' element. A Yes from chooseCharactersSpiritOrNew builds that element from a spiritsDT template,
' with attributes computed from the force set in getSpiritStats. Any other answer copies a spirit
' stored in the selected character's own .jpf file. Both branches pick spell, power and weapon
' rows with a spirit_id filter on each table's default view. The stophere field gates the write
' and is cleared at the end, after createCharactersDS runs.
Imports System.Xml

Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The roster ends in one of three shapes. It holds the old characters only (a dialog
    ''' cancelled, no spirits, nothing selected, a name already in play). It holds the old
    ''' characters plus one generated spirit. Or it holds the old characters plus one copied spirit.
    ''' In every case the file is rewritten, because the writer is created before any dialog is
    ''' shown.
    ''' </summary>
    Private Sub addSpiritToPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles addSpiritToPlay.Click
        ' XmlWriter.Create with a path creates or overwrites the file at once, so the previous
        ' roster on disk is gone before any choice is made. From here on, charactersDT is the only
        ' source for the characters that get written back, and the file is only whole again once
        ' the writer is closed.
        Dim writer As XmlWriter = XmlWriter.Create(System.AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\Characters.jpf")
        ' Everything after the writer's creation sits inside this Try, so the Finally closes the
        ' file on each exit path. This includes cancelled dialogs, the early refusals and an
        ' exception thrown by a conversion further down.
        Try

        ' The root element opens before any character is written, and every character element
        ' below is a child of it. It is ended explicitly only on the paths that reach the
        ' end-element calls near the close of each branch; on the other paths the Close in the
        ' Finally ends it.
        writer.WriteStartDocument()
        writer.WriteStartElement("characters")

        ' Every character already in play is written back first, in table order, so the new spirit
        ' always ends up as the last child of the root element. With no tables loaded there are no
        ' existing rows to write back.
        If charactersDS.Tables.Count <> 0 Then
            For Each charactersDR In charactersDT.Rows
                writeACharacter(charactersDR, writer, charactersDS)
            Next
        End If

        ' Only DialogResult.Yes takes the new-spirit branch. No, Cancel or closing the dialog all
        ' fall through to the Else, which copies a spirit the selected character already owns.
        If chooseCharactersSpiritOrNew.ShowDialog = Windows.Forms.DialogResult.Yes Then
            ' The value is "New" only while this branch's dialogs are open, because the end of the
            ' handler sets it back to an empty string. The other branch never assigns it.
            menuOne.newOrOldSpirit = "New"

            ' The stats dialog is shown only after a template type has been chosen here. If this
            ' dialog is not OK, nothing more is written and the Finally closes the roster with
            ' just the existing characters.
            If pickASpirit.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' NewRow gives a detached row with spiritsDT's columns. It is never added to the
                ' table; it only carries a copy of the chosen template's values to the writes
                ' below.
                Dim newSpiritDR As DataRow = spiritsDT.NewRow()
                ' DefaultView is the single default view of each table, so the row filters set
                ' below stay on these tables after the handler returns. They are replaced the next
                ' time a template is matched.
                Dim spellsDV As DataView = spiritsDS.Tables.Item("spell").DefaultView
                Dim powersDV As DataView = spiritsDS.Tables.Item("power").DefaultView
                Dim weaponsDV As DataView = spiritsDS.Tables.Item("weapon").DefaultView

                ' The position counts rows from zero in table order. It is both written into each
                ' row's id and used as the value in the child-row filters.
                Dim spiritsDRPosition As Integer = 0
                Dim i As Integer = 0
                If getSpiritStats.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Every template row gets its id rewritten to its position, not just the
                    ' match. The match is by the type column equal to the selected combo item, and
                    ' a later row with the same type overwrites an earlier match. For example,
                    ' with rows typed Air Elemental, Earth Elemental and Fire Elemental and Earth
                    ' Elemental chosen, the ids become 0, 1 and 2, and the filters read "spirit_id
                    ' = 1".
                    For Each spiritsDR In spiritsDT.Rows
                        spiritsDR.Item("id") = spiritsDRPosition
                        If spiritsDR.Item("type") = pickASpirit.ComboBox1.SelectedItem Then
                            ' Both rows come from spiritsDT, so their item arrays have the same
                            ' columns in the same order. That lets the whole array be assigned in
                            ' one step.
                            newSpiritDR.ItemArray = spiritsDR.ItemArray
                            ' The three filters rely on each child row's spirit_id holding the
                            ' zero-based position of its parent spirit row. Only rows of the
                            ' matched spirit remain visible in the views that are copied out
                            ' further down.
                            spellsDV.RowFilter = "spirit_id = " & spiritsDRPosition.ToString
                            powersDV.RowFilter = "spirit_id = " & spiritsDRPosition.ToString
                            weaponsDV.RowFilter = "spirit_id = " & spiritsDRPosition.ToString
                        End If
                        spiritsDRPosition = spiritsDRPosition + 1
                    Next

                    ' Each in-play character's third column (sub-item 2) is compared with the
                    ' typed spirit name. A match shows the warning and sets stophere, and the loop
                    ' keeps running, so a name that appears twice shows two warnings.
                    For i = 0 To PCNPCListView.Items.Count - 1
                        If PCNPCListView.Items.Item(i).SubItems(2).Text = getSpiritStats.nameOFSpirit.Text Then
                            MsgBox(getSpiritStats.nameOFSpirit.Text & " is already in play.", MsgBoxStyle.Exclamation, "Warning")
                            stophere = True
                        End If
                    Next

                    ' When stophere is set, no character element is written. The root is still
                    ' ended below, so the roster keeps only the characters that were written back.
                    If stophere = False Then


                        writer.WriteStartElement("character")

                        ' The new entry is always written with id 0, whatever ids the existing
                        ' characters carry.
                        writer.WriteElementString("id", 0)
                        writer.WriteElementString("type", newSpiritDR.Item("type"))
                        writer.WriteElementString("name", getSpiritStats.nameOFSpirit.Text)
                        writer.WriteElementString("realName", newSpiritDR.Item("realName"))
                        writer.WriteElementString("race", newSpiritDR.Item("race"))
                        writer.WriteElementString("gender", newSpiritDR.Item("gender"))
                        writer.WriteElementString("age", newSpiritDR.Item("age"))
                        writer.WriteElementString("magicType", newSpiritDR.Item("magicType"))
                        writer.WriteElementString("descrip", newSpiritDR.Item("descrip"))
                        writer.WriteElementString("descripLength", newSpiritDR.Item("descripLength"))
                        writer.WriteElementString("notes", newSpiritDR.Item("notes"))

                        writer.WriteElementString("currentInit", newSpiritDR.Item("currentInit"))

                        'because I don't want to have to tell GMs to add +1 to all stats, some spirits wind up having 9's instead of 8's or 4's instead of 3's the following is to modify it so that it reads correctly
                        Dim bodyLevel As Integer = 0
                        Dim quickLevel As Integer = 0
                        Dim strLevel As Integer = 0
                        Dim intelLevel As Integer = 0
                        Dim charLevel As Integer = 0
                        Dim willLevel As Integer = 0
                        Dim reactLevel As Integer = 0
                        Dim magicLevel As Integer = 0
                        Dim initLevel As Integer = 0
                        Dim essenceLevel As Integer = 0

                        Dim initArray(1) As Integer
                        Dim dice As String = ""

                        ' Air Elemental with force 4 gives body 2, quickness (4 + 3) * 4 = 28,
                        ' strength 1, intelligence, charisma and willpower 4, reaction 6 and
                        ' essence index 6. No damage code is set, so its weapons get an empty
                        ' damage value.
                        If newSpiritDR.Item("type") = "Air Elemental" Then
                            bodyLevel = getSpiritStats.forceOfSpirit.Value - 2
                            quickLevel = ((getSpiritStats.forceOfSpirit.Value + 3) * 4)
                            strLevel = getSpiritStats.forceOfSpirit.Value - 3
                            ' CInt on the force only converts the dialog's value to Integer;
                            ' intelligence, charisma and willpower equal the force in every type
                            ' branch.
                            intelLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            charLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            willLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            reactLevel = getSpiritStats.forceOfSpirit.Value + 2
                            essenceLevel = getSpiritStats.forceOfSpirit.Value + 2
                        End If

                        ' Earth Elemental with force 4 gives body 8, quickness (4 - 2) * 2 = 4,
                        ' strength 8, reaction 2, essence index 4 and damage "8S". At force 2 the
                        ' quickness and reaction come out as 0 and are raised to 1 by the clamps
                        ' further down.
                        If newSpiritDR.Item("type") = "Earth Elemental" Then
                            bodyLevel = getSpiritStats.forceOfSpirit.Value + 4
                            quickLevel = ((getSpiritStats.forceOfSpirit.Value - 2) * 2)
                            strLevel = getSpiritStats.forceOfSpirit.Value + 4
                            intelLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            charLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            willLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            reactLevel = getSpiritStats.forceOfSpirit.Value - 2
                            essenceLevel = getSpiritStats.forceOfSpirit.Value
                            dice = (getSpiritStats.forceOfSpirit.Value + 4).ToString & "S"
                        End If

                        ' Field, City and Hearth Spirit below use these same formulas. With force
                        ' 5: body 6, quickness (5 + 2) * 3 = 21, strength 3, reaction 6, essence
                        ' index 5 and damage "3M".
                        If newSpiritDR.Item("type") = "Fire Elemental" Then
                            bodyLevel = getSpiritStats.forceOfSpirit.Value + 1
                            quickLevel = ((getSpiritStats.forceOfSpirit.Value + 2) * 3)
                            strLevel = getSpiritStats.forceOfSpirit.Value - 2
                            intelLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            charLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            willLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            reactLevel = getSpiritStats.forceOfSpirit.Value + 1
                            essenceLevel = getSpiritStats.forceOfSpirit.Value
                            ' dice is a String, so the number is stored as text and then compared
                            ' numerically with 1 through late binding. With force 2 the text is
                            ' "0", which is below 1, so the code becomes "1M". With force 4 it is
                            ' "2M".
                            dice = getSpiritStats.forceOfSpirit.Value - 2
                            If dice < 1 Then
                                dice = "1M"
                            Else
                                dice = (getSpiritStats.forceOfSpirit.Value - 2).ToString & "M"
                            End If
                        End If

                        ' Water Elemental with force 3 gives body 5, quickness 6, strength 3,
                        ' reaction 4, essence index 3 and damage "3Ss". No clamp is needed unless
                        ' the force is below 1.
                        If newSpiritDR.Item("type") = "Water Elemental" Then
                            bodyLevel = getSpiritStats.forceOfSpirit.Value + 2
                            quickLevel = getSpiritStats.forceOfSpirit.Value * 2
                            strLevel = getSpiritStats.forceOfSpirit.Value
                            intelLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            charLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            willLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            reactLevel = getSpiritStats.forceOfSpirit.Value + 1
                            essenceLevel = getSpiritStats.forceOfSpirit.Value
                            dice = getSpiritStats.forceOfSpirit.Value.ToString & "Ss"
                        End If

                        If newSpiritDR.Item("type") = "Field Spirit" Or newSpiritDR.Item("type") = "City Spirit" Or newSpiritDR.Item("type") = "Hearth Spirit" Then
                            bodyLevel = getSpiritStats.forceOfSpirit.Value + 1
                            quickLevel = ((getSpiritStats.forceOfSpirit.Value + 2) * 3)
                            strLevel = getSpiritStats.forceOfSpirit.Value - 2
                            intelLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            charLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            willLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            reactLevel = getSpiritStats.forceOfSpirit.Value + 1
                            essenceLevel = getSpiritStats.forceOfSpirit.Value
                            dice = getSpiritStats.forceOfSpirit.Value - 2
                            If dice < 1 Then
                                dice = "1M"
                            Else
                                dice = (getSpiritStats.forceOfSpirit.Value - 2).ToString & "M"
                            End If
                        End If

                        ' These four types use the same formulas as Earth Elemental.
                        If newSpiritDR.Item("type") = "Desert Spirit" Or newSpiritDR.Item("type") = "Forest Spirit" Or newSpiritDR.Item("type") = "Mountain Spirit" Or newSpiritDR.Item("type") = "Prairie Spirit" Then
                            bodyLevel = getSpiritStats.forceOfSpirit.Value + 4
                            quickLevel = ((getSpiritStats.forceOfSpirit.Value - 2) * 2)
                            strLevel = getSpiritStats.forceOfSpirit.Value + 4
                            intelLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            charLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            willLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            reactLevel = getSpiritStats.forceOfSpirit.Value - 2
                            essenceLevel = getSpiritStats.forceOfSpirit.Value
                            dice = (getSpiritStats.forceOfSpirit.Value + 4).ToString & "S"
                        End If


                        ' Mist, Storm and Wind Spirit with force 5 give body 7, quickness 10,
                        ' strength 5, reaction 4, essence index 5 and damage "3Ms".
                        If newSpiritDR.Item("type") = "Mist Spirit" Or newSpiritDR.Item("type") = "Storm Spirit" Or newSpiritDR.Item("type") = "Wind Spirit" Then
                            bodyLevel = getSpiritStats.forceOfSpirit.Value + 2
                            quickLevel = getSpiritStats.forceOfSpirit.Value * 2
                            strLevel = getSpiritStats.forceOfSpirit.Value
                            intelLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            charLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            willLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            reactLevel = getSpiritStats.forceOfSpirit.Value - 1
                            essenceLevel = getSpiritStats.forceOfSpirit.Value
                            ' The test uses force minus 3, but the stored code uses force minus 2.
                            ' Force 3 or lower always gives "1Ms", and force 5 gives "3Ms".
                            dice = getSpiritStats.forceOfSpirit.Value - 3
                            If dice < 1 Then
                                dice = "1Ms"
                            Else
                                dice = (getSpiritStats.forceOfSpirit.Value - 2).ToString & "Ms"
                            End If
                        End If

                        ' These types use the Air Elemental formulas for body, quickness, strength
                        ' and reaction, but their essence index is just the force and the damage
                        ' is the force followed by "Ss". Force 4 gives body 2, quickness 28,
                        ' strength 1, reaction 6, essence index 4 and damage "4Ss".
                        If newSpiritDR.Item("type") = "Lake Spirit" Or newSpiritDR.Item("type") = "River Spirit" Or newSpiritDR.Item("type") = "Sea Spirit" Or newSpiritDR.Item("type") = "Swamp Spirit" Then
                            bodyLevel = getSpiritStats.forceOfSpirit.Value - 2
                            quickLevel = ((getSpiritStats.forceOfSpirit.Value + 3) * 4)
                            strLevel = getSpiritStats.forceOfSpirit.Value - 3
                            intelLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            charLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            willLevel = CInt(getSpiritStats.forceOfSpirit.Value)
                            reactLevel = getSpiritStats.forceOfSpirit.Value + 2
                            essenceLevel = getSpiritStats.forceOfSpirit.Value
                            dice = getSpiritStats.forceOfSpirit.Value.ToString & "Ss"
                        End If

                        ' Only body, strength, quickness and reaction have a floor of 1.
                        ' Intelligence, charisma, willpower and the essence index are written as
                        ' computed. A type matched by none of the branches above leaves every
                        ' level at 0. After these clamps it has those four at 1, the rest at 0,
                        ' and an empty damage code.
                        If bodyLevel < 1 Then
                            bodyLevel = 1
                        End If
                        If strLevel < 1 Then
                            strLevel = 1
                        End If
                        If quickLevel < 1 Then
                            quickLevel = 1
                        End If
                        If reactLevel < 1 Then
                            reactLevel = 1
                        End If

                        ' Each attribute is written twice with the same number, as the base value
                        ' and as the augmented value. A generated spirit therefore starts with no
                        ' difference between the two.
                        writer.WriteElementString("body", bodyLevel)
                        writer.WriteElementString("augBody", bodyLevel)
                        writer.WriteElementString("str", strLevel)
                        writer.WriteElementString("augStr", strLevel)
                        writer.WriteElementString("quick", quickLevel)
                        writer.WriteElementString("augQuick", quickLevel)
                        writer.WriteElementString("intel", intelLevel)
                        writer.WriteElementString("augIntel", intelLevel)
                        writer.WriteElementString("will", willLevel)
                        writer.WriteElementString("augWill", willLevel)
                        writer.WriteElementString("char", charLevel)
                        writer.WriteElementString("augChar", charLevel)
                        ' Initiative dice are fixed at "1" for every generated spirit, whatever
                        ' its type or force.
                        writer.WriteElementString("initDice", "1")
                        writer.WriteElementString("augInitDice", "1")
                        writer.WriteElementString("react", reactLevel)
                        writer.WriteElementString("augReact", reactLevel)

                        ' These two elements carry the chosen force and the number of services
                        ' instead of template values. Whatever reads the roster back finds them
                        ' under the animalBody and animalStr names.
                        writer.WriteElementString("animalBody", getSpiritStats.forceOfSpirit.Value)
                        writer.WriteElementString("animalStr", getSpiritStats.numberOfServices.Value)
                        ' From here on, the values are copied from the template row and converted
                        ' to String by late binding. Each copied column therefore needs a value
                        ' that converts; a failure aborts the write, and the Finally then closes
                        ' the file.
                        writer.WriteElementString("animalQuick", newSpiritDR.Item("animalQuick"))
                        writer.WriteElementString("animalReact", newSpiritDR.Item("animalReact"))
                        writer.WriteElementString("magic", newSpiritDR.Item("magic"))
                        writer.WriteElementString("adeptMagic", newSpiritDR.Item("adeptMagic"))
                        writer.WriteElementString("initiateGrade", newSpiritDR.Item("initiateGrade"))
                        writer.WriteElementString("essence", newSpiritDR.Item("essence"))
                        ' The essence index is the value computed above for the type, not the
                        ' template's own essenceIndex column.
                        writer.WriteElementString("essenceIndex", essenceLevel)
                        writer.WriteElementString("bioIndex", newSpiritDR.Item("bioIndex"))
                        writer.WriteElementString("goodKarma", newSpiritDR.Item("goodKarma"))
                        writer.WriteElementString("karmaPool", newSpiritDR.Item("karmaPool"))
                        writer.WriteElementString("karmaPoolUsed", newSpiritDR.Item("karmaPoolUsed"))
                        writer.WriteElementString("totalKarma", newSpiritDR.Item("totalKarma"))
                        writer.WriteElementString("combatPool", newSpiritDR.Item("combatPool"))
                        writer.WriteElementString("combatPoolUsed", newSpiritDR.Item("combatPoolUsed"))
                        writer.WriteElementString("animalCombatPool", newSpiritDR.Item("animalCombatPool"))
                        writer.WriteElementString("animalCombatPoolUsed", newSpiritDR.Item("animalCombatPoolUsed"))
                        writer.WriteElementString("spellPool", newSpiritDR.Item("spellPool"))
                        writer.WriteElementString("spellPoolUsed", newSpiritDR.Item("spellPoolUsed"))
                        writer.WriteElementString("astralPool", newSpiritDR.Item("astralPool"))
                        writer.WriteElementString("astralPoolUsed", newSpiritDR.Item("astralPoolUsed"))
                        writer.WriteElementString("controlPool", newSpiritDR.Item("controlPool"))
                        writer.WriteElementString("controlPoolUsed", newSpiritDR.Item("controlPoolUsed"))
                        writer.WriteElementString("deckingPool", newSpiritDR.Item("deckingPool"))
                        writer.WriteElementString("deckingPoolUsed", newSpiritDR.Item("deckingPoolUsed"))
                        writer.WriteElementString("taskPool", newSpiritDR.Item("taskPool"))
                        writer.WriteElementString("taskPoolUsed", newSpiritDR.Item("taskPoolUsed"))
                        writer.WriteElementString("stun", newSpiritDR.Item("stun"))
                        writer.WriteElementString("physical", newSpiritDR.Item("physical"))
                        writer.WriteElementString("overFlow", newSpiritDR.Item("overFlow"))
                        writer.WriteElementString("bodyChecked", newSpiritDR.Item("bodyChecked"))
                        writer.WriteElementString("quickChecked", newSpiritDR.Item("quickChecked"))
                        writer.WriteElementString("strChecked", newSpiritDR.Item("strChecked"))
                        writer.WriteElementString("charChecked", newSpiritDR.Item("charChecked"))
                        writer.WriteElementString("intelChecked", newSpiritDR.Item("intelChecked"))
                        writer.WriteElementString("willChecked", newSpiritDR.Item("willChecked"))
                        writer.WriteElementString("reactChecked", newSpiritDR.Item("reactChecked"))
                        writer.WriteElementString("initChecked", newSpiritDR.Item("initChecked"))
                        writer.WriteElementString("projecting", newSpiritDR.Item("projecting"))
                        writer.WriteElementString("rigging", newSpiritDR.Item("rigging"))
                        writer.WriteElementString("decking", newSpiritDR.Item("decking"))
                        writer.WriteElementString("idiot", newSpiritDR.Item("idiot"))
                        writer.WriteElementString("editingPain", newSpiritDR.Item("editingPain"))
                        writer.WriteElementString("adrenalinPump", newSpiritDR.Item("adrenalinPump"))
                        writer.WriteElementString("inAnimalForm", newSpiritDR.Item("inAnimalForm"))
                        writer.WriteElementString("nuyen", newSpiritDR.Item("nuyen"))

                        ' Each section from here to the cyber element is written as one element
                        ' whose children are all empty strings. None of their values come from the
                        ' template.
                        writer.WriteStartElement("credstick")
                        writer.WriteElementString("type", "")
                        writer.WriteElementString("nameAttached", "")
                        writer.WriteElementString("funds", "")
                        writer.WriteElementString("notes", "")
                        writer.WriteEndElement()
                        ' Flush only pushes the buffered text to the file. It does not end any
                        ' element, so the nesting depends solely on the start and end calls
                        ' staying paired.
                        writer.Flush()

                        writer.WriteStartElement("edgeFlaw")
                        writer.WriteElementString("name", "")
                        writer.WriteElementString("rating", "")
                        writer.WriteElementString("type", "")
                        writer.WriteElementString("book", "")
                        writer.WriteEndElement()
                        writer.Flush()

                        writer.WriteStartElement("contact")
                        writer.WriteElementString("name", "")
                        writer.WriteElementString("rating", "")
                        writer.WriteElementString("type", "")
                        writer.WriteElementString("notes", "")
                        writer.WriteEndElement()
                        writer.Flush()

                        writer.WriteStartElement("skill")
                        writer.WriteElementString("name", "")
                        writer.WriteElementString("type", "")
                        writer.WriteElementString("level", "")
                        writer.WriteElementString("linkAtt", "")
                        writer.WriteElementString("book", "")
                        writer.WriteEndElement()
                        writer.Flush()

                        writer.WriteStartElement("cyber")
                        writer.WriteElementString("name", "")
                        writer.WriteElementString("essence", "")
                        writer.WriteElementString("rating", "")
                        writer.WriteElementString("ECU", "")
                        writer.WriteElementString("stress", "")
                        writer.WriteElementString("cost", "")
                        writer.WriteElementString("streetIndex", "")
                        writer.WriteElementString("type", "")
                        writer.WriteElementString("specialCost", "")
                        writer.WriteElementString("notes", "")
                        writer.WriteElementString("type2", "")
                        writer.WriteElementString("inAnotherPiece", "")
                        writer.WriteElementString("pieceItsIn", "")
                        writer.WriteElementString("avail", "")
                        writer.WriteElementString("book", "")
                        writer.WriteEndElement()
                        writer.Flush()

                        ' ToTable copies just the rows the filter leaves visible into a new table.
                        ' Columns are read by position 0 to 7, so the spell table's column order
                        ' must line up with these element names.
                        For Each spellsDR In spellsDV.ToTable.Rows
                            writer.WriteStartElement("spell")
                            writer.WriteElementString("name", spellsDR.Item(0))
                            writer.WriteElementString("force", spellsDR.Item(1))
                            writer.WriteElementString("type", spellsDR.Item(2))
                            writer.WriteElementString("target", spellsDR.Item(3))
                            writer.WriteElementString("duration", spellsDR.Item(4))
                            writer.WriteElementString("drain", spellsDR.Item(5))
                            writer.WriteElementString("type2", spellsDR.Item(6))
                            writer.WriteElementString("book", spellsDR.Item(7))
                            writer.WriteEndElement()
                            writer.Flush()
                        Next
                        ' A spirit without spells gets one empty spell element, and every spirit an
                        ' empty geas element, so that a roster of new spirits alone still has the
                        ' spell and geas tables the sheet and the roster writes read.
                        If spellsDV.Count = 0 Then
                            writer.WriteStartElement("spell")
                            For Each column In {"name", "force", "type", "target", "duration", "drain", "type2", "book"}
                                writer.WriteElementString(column, "")
                            Next
                            writer.WriteEndElement()
                        End If
                        writer.WriteStartElement("geas")
                        writer.WriteElementString("descript", "")
                        writer.WriteElementString("book", "")
                        writer.WriteEndElement()

                        ' The power columns are read by position 0 to 4 in the order name, level,
                        ' cost, special cost, book. Reordering the power table's columns would
                        ' shift values into the wrong elements.
                        For Each powersDR In powersDV.ToTable.Rows
                            writer.WriteStartElement("power")
                            writer.WriteElementString("name", powersDR.Item(0))
                            writer.WriteElementString("level", powersDR.Item(1))
                            writer.WriteElementString("cost", powersDR.Item(2))
                            writer.WriteElementString("specialCost", powersDR.Item(3))
                            writer.WriteElementString("book", powersDR.Item(4))
                            writer.WriteEndElement()
                            writer.Flush()
                        Next

                        ' The loop variable is menuOne's weaponsDR member, so after the loop that
                        ' member still refers to the last weapon row copied here. Column 5 is
                        ' never read in this branch. Every weapon takes the type's computed damage
                        ' code; for example, an Earth Elemental of force 4 writes "8S" for each
                        ' weapon.
                        For Each menuOne.weaponsDR In weaponsDV.ToTable.Rows
                            writer.WriteStartElement("weapon")
                            writer.WriteElementString("name", menuOne.weaponsDR.Item(0))
                            writer.WriteElementString("conceal", menuOne.weaponsDR.Item(1))
                            writer.WriteElementString("strMin", menuOne.weaponsDR.Item(2))
                            writer.WriteElementString("reach", menuOne.weaponsDR.Item(3))
                            writer.WriteElementString("mode", menuOne.weaponsDR.Item(4))
                            writer.WriteElementString("damage", dice)
                            writer.WriteElementString("ammo", menuOne.weaponsDR.Item(6))
                            writer.WriteElementString("range", menuOne.weaponsDR.Item(7))
                            writer.WriteElementString("weight", menuOne.weaponsDR.Item(8))
                            writer.WriteElementString("notes", menuOne.weaponsDR.Item(9))
                            writer.WriteElementString("cost", menuOne.weaponsDR.Item(10))
                            writer.WriteElementString("streetIndex", menuOne.weaponsDR.Item(11))
                            writer.WriteElementString("type", menuOne.weaponsDR.Item(12))
                            writer.WriteElementString("specialCost", menuOne.weaponsDR.Item(13))
                            writer.WriteElementString("avail", menuOne.weaponsDR.Item(14))
                            writer.WriteElementString("book", menuOne.weaponsDR.Item(15))
                            writer.WriteEndElement()
                            writer.Flush()
                        Next

                        ' Gear, deck and vehicle are likewise written as single elements with
                        ' empty children. They close the character element's child list, which
                        ' keeps the same section order in both branches.
                        writer.WriteStartElement("gear")
                        writer.WriteElementString("name", "")
                        writer.WriteElementString("conceal", "")
                        writer.WriteElementString("rating", "")
                        writer.WriteElementString("weight", "")
                        writer.WriteElementString("cost", "")
                        writer.WriteElementString("streetIndex", "")
                        writer.WriteElementString("type", "")
                        writer.WriteElementString("notes", "")
                        writer.WriteElementString("specialCost", "")
                        writer.WriteElementString("avail", "")
                        writer.WriteElementString("book", "")
                        writer.WriteEndElement()
                        writer.Flush()

                        writer.WriteStartElement("deck")
                        writer.WriteElementString("name", "")
                        writer.WriteElementString("rating", "")
                        writer.WriteElementString("hardening", "")
                        writer.WriteElementString("activemem", "")
                        writer.WriteElementString("storagemem", "")
                        writer.WriteElementString("iospeed", "")
                        writer.WriteElementString("responseIncrease", "")
                        writer.WriteElementString("cost", "")
                        writer.WriteElementString("streetIndex", "")
                        writer.WriteElementString("notes", "")
                        writer.WriteElementString("avail", "")
                        writer.WriteElementString("book", "")
                        writer.WriteEndElement()
                        writer.Flush()

                        writer.WriteStartElement("vehicle")
                        writer.WriteElementString("name", "")
                        writer.WriteElementString("handle", "")
                        writer.WriteElementString("speed", "")
                        writer.WriteElementString("accel", "")
                        writer.WriteElementString("body", "")
                        writer.WriteElementString("armor", "")
                        writer.WriteElementString("sig", "")
                        writer.WriteElementString("autonav", "")
                        writer.WriteElementString("pilot", "")
                        writer.WriteElementString("sensor", "")
                        writer.WriteElementString("cargo", "")
                        writer.WriteElementString("load", "")
                        writer.WriteElementString("cost", "")
                        writer.WriteElementString("streetIndex", "")
                        writer.WriteElementString("type", "")
                        writer.WriteElementString("notes", "")
                        writer.WriteElementString("avail", "")
                        writer.WriteElementString("book", "")
                        writer.WriteEndElement()
                        writer.Flush()

                        ' This ends the spirit's character element. The root is still open and is
                        ' ended just below.
                        writer.WriteEndElement()
                        writer.Flush()
                    End If
                End If

                ' These end calls sit inside the template-chosen block, so they run whether the
                ' spirit was written or refused as a duplicate. They are skipped only when the
                ' template dialog was not OK.
                writer.WriteEndElement()
                writer.Flush()

                writer.WriteEndDocument()

                writer.Close()
            End If
        Else
            ' A selected row is required. With several selected, only the first selected item's
            ' name is used to find the owner's file.
            If PCNPCListView.SelectedItems.Count.Equals(0) = False Then
                ' A fresh DataSet is filled on each click, so the spirit rows and their child
                ' tables come only from the owner's file as it is on disk now.
                Dim spiritCharactersDS As New DataSet
                ' The owner's file path is the base directory, the Characters folder and the name
                ' in sub-item 2 with a .jpf extension. If no such file exists, the message at the
                ' end of this branch explains it as a spirit or clone.
                If System.IO.File.Exists(System.AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" & PCNPCListView.SelectedItems(0).SubItems(2).Text & ".jpf") = True Then
                    spiritCharactersDS.ReadXml(System.AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" & PCNPCListView.SelectedItems(0).SubItems(2).Text & ".jpf")
                    ' A character file whose DataSet holds 13 or fewer tables (no spirit table) owns
                    ' no spirits. stophere then skips everything below.
                    If spiritCharactersDS.Tables.Count <= 13 Then
                        MsgBox("The currently selected character has no spirits to put into play.", MsgBoxStyle.Exclamation, "Warning")
                        stophere = True
                    End If
                    ' Beyond the spirit-count test, stophere also carries any earlier refusal from
                    ' this click. Everything below, including the end calls for the root, runs
                    ' only while it is still False.
                    If stophere = False Then
                        ' The form writes no spirit_Id column into a table that none of the spirits has
                        ' a row in, and the filters below need it.
                        For Each childTable In {"spell", "power", "weapon"}
                            If Not spiritCharactersDS.Tables(childTable).Columns.Contains("spirit_Id") Then spiritCharactersDS.Tables(childTable).Columns.Add("spirit_Id", GetType(Integer))
                        Next
                        Dim spellsDV As DataView = spiritCharactersDS.Tables.Item("spell").DefaultView
                        Dim powersDV As DataView = spiritCharactersDS.Tables.Item("power").DefaultView
                        Dim weaponsDV As DataView = spiritCharactersDS.Tables.Item("weapon").DefaultView

                        ' spiritDRNumber starts at 0 and is changed only when a spirit name
                        ' matches the selection.
                        Dim spiritDRPosition As Integer = 0
                        Dim spiritDRNumber As Integer = 0
                        Dim spiritsDR2 As DataRow
                        If pickASpirit.ShowDialog = Windows.Forms.DialogResult.OK Then
                            ' Here the match is on the spirit's name, not its type, and each
                            ' spirit row's id is rewritten to its position as in the other branch.
                            ' For example, with spirits named Ash and Brook, choosing Brook sets
                            ' spiritDRNumber to 1 and filters every child view to "spirit_id = 1".
                            For Each spiritsDR2 In spiritCharactersDS.Tables.Item("spirit").Rows
                                spiritsDR2("id") = spiritDRPosition
                                If spiritsDR2("name") = pickASpirit.ComboBox1.SelectedItem Then
                                    spiritDRNumber = spiritDRPosition
                                    spellsDV.RowFilter = "spirit_id = " & spiritDRNumber.ToString
                                    powersDV.RowFilter = "spirit_id = " & spiritDRNumber.ToString
                                    weaponsDV.RowFilter = "spirit_id = " & spiritDRNumber.ToString
                                End If
                                spiritDRPosition = spiritDRPosition + 1
                            Next

                        ' This is the row itself in the loaded DataSet, not a copy like
                        ' newSpiritDR in the other branch. Its values are written unchanged below.
                        spiritsDR2 = spiritCharactersDS.Tables.Item("spirit").Rows(spiritDRNumber)

                        Dim i As Integer = 0
                        For i = 0 To PCNPCListView.Items.Count - 1
                            ' The duplicate test uses the stored spirit name. A spirit whose name
                            ' is already listed in play is refused, even if it belongs to another
                            ' character.
                            If PCNPCListView.Items.Item(i).SubItems(2).Text = spiritsDR2.Item("name") Then
                                MsgBox(spiritsDR2.Item("name") + " is already in play.", MsgBoxStyle.Exclamation, "Warning")
                                stophere = True
                            End If
                        Next

                        If stophere = False Then
                            writer.WriteStartElement("character")

                            ' As in the generated branch, the copied spirit is written with id 0.
                            writer.WriteElementString("id", 0)
                            writer.WriteElementString("type", spiritsDR2.Item("type"))
                            writer.WriteElementString("name", spiritsDR2.Item("name"))
                            writer.WriteElementString("realName", spiritsDR2.Item("realName"))
                            writer.WriteElementString("race", spiritsDR2.Item("race"))
                            writer.WriteElementString("gender", spiritsDR2.Item("gender"))
                            writer.WriteElementString("age", spiritsDR2.Item("age"))
                            writer.WriteElementString("magicType", spiritsDR2.Item("magicType"))
                            writer.WriteElementString("descrip", spiritsDR2.Item("descrip"))
                            ' The description length is recomputed from the current description
                            ' text rather than copied. A 12-character description writes 12,
                            ' whatever the stored descripLength holds.
                            writer.WriteElementString("descripLength", spiritsDR2.Item("descrip").Length)
                            writer.WriteElementString("notes", spiritsDR2.Item("notes"))
                            writer.WriteElementString("currentInit", spiritsDR2.Item("currentInit"))

                            ' Attributes, pools and flags are copied exactly as stored in the
                            ' owner's file. No force formulas or clamps are applied in this
                            ' branch.
                            writer.WriteElementString("body", spiritsDR2.Item("body"))
                            writer.WriteElementString("augBody", spiritsDR2.Item("augBody"))
                            writer.WriteElementString("str", spiritsDR2.Item("str"))
                            writer.WriteElementString("augStr", spiritsDR2.Item("augStr"))
                            writer.WriteElementString("quick", spiritsDR2.Item("quick"))
                            writer.WriteElementString("augQuick", spiritsDR2.Item("augQuick"))
                            writer.WriteElementString("intel", spiritsDR2.Item("intel"))
                            writer.WriteElementString("augIntel", spiritsDR2.Item("augIntel"))
                            writer.WriteElementString("will", spiritsDR2.Item("will"))
                            writer.WriteElementString("augWill", spiritsDR2.Item("augWill"))
                            writer.WriteElementString("char", spiritsDR2.Item("char"))
                            writer.WriteElementString("augChar", spiritsDR2.Item("augChar"))
                            writer.WriteElementString("initDice", spiritsDR2.Item("initDice"))
                            writer.WriteElementString("augInitDice", spiritsDR2.Item("augInitDice"))
                            writer.WriteElementString("react", spiritsDR2.Item("react"))
                            writer.WriteElementString("augReact", spiritsDR2.Item("augReact"))

                            writer.WriteElementString("animalBody", spiritsDR2.Item("animalBody"))
                            writer.WriteElementString("animalStr", spiritsDR2.Item("animalStr"))
                            writer.WriteElementString("animalQuick", spiritsDR2.Item("animalQuick"))
                            writer.WriteElementString("animalReact", spiritsDR2.Item("animalReact"))
                            writer.WriteElementString("magic", spiritsDR2.Item("magic"))
                            writer.WriteElementString("adeptMagic", spiritsDR2.Item("adeptMagic"))
                            writer.WriteElementString("initiateGrade", spiritsDR2.Item("initiateGrade"))
                            writer.WriteElementString("essence", spiritsDR2.Item("essence"))
                            writer.WriteElementString("essenceIndex", spiritsDR2.Item("essenceIndex"))
                            writer.WriteElementString("bioIndex", spiritsDR2.Item("bioIndex"))
                            writer.WriteElementString("goodKarma", spiritsDR2.Item("goodKarma"))
                            writer.WriteElementString("karmaPool", spiritsDR2.Item("karmaPool"))
                            writer.WriteElementString("karmaPoolUsed", spiritsDR2.Item("karmaPoolUsed"))
                            writer.WriteElementString("totalKarma", spiritsDR2.Item("totalKarma"))
                            writer.WriteElementString("combatPool", spiritsDR2.Item("combatPool"))
                            writer.WriteElementString("combatPoolUsed", spiritsDR2.Item("combatPoolUsed"))
                            writer.WriteElementString("animalCombatPool", spiritsDR2.Item("animalCombatPool"))
                            writer.WriteElementString("animalCombatPoolUsed", spiritsDR2.Item("animalCombatPoolUsed"))
                            writer.WriteElementString("spellPool", spiritsDR2.Item("spellPool"))
                            writer.WriteElementString("spellPoolUsed", spiritsDR2.Item("spellPoolUsed"))
                            writer.WriteElementString("astralPool", spiritsDR2.Item("astralPool"))
                            writer.WriteElementString("astralPoolUsed", spiritsDR2.Item("astralPoolUsed"))
                            writer.WriteElementString("controlPool", spiritsDR2.Item("controlPool"))
                            writer.WriteElementString("controlPoolUsed", spiritsDR2.Item("controlPoolUsed"))
                            writer.WriteElementString("deckingPool", spiritsDR2.Item("deckingPool"))
                            writer.WriteElementString("deckingPoolUsed", spiritsDR2.Item("deckingPoolUsed"))
                            writer.WriteElementString("taskPool", spiritsDR2.Item("taskPool"))
                            writer.WriteElementString("taskPoolUsed", spiritsDR2.Item("taskPoolUsed"))
                            writer.WriteElementString("stun", spiritsDR2.Item("stun"))
                            writer.WriteElementString("physical", spiritsDR2.Item("physical"))
                            writer.WriteElementString("overFlow", spiritsDR2.Item("overFlow"))
                            writer.WriteElementString("bodyChecked", spiritsDR2.Item("bodyChecked"))
                            writer.WriteElementString("quickChecked", spiritsDR2.Item("quickChecked"))
                            writer.WriteElementString("strChecked", spiritsDR2.Item("strChecked"))
                            writer.WriteElementString("charChecked", spiritsDR2.Item("charChecked"))
                            writer.WriteElementString("intelChecked", spiritsDR2.Item("intelChecked"))
                            writer.WriteElementString("willChecked", spiritsDR2.Item("willChecked"))
                            writer.WriteElementString("reactChecked", spiritsDR2.Item("reactChecked"))
                            writer.WriteElementString("initChecked", spiritsDR2.Item("initChecked"))
                            writer.WriteElementString("projecting", spiritsDR2.Item("projecting"))
                            writer.WriteElementString("rigging", spiritsDR2.Item("rigging"))
                            writer.WriteElementString("decking", spiritsDR2.Item("decking"))
                            writer.WriteElementString("idiot", spiritsDR2.Item("idiot"))
                            writer.WriteElementString("editingPain", spiritsDR2.Item("editingPain"))
                            writer.WriteElementString("adrenalinPump", spiritsDR2.Item("adrenalinPump"))
                            writer.WriteElementString("inAnimalForm", spiritsDR2.Item("inAnimalForm"))
                            writer.WriteElementString("nuyen", spiritsDR2.Item("nuyen"))

                            writer.WriteStartElement("credstick")
                            writer.WriteElementString("type", "")
                            writer.WriteElementString("nameAttached", "")
                            writer.WriteElementString("funds", "")
                            writer.WriteElementString("notes", "")
                            writer.WriteEndElement()
                            writer.Flush()

                            writer.WriteStartElement("edgeFlaw")
                            writer.WriteElementString("name", "")
                            writer.WriteElementString("rating", "")
                            writer.WriteElementString("type", "")
                            writer.WriteElementString("book", "")
                            writer.WriteEndElement()
                            writer.Flush()

                            writer.WriteStartElement("contact")
                            writer.WriteElementString("name", "")
                            writer.WriteElementString("rating", "")
                            writer.WriteElementString("type", "")
                            writer.WriteElementString("notes", "")
                            writer.WriteEndElement()
                            writer.Flush()

                            writer.WriteStartElement("skill")
                            writer.WriteElementString("name", "")
                            writer.WriteElementString("type", "")
                            writer.WriteElementString("level", "")
                            writer.WriteElementString("linkAtt", "")
                            writer.WriteElementString("book", "")
                            writer.WriteEndElement()
                            writer.Flush()

                            writer.WriteStartElement("cyber")
                            writer.WriteElementString("name", "")
                            writer.WriteElementString("essence", "")
                            writer.WriteElementString("rating", "")
                            writer.WriteElementString("ECU", "")
                            writer.WriteElementString("stress", "")
                            writer.WriteElementString("cost", "")
                            writer.WriteElementString("streetIndex", "")
                            writer.WriteElementString("type", "")
                            writer.WriteElementString("specialCost", "")
                            writer.WriteElementString("notes", "")
                            writer.WriteElementString("type2", "")
                            writer.WriteElementString("inAnotherPiece", "")
                            writer.WriteElementString("pieceItsIn", "")
                            writer.WriteElementString("avail", "")
                            writer.WriteElementString("book", "")
                            writer.WriteEndElement()
                            writer.Flush()

                            ' Spells, powers and weapons come from the filtered views, with
                            ' columns read by position exactly as in the generated branch. The one
                            ' difference is the weapon damage, which is copied here from column 5.
                            For Each spellsDR In spellsDV.ToTable.Rows
                                writer.WriteStartElement("spell")
                                writer.WriteElementString("name", spellsDR.Item(0))
                                writer.WriteElementString("force", spellsDR.Item(1))
                                writer.WriteElementString("type", spellsDR.Item(2))
                                writer.WriteElementString("target", spellsDR.Item(3))
                                writer.WriteElementString("duration", spellsDR.Item(4))
                                writer.WriteElementString("drain", spellsDR.Item(5))
                                writer.WriteElementString("type2", spellsDR.Item(6))
                                writer.WriteElementString("book", spellsDR.Item(7))
                                writer.WriteEndElement()
                                writer.Flush()
                            Next

                            For Each powersDR In powersDV.ToTable.Rows
                                writer.WriteStartElement("power")
                                writer.WriteElementString("name", powersDR.Item(0))
                                writer.WriteElementString("level", powersDR.Item(1))
                                writer.WriteElementString("cost", powersDR.Item(2))
                                writer.WriteElementString("specialCost", powersDR.Item(3))
                                writer.WriteElementString("book", powersDR.Item(4))
                                writer.WriteEndElement()
                                writer.Flush()
                            Next

                            For Each menuOne.weaponsDR In weaponsDV.ToTable.Rows
                                writer.WriteStartElement("weapon")
                                writer.WriteElementString("name", menuOne.weaponsDR.Item(0))
                                writer.WriteElementString("conceal", menuOne.weaponsDR.Item(1))
                                writer.WriteElementString("strMin", menuOne.weaponsDR.Item(2))
                                writer.WriteElementString("reach", menuOne.weaponsDR.Item(3))
                                writer.WriteElementString("mode", menuOne.weaponsDR.Item(4))
                                ' Damage comes from the stored weapon row's column 5, so a copied
                                ' spirit keeps whatever damage its file holds.
                                writer.WriteElementString("damage", menuOne.weaponsDR.Item(5))
                                writer.WriteElementString("ammo", menuOne.weaponsDR.Item(6))
                                writer.WriteElementString("range", menuOne.weaponsDR.Item(7))
                                writer.WriteElementString("weight", menuOne.weaponsDR.Item(8))
                                writer.WriteElementString("notes", menuOne.weaponsDR.Item(9))
                                writer.WriteElementString("cost", menuOne.weaponsDR.Item(10))
                                writer.WriteElementString("streetIndex", menuOne.weaponsDR.Item(11))
                                writer.WriteElementString("type", menuOne.weaponsDR.Item(12))
                                writer.WriteElementString("specialCost", menuOne.weaponsDR.Item(13))
                                writer.WriteElementString("avail", menuOne.weaponsDR.Item(14))
                                writer.WriteElementString("book", menuOne.weaponsDR.Item(15))
                                writer.WriteEndElement()
                                writer.Flush()
                            Next

                            writer.WriteStartElement("gear")
                            writer.WriteElementString("name", "")
                            writer.WriteElementString("conceal", "")
                            writer.WriteElementString("rating", "")
                            writer.WriteElementString("weight", "")
                            writer.WriteElementString("cost", "")
                            writer.WriteElementString("streetIndex", "")
                            writer.WriteElementString("type", "")
                            writer.WriteElementString("notes", "")
                            writer.WriteElementString("specialCost", "")
                            writer.WriteElementString("avail", "")
                            writer.WriteElementString("book", "")
                            writer.WriteEndElement()
                            writer.Flush()

                            writer.WriteStartElement("deck")
                            writer.WriteElementString("name", "")
                            writer.WriteElementString("rating", "")
                            writer.WriteElementString("hardening", "")
                            writer.WriteElementString("activemem", "")
                            writer.WriteElementString("storagemem", "")
                            writer.WriteElementString("iospeed", "")
                            writer.WriteElementString("responseIncrease", "")
                            writer.WriteElementString("cost", "")
                            writer.WriteElementString("streetIndex", "")
                            writer.WriteElementString("notes", "")
                            writer.WriteElementString("avail", "")
                            writer.WriteElementString("book", "")
                            writer.WriteEndElement()
                            writer.Flush()

                            writer.WriteStartElement("vehicle")
                            writer.WriteElementString("name", "")
                            writer.WriteElementString("handle", "")
                            writer.WriteElementString("speed", "")
                            writer.WriteElementString("accel", "")
                            writer.WriteElementString("body", "")
                            writer.WriteElementString("armor", "")
                            writer.WriteElementString("sig", "")
                            writer.WriteElementString("autonav", "")
                            writer.WriteElementString("pilot", "")
                            writer.WriteElementString("sensor", "")
                            writer.WriteElementString("cargo", "")
                            writer.WriteElementString("load", "")
                            writer.WriteElementString("cost", "")
                            writer.WriteElementString("streetIndex", "")
                            writer.WriteElementString("type", "")
                            writer.WriteElementString("notes", "")
                            writer.WriteElementString("avail", "")
                            writer.WriteElementString("book", "")
                            writer.WriteEndElement()
                            writer.Flush()

                            writer.WriteEndElement()
                            writer.Flush()
                        End If
                        End If 'pickASpirit

                        ' These end calls run only when the file had a spirit table. When the
                        ' spirit count check refused, the Close in the Finally ends the root
                        ' instead.
                        writer.WriteEndElement()
                        writer.Flush()

                        writer.WriteEndDocument()

                        writer.Close()
                    End If
                Else
                    ' This message is shown whenever the selected name has no .jpf file of its
                    ' own. The roster then keeps only the characters already written back.
                    MsgBox("The selected character is either a spirit or a clone.  If they are a clone, then they do not have access to spirits from their original.  If this clone wishes to use a spirit from it's original, then simply either clone the original's spirit(if that spirit is already in play), or put one of the originals into play for the clone.", MsgBoxStyle.Exclamation, "Warning")
                End If
            Else
                ' With nothing selected there is no owner file to read, so only the existing
                ' characters end up in the roster.
                MsgBox("There is no character currently selected.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If
        Finally
            ' Closing ends the characters root too, so a cancel or refusal above leaves every row
            ' already written back.
            writer.Close()
        End Try

        'reset the charactersDS so that it will not have additions from adding a character to the game that aren't there.
        createCharactersDS()
        ' Both duplicate checks and the spirit count check only ever set stophere to True.
        ' Clearing it here lets the next click start with writing allowed.
        stophere = False

        ' Clearing the value means a later reader sees "New" only while the new-spirit dialogs of
        ' a click are open.
        menuOne.newOrOldSpirit = ""

    End Sub
End Class
