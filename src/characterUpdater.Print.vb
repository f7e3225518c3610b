' Writes the current character to a temporary XML file, opens it with the system viewer, and
' deletes it once the user confirms they are done. The root aCharacter element holds one character
' element, filled from this form's controls and tables and from tables on menuOne. After it comes
' one spirit element per row of spiritsDT2, with stats worked out from the spirit's Force and its
' spells, powers and weapons filtered from spiritsDS. Every list section is written as an empty
' placeholder element when its table has no rows. The writer is closed in a Finally block before
' the file is opened, and the delete waits for the message box to be dismissed.
Imports System.IO
Imports System.Xml

Partial Public Class characterUpdater
    Inherits Form

    ''' <summary>
    ''' nameOfFile serves as both the file name under the Characters folder and the character's name
    ''' element, so it must be a legal file name. The method runs in three steps: write and close
    ''' the XML, launch a viewer on it, then block on a message box before deleting the file.
    ''' </summary>
    Sub printCharacter(ByVal nameOfFile As String)
        ' XmlWriter.Create overwrites any file already at this path and throws if the Characters
        ' folder does not exist. It sits outside the Try, so when it fails there is no writer to
        ' close and nothing below runs. With default settings the output is UTF-8 with no
        ' indentation.
        Dim xw As XmlWriter = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" & nameOfFile & ".xml") 'makes the xmlwriter file
        ' The Finally block closes the writer even when a write throws, which releases the file
        ' handle. The exception still propagates, so in that case the file is neither opened nor
        ' deleted.
        Try
        xw.WriteStartDocument() 'creates the xml header
        ' The processing instruction must come before the root element. Its href is relative, so
        ' characterSheet.xsl is looked up in the same folder as the written file.
        xw.WriteProcessingInstruction("xml-stylesheet", _
        "type=""text/xsl"" href=""characterSheet.xsl""") 'connects it to the xsl to make a document


        ' aCharacter stays open until the end of the method. The character element closes first,
        ' and each spirit element is then written as its sibling.
        xw.WriteStartElement("aCharacter") 'start of document
        xw.WriteStartElement("character") 'start of character function
        ' Integer, Boolean and Decimal arguments are turned into text by implicit conversion, so 0
        ' is written as "0" and True as "True". The id is always 0, here and for each spirit.
        xw.WriteElementString("id", 0)
        xw.WriteElementString("type", "PC") 'what type
        xw.WriteElementString("name", nameOfFile)
        xw.WriteElementString("realName", playerName.Text)


        ' Race and magic type come from the boxes on Personal Info. 1, as save and load use them;
        ' only when a box is empty are they built from the drop-downs.
        If raceTextBox.Text <> Nothing Then
            xw.WriteElementString("race", raceTextBox.Text)
        Else
        ' The drop-downs are used only when the race box is empty. For example, picking
        ' Shapeshifter with "Wolf" in SSTypeComBox writes "Shapeshifter - Wolf". "Other" writes
        ' the free-text name, and any other pick is written as it stands.
        If raceComBox.SelectedItem = "Other" Then 'the race
            xw.WriteElementString("race", raceOtherNameText.Text)
        ElseIf raceComBox.SelectedItem = "Shapeshifter" Then
            xw.WriteElementString("race", "Shapeshifter - " & SSTypeComBox.SelectedItem)
        Else
            xw.WriteElementString("race", raceComBox.SelectedItem)
        End If
        End If
        xw.WriteElementString("gender", GenderTextBox.Text) 'gender
        xw.WriteElementString("age", AgeTextBox.Text) 'age


        If magicTypeTextBox.Text <> Nothing Then
            xw.WriteElementString("magicType", magicTypeTextBox.Text)
        Else
        ' The three adept checks and the final catch-all test mutually exclusive selections, so in
        ' this branch exactly one magicType element is written.
        If magicComBox.SelectedItem = "Hermetic Adept" Then 'the type of magic they play
            xw.WriteElementString("magicType", "Magical Adedpt - Hermetic Mage")
        End If

        If magicComBox.SelectedItem = "Shamanic Adept" Then 'the type of magic they play
            xw.WriteElementString("magicType", "Magical Adedpt - " & totemsComBox.SelectedItem & " Shaman")
        End If

        If magicComBox.SelectedItem = "Aspected Magical Adept" Then 'the type of magic they play
            ' Only the three shamanic aspects are prefixed with the totem. For example, with totem
            ' "Bear" and aspect "Shamanic Sorcerer", this writes the adept prefix followed by
            ' "Bear Shamanic Sorcerer". Any other aspect follows the prefix on its own.
            If aspectedComBox.SelectedItem = "Shamanist" Or aspectedComBox.SelectedItem = "Shamanic Conjurer" Or aspectedComBox.SelectedItem = "Shamanic Sorcerer" Then
                xw.WriteElementString("magicType", "Magical Adedpt - " & totemsComBox.SelectedItem & " " & aspectedComBox.SelectedItem)
            Else
                xw.WriteElementString("magicType", "Magical Adedpt - " & aspectedComBox.SelectedItem)
            End If

        End If

        ' This branch also takes "Aspected Magician" (without "Adept"), which writes the aspect
        ' with no adept prefix.
        If magicComBox.SelectedItem <> "Hermetic Adept" And magicComBox.SelectedItem <> "Shamanic Adept" And magicComBox.SelectedItem <> "Aspected Magical Adept" Then
            If magicComBox.SelectedItem = "Aspected Magician" Then 'the type of magic they play
                If aspectedComBox.SelectedItem = "Shamanist" Or aspectedComBox.SelectedItem = "Shamanic Conjurer" Or aspectedComBox.SelectedItem = "Shamanic Sorcerer" Then
                    xw.WriteElementString("magicType", totemsComBox.SelectedItem & " " & aspectedComBox.SelectedItem)
                Else
                    xw.WriteElementString("magicType", aspectedComBox.SelectedItem)
                End If
            ElseIf magicComBox.SelectedItem = "Shaman" Then
                ' A plain Shaman gets its totem in front, so totem "Bear" writes "Bear Shaman".
                xw.WriteElementString("magicType", totemsComBox.SelectedItem & " " & magicComBox.SelectedItem) 'the type of magic they play
            Else
                ' Any other selection, such as a hermetic type or mundane, is written verbatim. An
                ' empty selection produces an empty element.
                xw.WriteElementString("magicType", magicComBox.SelectedItem) 'the type of magic they play
            End If
        End If
        End If


        xw.WriteElementString("descrip", descriptTextBox.Text) 'the description of the character written by the player
        xw.WriteElementString("notes", notesTextBox.Text) ' '''additional notes that the user can write in themselves
        ' currentInit starts at 0 on every sheet; it is a session value, not part of the built
        ' character.
        xw.WriteElementString("currentInit", 0)


        ' numeric updown boxes, the numbers that make up the character's natural orig stats before anything is added
        xw.WriteElementString("body", bodyNat.Value) 'body, basically constitution
        xw.WriteElementString("augBody", BodAug.Text) 'this is stuff that can only change by the user clicking the proper button
        xw.WriteElementString("str", strNat.Value) 'str
        xw.WriteElementString("augStr", StrAug.Text)
        xw.WriteElementString("quick", quickNat.Value) 'quick
        xw.WriteElementString("augQuick", QuickAug.Text)

        xw.WriteElementString("intel", intelNat.Value) 'intel
        xw.WriteElementString("augIntel", IntelAug.Text)
        xw.WriteElementString("will", willNat.Value) 'will
        xw.WriteElementString("augWill", WillAug.Text)
        xw.WriteElementString("char", charNat.Value) 'charisma
        xw.WriteElementString("augChar", CharAug.Text)
        ' Initiative and reaction, natural and augmented alike, are read as text rather than from
        ' up-down boxes.
        xw.WriteElementString("initDice", InitNat.Text) 'initial inititive
        xw.WriteElementString("augInitDice", InitAug.Text)
        xw.WriteElementString("react", ReactNat.Text) 'reaction attribute
        xw.WriteElementString("augReact", ReactAug.Text)

        'these are just the natural attributes of the animal form they can take
        If raceComBox.SelectedItem = "Shapeshifter" Or raceTextBox.Text Like "Shapeshifter*" Then
            xw.WriteElementString("animalBody", animalBodyNat.Value)
            xw.WriteElementString("animalStr", animalStrNat.Value)
            xw.WriteElementString("animalQuick", animalQuickNat.Value)
            xw.WriteElementString("animalReact", animalReactNat.Text)
        Else
            ' Non-shapeshifters still get all four animal elements, set to 0, so every sheet has
            ' the same set of children.
            xw.WriteElementString("animalBody", 0)
            xw.WriteElementString("animalStr", 0)
            xw.WriteElementString("animalQuick", 0)
            xw.WriteElementString("animalReact", 0)
        End If


        ' Magic, adept magic and initiate grade are copied from their labels as text, even when
        ' empty.
        xw.WriteElementString("magic", magic.Text)
        xw.WriteElementString("adeptMagic", adeptMagic.Text)
        xw.WriteElementString("initiateGrade", initiateGrade.Text)

        ' Essence and both indexes are copied as displayed text, with no rounding or conversion.
        xw.WriteElementString("essence", essence.Text)
        xw.WriteElementString("essenceIndex", essIndex.Text)
        xw.WriteElementString("bioIndex", bioIndex.Text)

        'karma Pool history
        xw.WriteElementString("goodKarma", 0)
        ' Karma values are not taken from the form: the pool starts at 1 and the other three at 0
        ' on every sheet.
        xw.WriteElementString("karmaPool", 1)
        xw.WriteElementString("karmaPoolUsed", 0)
        xw.WriteElementString("totalKarma", 0)

        ' Each dice pool is copied from its label, and each matching Used count is written as 0.
        xw.WriteElementString("combatPool", CombatP.Text)
        xw.WriteElementString("combatPoolUsed", 0)
        ' The animal combat pool is written only for shapeshifters, by the same test as the animal
        ' attributes; everyone else gets 0.
        If raceComBox.SelectedItem = "Shapeshifter" Or raceTextBox.Text Like "Shapeshifter*" Then
            xw.WriteElementString("animalCombatPool", animalCombatP.Text)
        Else
            xw.WriteElementString("animalCombatPool", 0)
        End If
        xw.WriteElementString("animalCombatPoolUsed", 0)

        xw.WriteElementString("spellPool", SpellP.Text)
        xw.WriteElementString("spellPoolUsed", 0)
        xw.WriteElementString("astralPool", AstralP.Text)
        xw.WriteElementString("astralPoolUsed", 0)

        xw.WriteElementString("controlPool", ControlP.Text)
        xw.WriteElementString("controlPoolUsed", 0)
        xw.WriteElementString("deckingPool", DeckingP.Text)
        xw.WriteElementString("deckingPoolUsed", 0)

        xw.WriteElementString("taskPool", TaskP.Text)
        xw.WriteElementString("taskPoolUsed", 0)


        xw.WriteElementString("stun", 0) 'these are all the records of how much they have been hit in this session 
        xw.WriteElementString("physical", 0)
        xw.WriteElementString("overFlow", 0)


        'these lines make sure that all those boxes are checked by default
        xw.WriteElementString("bodyChecked", True)
        xw.WriteElementString("quickChecked", True)
        xw.WriteElementString("strChecked", True)
        xw.WriteElementString("charChecked", True)
        xw.WriteElementString("intelChecked", True)
        xw.WriteElementString("willChecked", True)
        xw.WriteElementString("reactChecked", True)
        xw.WriteElementString("initChecked", True)


        ' Every status flag starts False, so the sheet never opens with the character projecting,
        ' rigging, decking or in animal form.
        xw.WriteElementString("projecting", False) 'is the person in project (not eligeble for orig)
        xw.WriteElementString("rigging", False) 'is the person rigging his vehcile
        xw.WriteElementString("decking", False) 'is the person in stasis decking his deck (not eligeble for magician)
        xw.WriteElementString("idiot", False) 'is the person fully powered and jacked into his deck (not eligeble for samurai)
        xw.WriteElementString("editingPain", False) 'has the person toned their pain receptors (not eligible for deep meditation)
        xw.WriteElementString("adrenalinPump", False)
        xw.WriteElementString("inAnimalForm", False)

        ' dieRoll is replaced at once by the array rollD6 returns. Only its first three entries
        ' are read below.
        Dim dieRoll(3) As Integer
        dieRoll = rollD6(3, False)
        Dim mNuyen As Integer ' this is based upon what ever they put their message into, which would be a bit goofy since a credstick is usually ananymouse on it
        ' The total is a tenth of selectedCredstickFunds plus 100 per pip of the three rolls. For
        ' example, with 5000 in funds and rolls of 2, 4 and 6, this gives 500 + 1200 = 1700. CInt
        ' rounds any fractional part half to even.
        mNuyen = CInt((selectedCredstickFunds / 10) + ((dieRoll(0) + dieRoll(1) + dieRoll(2)) * 100))

        xw.WriteElementString("nuyen", mNuyen) ' The starting nuyen to a charater varies
        'credstick is basically thier wallet 'names and funds
        If credstickDT2.Rows.Count = 0 Then
            ' An empty table still yields one credstick element with empty children, so the file
            ' always holds at least one. Every list section below follows this pattern.
            xw.WriteStartElement("credstick")
            xw.WriteElementString("type", "")
            xw.WriteElementString("nameAttached", "")
            xw.WriteElementString("funds", "")
            xw.WriteElementString("notes", "")
            xw.WriteEndElement()
            ' Flush only pushes buffered output to the file; it does not end an element or change
            ' the content.
            xw.Flush()
        Else
            ' Columns are read by position 0 to 3 and must stay in the order type, name, funds,
            ' notes. Rows are written in table order.
            For Each credstickDR In credstickDT2.Rows
                xw.WriteStartElement("credstick")
                xw.WriteElementString("type", credstickDR(0))
                xw.WriteElementString("nameAttached", credstickDR(1))
                xw.WriteElementString("funds", credstickDR(2))
                xw.WriteElementString("notes", credstickDR(3))
                xw.WriteEndElement()
                xw.Flush()
            Next

        End If

        ' Edges and flaws follow the same pattern: one placeholder when the table is empty,
        ' otherwise one element per row with columns 0 to 3 read by position.
        If edgesFlawsDT2.Rows.Count = 0 Then
            xw.WriteStartElement("edgeFlaw")
            xw.WriteElementString("name", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            For Each edgesFlawsDR In edgesFlawsDT2.Rows 'all the things about your edges & flaws qualities
                xw.WriteStartElement("edgeFlaw")
                xw.WriteElementString("name", edgesFlawsDR(0))
                xw.WriteElementString("rating", edgesFlawsDR(1))
                xw.WriteElementString("type", edgesFlawsDR(2)) 'is the quality big or small
                xw.WriteElementString("book", edgesFlawsDR(3))
                xw.WriteEndElement()
                xw.Flush()
            Next
        End If

        If contactsDT2.Rows.Count = 0 Then
            xw.WriteStartElement("contact")
            xw.WriteElementString("name", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("notes", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            Dim i As Integer
            i = 0
            ' Notes come from the grid cell at the same position as the table row, not from the
            ' DataRow. The counter i must therefore advance once per row, and the grid's row order
            ' must match the table's.
            For Each contactsDR In contactsDT2.Rows 'all the things about your contacts
                xw.WriteStartElement("contact")
                xw.WriteElementString("name", contactsDR(0))
                xw.WriteElementString("rating", contactsDR(1))
                xw.WriteElementString("type", contactsDR(2))
                xw.WriteElementString("notes", contactsDataGrid.Rows(i).Cells(3).Value)
                xw.WriteEndElement()
                xw.Flush()
                i = i + 1
            Next
        End If

        If skillsDT2.Rows.Count = 0 Then
            xw.WriteStartElement("skill")
            xw.WriteElementString("name", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("level", "")
            xw.WriteElementString("linkAtt", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            For Each skillsDR In skillsDT2.Rows 'all the things about your skillies
                xw.WriteStartElement("skill")
                xw.WriteElementString("name", skillsDR(0))
                xw.WriteElementString("type", skillsDR(1))
                xw.WriteElementString("level", skillsDR(2))
                xw.WriteElementString("linkAtt", skillsDR(3))
                xw.WriteElementString("book", skillsDR(4))
                xw.WriteEndElement()
                xw.Flush()
            Next
        End If


        ' Cyberware, weapons and gear come from tables held on the menuOne form, not on this form.
        If My.Forms.menuOne.cyberDT2.Rows.Count = 0 Then
            xw.WriteStartElement("cyber")
            xw.WriteElementString("name", "")
            xw.WriteElementString("essence", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("ECU", "")
            xw.WriteElementString("stress", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("specialCost", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("type2", "")
            xw.WriteElementString("inAnotherPiece", "")
            xw.WriteElementString("pieceItsIn", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            Dim i As Integer
            i = 0
            ' The loop variable is a field on menuOne, so when the loop finishes that field still
            ' holds the last cyber row written here.
            For Each My.Forms.menuOne.cyberDR In My.Forms.menuOne.cyberDT2.Rows 'all the cyberstuff
                xw.WriteStartElement("cyber")
                xw.WriteElementString("name", My.Forms.menuOne.cyberDR(0))
                xw.WriteElementString("essence", My.Forms.menuOne.cyberDR(1))
                xw.WriteElementString("rating", My.Forms.menuOne.cyberDR(2))
                xw.WriteElementString("ECU", My.Forms.menuOne.cyberDR(3))
                xw.WriteElementString("stress", My.Forms.menuOne.cyberDR(4))
                xw.WriteElementString("cost", My.Forms.menuOne.cyberDR(5))
                xw.WriteElementString("streetIndex", My.Forms.menuOne.cyberDR(6))
                xw.WriteElementString("type", My.Forms.menuOne.cyberDR(7))
                xw.WriteElementString("specialCost", My.Forms.menuOne.cyberDR(8))
                ' Notes come from column 9 of cyberDataGrid at row i, while the other fields come
                ' from the DataRow. The table and the grid must list rows in the same order.
                xw.WriteElementString("notes", cyberDataGrid.Rows(i).Cells(9).Value)
                xw.WriteElementString("type2", My.Forms.menuOne.cyberDR(10))
                xw.WriteElementString("inAnotherPiece", My.Forms.menuOne.cyberDR(11))
                xw.WriteElementString("pieceItsIn", My.Forms.menuOne.cyberDR(12))
                xw.WriteElementString("avail", My.Forms.menuOne.cyberDR(13))
                xw.WriteElementString("book", My.Forms.menuOne.cyberDR(14))
                xw.WriteEndElement()
                xw.Flush()
                i = i + 1
            Next
        End If

        ' Spells are written with columns 0 to 7 in the order name, force, type, target, duration,
        ' drain, type2, book.
        If spellsDT2.Rows.Count = 0 Then
            xw.WriteStartElement("spell")
            xw.WriteElementString("name", "")
            xw.WriteElementString("force", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("target", "")
            xw.WriteElementString("duration", "")
            xw.WriteElementString("drain", "")
            xw.WriteElementString("type2", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            For Each spellsDR In spellsDT2.Rows 'all the spells you've got good and bad
                xw.WriteStartElement("spell")
                xw.WriteElementString("name", spellsDR(0))
                xw.WriteElementString("force", spellsDR(1))
                xw.WriteElementString("type", spellsDR(2))
                xw.WriteElementString("target", spellsDR(3))
                xw.WriteElementString("duration", spellsDR(4))
                xw.WriteElementString("drain", spellsDR(5))
                xw.WriteElementString("type2", spellsDR(6))
                xw.WriteElementString("book", spellsDR(7))
                xw.WriteEndElement()
                xw.Flush()
            Next
        End If

        ' Powers come from powersDT2 with columns 0 to 4 by position. The empty case writes one
        ' placeholder power.
        If powersDT2.Rows.Count = 0 Then
            xw.WriteStartElement("power")
            xw.WriteElementString("name", "")
            xw.WriteElementString("level", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("specialCost", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            For Each powersDR In powersDT2.Rows  'the nifty powers a magician possesses
                xw.WriteStartElement("power")
                xw.WriteElementString("name", powersDR(0))
                xw.WriteElementString("level", powersDR(1))
                xw.WriteElementString("cost", powersDR(2))
                xw.WriteElementString("specialCost", powersDR(3))
                xw.WriteElementString("book", powersDR(4))
                xw.WriteEndElement()
                xw.Flush()
            Next
        End If

        ' Each geas row supplies a description in column 0 and a book in column 1.
        If geasDT2.Rows.Count = 0 Then
            xw.WriteStartElement("geas")
            xw.WriteElementString("descript", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            For Each geasaDR In geasDT2.Rows 'one paragraph on each geasa the character has
                xw.WriteStartElement("geas")
                xw.WriteElementString("descript", geasaDR(0))
                xw.WriteElementString("book", geasaDR(1))
                xw.WriteEndElement()
                xw.Flush()

            Next
        End If


        If My.Forms.menuOne.weaponsDT2.Rows.Count = 0 Then
            xw.WriteStartElement("weapon")
            xw.WriteElementString("name", "")
            xw.WriteElementString("conceal", "")
            xw.WriteElementString("strMin", "")
            xw.WriteElementString("reach", "")
            xw.WriteElementString("mode", "")
            xw.WriteElementString("damage", "")
            xw.WriteElementString("ammo", "")
            xw.WriteElementString("range", "")
            xw.WriteElementString("weight", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("specialCost", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            Dim i As Integer
            i = 0
            ' Like the cyber loop, this leaves menuOne.weaponsDR set to the last character weapon.
            ' The spirit weapon loop reuses the same field later.
            For Each My.Forms.menuOne.weaponsDR In My.Forms.menuOne.weaponsDT2.Rows 'all the good guns and other lead makers a player carries
                xw.WriteStartElement("weapon")
                xw.WriteElementString("name", My.Forms.menuOne.weaponsDR(0))
                xw.WriteElementString("conceal", My.Forms.menuOne.weaponsDR(1))
                xw.WriteElementString("strMin", My.Forms.menuOne.weaponsDR(2))
                xw.WriteElementString("reach", My.Forms.menuOne.weaponsDR(3))
                xw.WriteElementString("mode", My.Forms.menuOne.weaponsDR(4))
                xw.WriteElementString("damage", My.Forms.menuOne.weaponsDR(5))
                xw.WriteElementString("ammo", My.Forms.menuOne.weaponsDR(6))
                xw.WriteElementString("range", My.Forms.menuOne.weaponsDR(7))
                xw.WriteElementString("weight", My.Forms.menuOne.weaponsDR(8))
                ' Weapon notes come from WeaponsDataGrid at row i, so the grid's row order must
                ' match weaponsDT2.
                xw.WriteElementString("notes", WeaponsDataGrid.Rows(i).Cells(9).Value)
                xw.WriteElementString("cost", My.Forms.menuOne.weaponsDR(10))
                xw.WriteElementString("streetIndex", My.Forms.menuOne.weaponsDR(11))
                xw.WriteElementString("type", My.Forms.menuOne.weaponsDR(12))
                xw.WriteElementString("specialCost", My.Forms.menuOne.weaponsDR(13))
                xw.WriteElementString("avail", My.Forms.menuOne.weaponsDR(14))
                xw.WriteElementString("book", My.Forms.menuOne.weaponsDR(15))
                xw.WriteEndElement()
                xw.Flush()
                i = i + 1
            Next
        End If

        If My.Forms.menuOne.gearDT2.Rows.Count = 0 Then
            xw.WriteStartElement("gear")
            xw.WriteElementString("name", "")
            xw.WriteElementString("conceal", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("weight", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("specialCost", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            Dim i As Integer
            i = 0
            For Each My.Forms.menuOne.gearDR In My.Forms.menuOne.gearDT2.Rows 'all the neat toys a runner can have
                xw.WriteStartElement("gear")
                xw.WriteElementString("name", My.Forms.menuOne.gearDR(0))
                xw.WriteElementString("conceal", My.Forms.menuOne.gearDR(1))
                xw.WriteElementString("rating", My.Forms.menuOne.gearDR(2))
                xw.WriteElementString("weight", My.Forms.menuOne.gearDR(3))
                xw.WriteElementString("cost", My.Forms.menuOne.gearDR(4))
                xw.WriteElementString("streetIndex", My.Forms.menuOne.gearDR(5))
                xw.WriteElementString("type", My.Forms.menuOne.gearDR(6))
                ' Gear notes are read from column 7 of gearDataGrid at the same position as the
                ' table row. Every other gear field comes from the DataRow.
                xw.WriteElementString("notes", gearDataGrid.Rows(i).Cells(7).Value)
                xw.WriteElementString("specialCost", My.Forms.menuOne.gearDR(8))
                xw.WriteElementString("avail", My.Forms.menuOne.gearDR(9))
                xw.WriteElementString("book", My.Forms.menuOne.gearDR(10))
                xw.WriteEndElement()
                xw.Flush()
                i = i + 1
            Next
        End If

        If deckDT2.Rows.Count = 0 Then
            xw.WriteStartElement("deck")
            xw.WriteElementString("name", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("hardening", "")
            xw.WriteElementString("activemem", "")
            xw.WriteElementString("storagemem", "")
            xw.WriteElementString("iospeed", "")
            xw.WriteElementString("responseIncrease", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            Dim i As Integer
            i = 0
            For Each deckDR In deckDT2.Rows 'snappy decks to hack and jack with
                xw.WriteStartElement("deck")
                xw.WriteElementString("name", deckDR(0))
                xw.WriteElementString("rating", deckDR(1))
                xw.WriteElementString("hardening", deckDR(2))
                xw.WriteElementString("activemem", deckDR(3))
                xw.WriteElementString("storagemem", deckDR(4))
                xw.WriteElementString("iospeed", deckDR(5))
                xw.WriteElementString("responseIncrease", deckDR(6))
                xw.WriteElementString("cost", deckDR(7))
                xw.WriteElementString("streetIndex", deckDR(8))
                ' Deck notes come from column 9 of cyberdeckDataGrid at row i. Columns 10 and 11
                ' of the DataRow supply avail and book.
                xw.WriteElementString("notes", cyberdeckDataGrid.Rows(i).Cells(9).Value)
                xw.WriteElementString("avail", deckDR(10))
                xw.WriteElementString("book", deckDR(11))

                xw.WriteEndElement()
                xw.Flush()
                i = i + 1
            Next
        End If


        If vehiclesDT2.Rows.Count = 0 Then
            xw.WriteStartElement("vehicle")
            xw.WriteElementString("name", "")
            xw.WriteElementString("handle", "")
            xw.WriteElementString("speed", "")
            xw.WriteElementString("accel", "")
            xw.WriteElementString("body", "")
            xw.WriteElementString("armor", "")
            xw.WriteElementString("sig", "")
            xw.WriteElementString("autonav", "")
            xw.WriteElementString("pilot", "")
            xw.WriteElementString("sensor", "")
            xw.WriteElementString("cargo", "")
            xw.WriteElementString("load", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
        Else
            Dim i As Integer
            i = 0
            ' Vehicle rows carry 18 columns read by position. Notes come from column 15 of
            ' vehiclesDataGrid at the matching row.
            For Each vehiclesDR In vehiclesDT2.Rows 'fun cars, trucks and other toys a shadowrunner can drive, control and crash
                xw.WriteStartElement("vehicle")
                xw.WriteElementString("name", vehiclesDR(0))
                xw.WriteElementString("handle", vehiclesDR(1))
                xw.WriteElementString("speed", vehiclesDR(2))
                xw.WriteElementString("accel", vehiclesDR(3))
                xw.WriteElementString("body", vehiclesDR(4))
                xw.WriteElementString("armor", vehiclesDR(5))
                xw.WriteElementString("sig", vehiclesDR(6))
                xw.WriteElementString("autonav", vehiclesDR(7))
                xw.WriteElementString("pilot", vehiclesDR(8))
                xw.WriteElementString("sensor", vehiclesDR(9))
                xw.WriteElementString("cargo", vehiclesDR(10))
                xw.WriteElementString("load", vehiclesDR(11))
                xw.WriteElementString("cost", vehiclesDR(12))
                xw.WriteElementString("streetIndex", vehiclesDR(13))
                xw.WriteElementString("type", vehiclesDR(14))
                xw.WriteElementString("notes", vehiclesDataGrid.Rows(i).Cells(15).Value)
                xw.WriteElementString("avail", vehiclesDR(16))
                xw.WriteElementString("book", vehiclesDR(17))
                xw.WriteEndElement()
                xw.Flush()
                i = i + 1
            Next
        End If
        ' This closes the character element. Everything written after it until the final end
        ' element is a spirit, still inside aCharacter.
        xw.WriteEndElement()
        xw.Flush()

        ' spiritAgain receives the first column of the matching class row and is then used below
        ' as a row position in spiritsDT to fetch the spirit's notes.
        Dim spiritAgain As Integer 'variable used to find the corresponding spirit from our class file

        '''''''the spirits
        For Each spiritsDR In spiritsDT2.Rows

            ' These variables are declared fresh for each spirit, and each points at a new view
            ' that shows no rows until a class row matches.
            Dim dvSpell, dvPower, dvWeapon As DataView 'used to filter the tables 
            ' The filter "1 = 0" is always false, so each view starts with no visible rows until a
            ' matching class row replaces the filter.
            dvSpell = New DataView(spiritsDS.Tables("spell"), "1 = 0", "", DataViewRowState.CurrentRows)
            dvPower = New DataView(spiritsDS.Tables("power"), "1 = 0", "", DataViewRowState.CurrentRows)
            dvWeapon = New DataView(spiritsDS.Tables("weapon"), "1 = 0", "", DataViewRowState.CurrentRows)

            ' Resetting to 0 keeps one spirit's index from carrying over to the next; the view
            ' filters start fresh the same way.
            spiritAgain = 0 'makes sure the class variable is there
            ' Column 2 of each class row is compared with column 1 of the spirit. If several class
            ' rows match, the last one wins, because both spiritAgain and the three filters are
            ' overwritten on each match.
            For Each spiritDR As DataRow In spiritsDT.Rows '''make sure this corresponds to the class file
                If spiritDR(2) = spiritsDR(1) Then
                    spiritAgain = spiritDR(0)
                    ' RowFilter is set on this spirit's own views, so nothing bound to the tables'
                    ' DefaultView is affected. When no class row matches, the views show no rows,
                    ' and the spirit is written with no spells, powers or weapons.
                    dvSpell.RowFilter = "spirit_id = " & spiritDR(0).ToString 'makes sure that the correct spells, powers and weapons tables are displayed here
                    dvPower.RowFilter = "spirit_id = " & spiritDR(0).ToString
                    dvWeapon.RowFilter = "spirit_id = " & spiritDR(0).ToString
                End If

            Next

            ' The spirit element reuses the child names of the character element, with fields a
            ' spirit lacks written empty. This keeps both element kinds in one layout.
            xw.WriteStartElement("spirit")
            xw.WriteElementString("id", 0)
            xw.WriteElementString("type", spiritsDR("type"))
            xw.WriteElementString("name", spiritsDR("name"))
            xw.WriteElementString("realName", "")
            xw.WriteElementString("race", "")
            xw.WriteElementString("gender", "")
            xw.WriteElementString("age", "")
            xw.WriteElementString("magicType", "")
            xw.WriteElementString("descrip", "")
            ' These locals are declared inside the loop, so each spirit starts at zero. A type
            ' that matches none of the blocks below keeps zero stats, apart from the clamping to 1
            ' further down, and an empty damage code.
            Dim body As Integer = 0
            Dim quick As Integer = 0
            Dim str As Integer = 0
            Dim intel As Integer = 0
            Dim charisma As Integer = 0
            Dim will As Integer = 0
            Dim react As Integer = 0
            Dim initN As Integer = 0
            Dim initD As Integer = 0
            Dim essence As Integer = 0
            Dim spiritRoll(1) As Integer
            Dim damage As String = ""

            ' This first roll feeds initN. Each type block rolls again before computing initD, so
            ' the two initiative values use separate rolls.
            spiritRoll = rollD6(1, False)

            ' For example, an Air Elemental of Force 4 gets body 2, quick 28, strength 1, reaction
            ' 6, initN 16 plus a roll, initD 24 plus a second roll, and essence 6. Its damage code
            ' stays empty.
            If spiritsDR("type") = "Air Elemental" Then 'the stats for air elemental spirits
                body = spiritsDR("Force") - 2
                quick = (spiritsDR("Force") + 3) * 4
                str = spiritsDR("Force") - 3
                intel = spiritsDR("Force")
                charisma = spiritsDR("Force")
                will = spiritsDR("Force")
                react = spiritsDR("Force") + 2

                initN = spiritsDR("Force") + 12 + spiritRoll(0)
                spiritRoll = rollD6(1, False)
                initD = spiritsDR("Force") + 20 + spiritRoll(0)
                essence = spiritsDR("Force") + 2
            End If
            ' For example, at Force 3 this gives body 7, quick 2, reaction 1 and damage "7S". The
            ' Force-based damage code is followed by the letter S.
            If spiritsDR("type") = "Earth Elemental" Then 'the stats for earth elemental spirits
                body = spiritsDR("Force") + 4
                quick = (spiritsDR("Force") - 2) * 2
                str = spiritsDR("Force") + 4
                intel = spiritsDR("Force")
                charisma = spiritsDR("Force")
                will = spiritsDR("Force")
                react = spiritsDR("Force") - 2

                initN = spiritsDR("Force") + 8 + spiritRoll(0)
                spiritRoll = rollD6(1, False)
                initD = spiritsDR("Force") + 20 + spiritRoll(0)
                essence = spiritsDR("Force")
                damage = spiritsDR("Force") + 4 & "S"
            End If
            ' damage holds a number for a moment, and the comparison converts it back. For
            ' example, Force 2 gives 0, which is below 1, so the code becomes "1M". Force 5 gives
            ' "3M".
            If spiritsDR("type") = "Fire Elemental" Then 'the stats for fire elemental spirits
                body = spiritsDR("Force") + 1
                quick = (spiritsDR("Force") + 2) * 3
                str = spiritsDR("Force") - 2
                intel = spiritsDR("Force")
                charisma = spiritsDR("Force")
                will = spiritsDR("Force")
                react = spiritsDR("Force") + 1

                initN = spiritsDR("Force") + 11 + spiritRoll(0)
                spiritRoll = rollD6(1, False)
                initD = spiritsDR("Force") + 20 + spiritRoll(0)
                essence = spiritsDR("Force")
                damage = spiritsDR("Force") - 2
                If damage < 1 Then
                    damage = "1M"
                Else
                    damage = spiritsDR("Force") - 2 & "M"
                End If

            End If
            ' Water Elementals double Force for quickness and write the damage code as Force
            ' followed by "Ss", so Force 4 gives "4Ss".
            If spiritsDR("type") = "Water Elemental" Then 'the stats for water elemental spirits
                body = spiritsDR("Force") + 2
                quick = spiritsDR("Force") * 2
                str = spiritsDR("Force")
                intel = spiritsDR("Force")
                charisma = spiritsDR("Force")
                will = spiritsDR("Force")
                react = spiritsDR("Force") + 1

                initN = spiritsDR("Force") + 11 + spiritRoll(0)
                spiritRoll = rollD6(1, False)
                initD = spiritsDR("Force") + 20 + spiritRoll(0)
                essence = spiritsDR("Force")
                damage = spiritsDR("Force") & "Ss"

            End If
            ' Field, City and Hearth spirits use exactly the fire formulas, including the floor of
            ' "1M" on damage.
            If spiritsDR("type") = "Field Spirit" Or spiritsDR("type") = "City Spirit" Or spiritsDR("type") = "Hearth Spirit" Then 'the field, city and hearth spirit stat layout
                body = spiritsDR("Force") + 1
                quick = (spiritsDR("Force") + 2) * 3
                str = spiritsDR("Force") - 2
                intel = spiritsDR("Force")
                charisma = spiritsDR("Force")
                will = spiritsDR("Force")
                react = spiritsDR("Force") + 1

                initN = spiritsDR("Force") + 11 + spiritRoll(0)
                spiritRoll = rollD6(1, False)
                initD = spiritsDR("Force") + 20 + spiritRoll(0)
                essence = spiritsDR("Force")
                damage = spiritsDR("Force") - 2
                If damage < 1 Then
                    damage = "1M"
                Else
                    damage = spiritsDR("Force") - 2 & "M"
                End If

            End If
            ' Desert, Forest, Mountain and Prairie spirits share the earth elemental formulas, so
            ' Force 3 again gives damage "7S".
            If spiritsDR("type") = "Desert Spirit" Or spiritsDR("type") = "Forest Spirit" Or spiritsDR("type") = "Mountain Spirit" Or spiritsDR("type") = "Prairie Spirit" Then ' the desert, forest, mountain, pariarie spiriit stat layout
                body = spiritsDR("Force") + 4
                quick = (spiritsDR("Force") - 2) * 2
                str = spiritsDR("Force") + 4
                intel = spiritsDR("Force")
                charisma = spiritsDR("Force")
                will = spiritsDR("Force")
                react = spiritsDR("Force") - 2

                initN = spiritsDR("Force") + 8 + spiritRoll(0)
                spiritRoll = rollD6(1, False)
                initD = spiritsDR("Force") + 20 + spiritRoll(0)
                essence = spiritsDR("Force")
                damage = spiritsDR("Force") + 4 & "S"

            End If
            ' The floor test subtracts 3 but the written code subtracts 2. For example, Force 3
            ' tests 0 and writes "1Ms", while Force 4 tests 1 and writes "2Ms".
            If spiritsDR("type") = "Mist Spirit" Or spiritsDR("type") = "Storm Spirit" Or spiritsDR("type") = "Wind Spirit" Then ' the mist, storm and wind spirit stat layout
                body = spiritsDR("Force") + 2
                quick = spiritsDR("Force") * 2
                str = spiritsDR("Force")
                intel = spiritsDR("Force")
                charisma = spiritsDR("Force")
                will = spiritsDR("Force")
                react = spiritsDR("Force") - 1

                initN = spiritsDR("Force") + 9 + spiritRoll(0)
                spiritRoll = rollD6(1, False)
                initD = spiritsDR("Force") + 20 + spiritRoll(0)
                essence = spiritsDR("Force")
                damage = spiritsDR("Force") - 3
                If damage < 1 Then
                    damage = "1Ms"
                Else
                    damage = spiritsDR("Force") - 2 & "Ms"
                End If

            End If
            ' These water-domain spirits use the air formulas for attributes and initiative, but
            ' essence is plain Force and damage is Force followed by "Ss".
            If spiritsDR("type") = "Lake Spirit" Or spiritsDR("type") = "River Spirit" Or spiritsDR("type") = "Sea Spirit" Or spiritsDR("type") = "Swamp Spirit" Then 'the lake, river, sea and swamp spirit stat layout
                body = spiritsDR("Force") - 2
                quick = (spiritsDR("Force") + 3) * 4
                str = spiritsDR("Force") - 3
                intel = spiritsDR("Force")
                charisma = spiritsDR("Force")
                will = spiritsDR("Force")
                react = spiritsDR("Force") + 2

                initN = spiritsDR("Force") + 12 + spiritRoll(0)
                spiritRoll = rollD6(1, False)
                initD = spiritsDR("Force") + 20 + spiritRoll(0)
                essence = spiritsDR("Force")
                damage = spiritsDR("Force") & "Ss"

            End If

            ' Only body, strength, quickness and reaction are raised to a minimum of 1. For
            ' example, an Earth Elemental of Force 2 computes quick 0 and reaction 0, and both
            ' become 1. Intelligence, charisma, willpower and essence are not clamped.
            If body < 1 Then 'if body is less than 1 set it to 1
                body = 1
            End If
            If str < 1 Then 'under 1 becomes 1
                str = 1
            End If
            If quick < 1 Then 'under 1 becomes 1
                quick = 1
            End If
            If react < 1 Then 'under 1 becomes 1
                react = 1
            End If

            ' The spirit's notes are read from the row at position spiritAgain in spiritsDT. When
            ' no class row matched, spiritAgain is 0 and the first row's notes are used.
            xw.WriteElementString("notes", spiritsDT.Rows(spiritAgain).Item("notes")) 'the spirit notes, different that the task notes
            xw.WriteElementString("currentInit", 0)
            'the natural attributes of the spirit
            xw.WriteElementString("body", body)
            ' Each augmented attribute is written equal to its natural value, because spirits
            ' carry no augmentation.
            xw.WriteElementString("augBody", body) 'this stuff can change by the user clicking the appropriate button
            xw.WriteElementString("str", str)
            xw.WriteElementString("augStr", str)
            xw.WriteElementString("quick", quick)
            xw.WriteElementString("augQuick", quick)
            xw.WriteElementString("intel", intel)
            xw.WriteElementString("augIntel", intel)
            xw.WriteElementString("will", will)
            xw.WriteElementString("augWill", will)
            xw.WriteElementString("char", charisma)
            xw.WriteElementString("augChar", charisma)
            ' initN fills the initiative slot and initD the augmented one, so each holds a
            ' separately rolled value.
            xw.WriteElementString("initDice", initN)
            xw.WriteElementString("augInitDice", initD)
            xw.WriteElementString("react", react)
            xw.WriteElementString("augReact", react)

            ' The animal attribute slots carry the spirit's Force and its Services count, since
            ' spirits have no animal form.
            xw.WriteElementString("animalBody", spiritsDR("Force"))
            xw.WriteElementString("animalStr", spiritsDR("Services"))
            xw.WriteElementString("animalQuick", "")
            xw.WriteElementString("animalReact", "")

            ' Magic, karma and every pool are written as empty strings, not zeros as on the
            ' character element.
            xw.WriteElementString("magic", "")
            xw.WriteElementString("adeptMagic", "")
            xw.WriteElementString("initiateGrade", "")
            xw.WriteElementString("essence", essence)
            xw.WriteElementString("essenceIndex", "")
            xw.WriteElementString("bioIndex", "")
            xw.WriteElementString("goodKarma", "")
            xw.WriteElementString("karmaPool", "")
            xw.WriteElementString("karmaPoolUsed", "")
            xw.WriteElementString("totalKarma", "")
            xw.WriteElementString("combatPool", "")
            xw.WriteElementString("combatPoolUsed", "")
            xw.WriteElementString("animalCombatPool", "")
            xw.WriteElementString("animalCombatPoolUsed", "")
            xw.WriteElementString("spellPool", "")
            xw.WriteElementString("spellPoolUsed", "")
            xw.WriteElementString("astralPool", "")
            xw.WriteElementString("astralPoolUsed", "")
            xw.WriteElementString("controlPool", "")
            xw.WriteElementString("controlPoolUsed", "")
            xw.WriteElementString("deckingPool", "")
            xw.WriteElementString("deckingPoolUsed", "")
            xw.WriteElementString("taskPool", "")
            xw.WriteElementString("taskPoolUsed", "")

            xw.WriteElementString("stun", 0) 'these are all the records of how much they have been hit in this session 
            xw.WriteElementString("physical", 0)
            xw.WriteElementString("overFlow", 0)

            'these lines make sure that all those boxes are checked by default
            xw.WriteElementString("bodyChecked", True)
            xw.WriteElementString("quickChecked", True)
            xw.WriteElementString("strChecked", True)
            xw.WriteElementString("charChecked", True)
            xw.WriteElementString("intelChecked", True)
            xw.WriteElementString("willChecked", True)
            xw.WriteElementString("reactChecked", True)
            xw.WriteElementString("initChecked", True)

            xw.WriteElementString("projecting", False) 'is the person in project (not eligeble for orig)
            xw.WriteElementString("rigging", False) 'is the person rigging his vehcile
            xw.WriteElementString("decking", False) 'is the person in stasis decking his deck (not eligeble for magician)
            xw.WriteElementString("idiot", False) 'is the person fully powered and jacked into his deck (not eligeble for samurai)
            xw.WriteElementString("editingPain", False) 'has the person toned their pain receptors (not eligible for deep meditation)
            xw.WriteElementString("adrenalinPump", False)
            xw.WriteElementString("inAnimalForm", False)


            ' Each spirit gets empty nuyen and one empty placeholder for credstick, edge or flaw,
            ' contact, skill and cyber. Spells, powers and weapons are written only from the
            ' filtered views.
            xw.WriteElementString("nuyen", "")
            xw.WriteStartElement("credstick")
            xw.WriteElementString("type", "")
            xw.WriteElementString("nameAttached", "")
            xw.WriteElementString("funds", "")
            xw.WriteElementString("notes", "")
            xw.WriteEndElement()
            xw.Flush()
            xw.WriteStartElement("edgeFlaw")
            xw.WriteElementString("name", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
            xw.WriteStartElement("contact")
            xw.WriteElementString("name", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
            xw.WriteStartElement("skill")
            xw.WriteElementString("name", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("level", "")
            xw.WriteElementString("linkAtt", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
            xw.WriteStartElement("cyber")
            xw.WriteElementString("name", "")
            xw.WriteElementString("essence", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("ECU", "")
            xw.WriteElementString("stress", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("specialCost", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("type2", "")
            xw.WriteElementString("inAnotherPiece", "")
            xw.WriteElementString("pieceItsIn", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
            ' ToTable copies only the rows the filter leaves visible. A spirit with no matching
            ' class row therefore writes no spell elements.
            For Each spellsDR In dvSpell.ToTable.Rows 'all the spells you've got good and bad
                xw.WriteStartElement("spell")
                xw.WriteElementString("name", spellsDR(0))
                xw.WriteElementString("force", spellsDR(1))
                xw.WriteElementString("type", spellsDR(2))
                xw.WriteElementString("target", spellsDR(3))
                xw.WriteElementString("duration", spellsDR(4))
                xw.WriteElementString("drain", spellsDR(5))
                xw.WriteElementString("type2", spellsDR(6))
                ' The book is always written empty for spirit spells, and likewise for spirit
                ' powers below.
                xw.WriteElementString("book", "")
                xw.WriteEndElement()
                xw.Flush()
            Next
            For Each powersDR In dvPower.ToTable.Rows  'the nifty powers a magician possesses
                xw.WriteStartElement("power")
                xw.WriteElementString("name", powersDR(0))
                xw.WriteElementString("level", powersDR(1))
                xw.WriteElementString("cost", powersDR(2))
                xw.WriteElementString("specialCost", powersDR(3))
                xw.WriteElementString("book", "")
                xw.WriteEndElement()
                xw.Flush()
            Next

            xw.WriteStartElement("geas")
            xw.WriteElementString("descript", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
            ' This loop also uses menuOne.weaponsDR as its variable, so after printing that field
            ' holds the last spirit weapon rather than a character weapon.
            For Each My.Forms.menuOne.weaponsDR In dvWeapon.ToTable.Rows 'all the good guns and other lead makers a player carries
                xw.WriteStartElement("weapon")
                xw.WriteElementString("name", My.Forms.menuOne.weaponsDR(0))
                xw.WriteElementString("conceal", My.Forms.menuOne.weaponsDR(1))
                xw.WriteElementString("strMin", My.Forms.menuOne.weaponsDR(2))
                xw.WriteElementString("reach", My.Forms.menuOne.weaponsDR(3))
                xw.WriteElementString("mode", My.Forms.menuOne.weaponsDR(4))
                ' The computed damage code replaces the weapon row's own damage column. For
                ' example, a Force 3 Earth Elemental's weapons all show "7S".
                xw.WriteElementString("damage", damage)
                xw.WriteElementString("ammo", My.Forms.menuOne.weaponsDR(6))
                xw.WriteElementString("range", My.Forms.menuOne.weaponsDR(7))
                xw.WriteElementString("weight", My.Forms.menuOne.weaponsDR(8))
                ' Spirit weapon notes are read straight from column 9 of the filtered row, since
                ' there is no grid for them.
                xw.WriteElementString("notes", My.Forms.menuOne.weaponsDR(9))
                xw.WriteElementString("cost", My.Forms.menuOne.weaponsDR(10))
                xw.WriteElementString("streetIndex", My.Forms.menuOne.weaponsDR(11))
                xw.WriteElementString("type", My.Forms.menuOne.weaponsDR(12))
                xw.WriteElementString("specialCost", My.Forms.menuOne.weaponsDR(13))
                xw.WriteElementString("avail", My.Forms.menuOne.weaponsDR(14))
                xw.WriteElementString("book", My.Forms.menuOne.weaponsDR(15))
                xw.WriteEndElement()
                xw.Flush()
            Next

            ' Gear, deck and vehicle are always one empty placeholder each for a spirit.
            xw.WriteStartElement("gear")
            xw.WriteElementString("name", "")
            xw.WriteElementString("conceal", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("weight", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("specialCost", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
            xw.WriteStartElement("deck")
            xw.WriteElementString("name", "")
            xw.WriteElementString("rating", "")
            xw.WriteElementString("hardening", "")
            xw.WriteElementString("activemem", "")
            xw.WriteElementString("storagemem", "")
            xw.WriteElementString("iospeed", "")
            xw.WriteElementString("responseIncrease", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()
            xw.WriteStartElement("vehicle")
            xw.WriteElementString("name", "")
            xw.WriteElementString("handle", "")
            xw.WriteElementString("speed", "")
            xw.WriteElementString("accel", "")
            xw.WriteElementString("body", "")
            xw.WriteElementString("armor", "")
            xw.WriteElementString("sig", "")
            xw.WriteElementString("autonav", "")
            xw.WriteElementString("pilot", "")
            xw.WriteElementString("sensor", "")
            xw.WriteElementString("cargo", "")
            xw.WriteElementString("load", "")
            xw.WriteElementString("cost", "")
            xw.WriteElementString("streetIndex", "")
            xw.WriteElementString("type", "")
            xw.WriteElementString("notes", "")
            xw.WriteElementString("avail", "")
            xw.WriteElementString("book", "")
            xw.WriteEndElement()
            xw.Flush()

            ' This closes the current spirit element before the next row of spiritsDT2.
            xw.WriteEndElement()
            xw.Flush()
        Next
        ' This closes the aCharacter root once all spirits are written.
        xw.WriteEndElement()
        xw.Flush()


        ' WriteEndDocument would also close any element still open; here it finishes the document
        ' after the root.
        xw.WriteEndDocument()
        Finally
        ' Close flushes the last output and releases the file, which must happen before another
        ' program opens it.
        xw.Close() 'closes the file
        End Try
        ' Process.Start opens the file with whatever program is registered for .xml; the
        ' stylesheet is applied only if that program honours the processing instruction. Mono
        ' opens no document itself, so on Linux the file is handed to xdg-open by name.
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            ' The path is wrapped in quotes so that a base directory containing spaces still
            ' reaches xdg-open as a single argument.
            Process.Start("xdg-open", """" & AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files/Characters/" & nameOfFile & ".xml""")
        Else
        Process.Start(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" & nameOfFile & ".xml") 'opens with the xsl for display
        End If

        ' With OkOnly the box can only return Ok, so the delete follows as soon as the user
        ' dismisses it. The method blocks here until then.
        If MsgBox("Please click OK when you are done with your character sheet and you have closed the window it opened in.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly) = MsgBoxResult.Ok Then
            ' The deleted path is built the same way as the one created in the first step, so the
            ' temporary sheet does not stay in the Characters folder.
            File.Delete(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" & nameOfFile & ".xml")
        End If


    End Sub


End Class
