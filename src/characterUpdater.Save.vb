' Saves the character shown on the form, along with each of its spirits, to one XML file, then
' calls saveStuffJPF and printCharacter. The click handler writes a root aCharacter element.
' Inside it go one character element, built from form controls and the DataTables behind the
' grids, and then one spirit element for each spiritsDT2 row. A spirit's attributes are computed
' from its type and Force, and its spells, powers and weapons are filtered from spiritsDS by
' spirit_id. Every list section with no rows still gets one empty placeholder element, and the
' stopHere flag can skip the whole save for a single click.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Xml
Imports System.IO
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form
#Region "SaveCharacter"
    ''' <summary>
    ''' Builds the whole file in one pass, with sections in a fixed order: character fields,
    ''' credsticks, edges and flaws, contacts, skills, cyberware, spells, powers, geasa, weapons,
    ''' gear, decks, vehicles, and then the spirits. Values of any type are passed to
    ''' WriteElementString, which takes strings. Option Strict Off turns them into text, so Integer
    ''' 0 is written as "0" and True as "True".
    ''' </summary>
    Private Sub saveCharacter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveCharacter.Click
        Dim filePath As String = ""
        ' The writer is created only inside the stopHere check. It is closed in the Finally block,
        ' so every path that opens the file also closes it.
        Dim writer As XmlWriter
        ' Shared row counter for the sections that read notes from a DataGridView. It is set back
        ' to 0 before each of those loops so that grid row x stays in step with the table row
        ' being written.
        Dim x As Integer
        ' filePath is the bare character name, not a path; it is passed to printCharacter at the
        ' end. An empty name is saved as "noName", the name written below.
        filePath = characterName.Text
        If filePath = "" Then filePath = "noName"

        ' When stopHere is True, nothing is written, no message is shown and nothing further is
        ' called. The reset at the end of the handler clears the flag, so only this one click is
        ' skipped.
        If stopHere = False Then
            ' XmlWriter.Create opens the file here and replaces any existing file of the same name.
            ' The folder must already exist, and the name must be valid in a file name, or this
            ' throws.
            writer = XmlWriter.Create(System.AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" & filePath & ".jpf")
            ' Try/Finally makes sure the file is closed even when a write throws. The exception
            ' still propagates, though, so the success message, saveStuffJPF and printCharacter
            ' run only after a complete write, and a failed save can leave a partly written file
            ' behind.
            Try
#Region "Player & his/her stuff"
            writer.WriteStartDocument()
            ' aCharacter is the root element. The character element opened next is closed before
            ' the spirits are written, so each spirit element is a sibling of the character
            ' element, not a child of it.
            writer.WriteStartElement("aCharacter")
            writer.WriteStartElement("character", Nothing)
            ' The player character is always written with id 0 and type PC. Spirits are written
            ' with id 0 too, but they take their type from their own row.
            writer.WriteElementString("id", 0)
            writer.WriteElementString("type", "PC")
            ' Comparing a String with Nothing treats Nothing as "", so an empty name is written as
            ' "noName" here, as in the file name above.
            If characterName.Text <> Nothing Then
                writer.WriteElementString("name", (characterName.Text))
            Else
                writer.WriteElementString("name", "noName")
            End If
            ' From here on, text fields are copied as they are, with no check. An empty text box
            ' produces an empty element, not a missing one.
            writer.WriteElementString("realName", (playerName.Text))
            writer.WriteElementString("race", (raceTextBox.Text))
            writer.WriteElementString("gender", (GenderTextBox.Text))
            writer.WriteElementString("age", (AgeTextBox.Text))
            writer.WriteElementString("magicType", (magicTypeTextBox.Text))
            writer.WriteElementString("descrip", (descriptTextBox.Text))
            ' Stores the character count of the description text. For example, a 120-character
            ' description writes "120".
            writer.WriteElementString("descripLength", descriptTextBox.Text.Length)
            writer.WriteElementString("notes", (notesTextBox.Text))
            ' The saved current initiative is always 0, whatever it was during play.
            writer.WriteElementString("currentInit", 0)
            ' Each natural attribute comes from a numeric control's Value. Its augmented partner
            ' comes from a label or box's Text. So the natural value is always numeric, while the
            ' augmented one is whatever text is shown.
            writer.WriteElementString("body", (bodyNat.Value))
            writer.WriteElementString("augBody", BodAug.Text)
            writer.WriteElementString("str", (strNat.Value))
            writer.WriteElementString("augStr", StrAug.Text)
            writer.WriteElementString("quick", (quickNat.Value))
            writer.WriteElementString("augQuick", QuickAug.Text)
            writer.WriteElementString("intel", (intelNat.Value))
            writer.WriteElementString("augIntel", IntelAug.Text)
            writer.WriteElementString("will", (willNat.Value))
            writer.WriteElementString("augWill", WillAug.Text)
            writer.WriteElementString("char", (charNat.Value))
            writer.WriteElementString("augChar", CharAug.Text)
            writer.WriteElementString("initDice", (InitNat.Text))
            writer.WriteElementString("augInitDice", (InitAug.Text))
            writer.WriteElementString("react", (ReactNat.Text))
            writer.WriteElementString("augReact", (ReactAug.Text))
            ' The animal-form attributes follow the same split: body, strength and quickness come
            ' from Value, and reaction comes from Text.
            writer.WriteElementString("animalBody", animalBodyNat.Value)
            writer.WriteElementString("animalStr", (animalStrNat.Value))
            writer.WriteElementString("animalQuick", (animalQuickNat.Value))
            writer.WriteElementString("animalReact", (animalReactNat.Text))
            writer.WriteElementString("magic", (magic.Text))
            writer.WriteElementString("adeptMagic", (adeptMagic.Text))
            writer.WriteElementString("initiateGrade", (initiateGrade.Text))
            writer.WriteElementString("essence", (essence.Text))
            writer.WriteElementString("essenceIndex", (essIndex.Text))
            writer.WriteElementString("bioIndex", (bioIndex.Text))
            ' Karma is reset on each save: good and total karma are written as 0, and the karma
            ' pool is written as 1 with none used.
            writer.WriteElementString("goodKarma", 0)
            writer.WriteElementString("karmaPool", 1)
            writer.WriteElementString("karmaPoolUsed", 0)
            writer.WriteElementString("totalKarma", 0)
            ' Each dice pool's size is taken from its display control, and its matching Used count
            ' is always written as 0. A saved character therefore starts with every pool full.
            writer.WriteElementString("combatPool", (CombatP.Text))
            writer.WriteElementString("combatPoolUsed", 0)
            writer.WriteElementString("animalCombatPool", (animalCombatP.Text))
            writer.WriteElementString("animalCombatPoolUsed", 0)
            writer.WriteElementString("spellPool", (SpellP.Text))
            writer.WriteElementString("spellPoolUsed", 0)
            writer.WriteElementString("astralPool", (AstralP.Text))
            writer.WriteElementString("astralPoolUsed", 0)
            writer.WriteElementString("controlPool", (ControlP.Text))
            writer.WriteElementString("controlPoolUsed", 0)
            writer.WriteElementString("deckingPool", (DeckingP.Text))
            writer.WriteElementString("deckingPoolUsed", 0)
            writer.WriteElementString("taskPool", (TaskP.Text))
            writer.WriteElementString("taskPoolUsed", 0)
            ' Stun, physical and overflow damage are always saved as 0, so damage taken during
            ' play is not kept in the file.
            writer.WriteElementString("stun", 0)
            writer.WriteElementString("physical", 0)
            writer.WriteElementString("overFlow", 0)
            'IMPORTANT: boolean checks ensure that the correct dice are being rolled in the 666 function
            writer.WriteElementString("bodyChecked", True)
            writer.WriteElementString("quickChecked", True)
            writer.WriteElementString("strChecked", True)
            writer.WriteElementString("charChecked", True)
            writer.WriteElementString("intelChecked", True)
            writer.WriteElementString("willChecked", True)
            writer.WriteElementString("reactChecked", True)
            writer.WriteElementString("initChecked", True)
            ' The player character is saved with every state flag False: not projecting, rigging,
            ' decking or in animal form. Spirits below are saved with projecting True instead.
            writer.WriteElementString("projecting", False)
            writer.WriteElementString("rigging", False)
            writer.WriteElementString("decking", False)
            writer.WriteElementString("idiot", False)
            writer.WriteElementString("editingPain", False)
            writer.WriteElementString("adrenalinPump", False)
            writer.WriteElementString("inAnimalForm", False)
            ' Nuyen comes from the selectedCredstickFunds member, not from a control on the form.
            writer.WriteElementString("nuyen", selectedCredstickFunds)
            '---------------------------- Credstick stuff ---------------------------------------------------------------
            If credstickDT2.Rows.Count = 0 Then
                writer.WriteStartElement("credstick", Nothing)
                writer.WriteElementString("type", "")
                writer.WriteElementString("nameAttached", "")
                writer.WriteElementString("funds", "")
                writer.WriteElementString("notes", "")
                writer.WriteEndElement()
                ' Flushing after every element pushes the buffered XML to the file as it goes. The
                ' document is only complete once the closing calls at the end have run.
                writer.Flush()
            Else
                ' Columns are read by position: 0 type, 1 nameAttached, 2 funds, 3 notes.
                ' Reordering the DataTable's columns would silently move values into the wrong
                ' elements. A DBNull cell cannot be turned into a String, so it throws here, and
                ' the Finally block closes the partial file.
                For Each credstickDR In credstickDT2.Rows
                    'REQUIRED: write values into XML file
                    writer.WriteStartElement("credstick", Nothing)
                    writer.WriteElementString("type", credstickDR(0))
                    writer.WriteElementString("nameAttached", credstickDR(1))
                    writer.WriteElementString("funds", credstickDR(2))
                    writer.WriteElementString("notes", credstickDR(3))
                    writer.WriteEndElement()
                    writer.Flush()
                Next
            End If
            '---------------------------- Edges & Flaws --------------------------------------------------------
            If edgesFlawsDT2.Rows.Count = 0 Then
                ' The placeholder edgeFlaw has the same four children as a real row, so a reader
                ' sees the same shape whether or not the list is empty.
                writer.WriteStartElement("edgeFlaw", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("rating", "")
                writer.WriteElementString("type", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
            Else
                ' Columns 0 to 3 map to name, rating, type and book, in that order.
                For Each edgesFlawsDR In edgesFlawsDT2.Rows
                    writer.WriteStartElement("edgeFlaw", Nothing)
                    writer.WriteElementString("name", edgesFlawsDR(0))
                    writer.WriteElementString("rating", edgesFlawsDR(1))
                    writer.WriteElementString("type", edgesFlawsDR(2))
                    writer.WriteElementString("book", edgesFlawsDR(3))
                    writer.WriteEndElement()
                    writer.Flush()
                Next
            End If
            '---------------------------------------- Contacts -------------------------------------------------------------
            If contactsDT2.Rows.Count = 0 Then
                writer.WriteStartElement("contact", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("rating", "")
                writer.WriteElementString("type", "")
                writer.WriteElementString("notes", "")
                writer.WriteEndElement()
                writer.Flush()
            Else
                ' Contacts are the first section whose notes are read from the grid rather than
                ' from the table row. x must therefore be reset here, and the grid must have at
                ' least as many rows as contactsDT2, in the same order.
                x = 0
                For Each contactsDR In contactsDT2.Rows
                    writer.WriteStartElement("contact", Nothing)
                    writer.WriteElementString("name", contactsDR(0))
                    writer.WriteElementString("rating", contactsDR(1))
                    writer.WriteElementString("type", contactsDR(2))
                    ' Reads the notes from cell 3 of grid row x rather than from contactsDR(3). An
                    ' edit made in the grid is saved through this cell. If the grid has fewer rows
                    ' than the table, Rows(x) throws.
                    writer.WriteElementString("notes", (contactsDataGrid.Rows(x).Cells(3).Value))
                    writer.WriteEndElement()
                    writer.Flush()
                    x += 1
                Next
            End If
            '---------------------------------------- Skills --------------------------------------------------------------
            If skillsDT2.Rows.Count = 0 Then
                writer.WriteStartElement("skill", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("type", "")
                writer.WriteElementString("level", "")
                writer.WriteElementString("linkAtt", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
            Else
                ' Skill columns 0 to 4 map to name, type, level, linkAtt and book.
                For Each skillsDR In skillsDT2.Rows
                    writer.WriteStartElement("skill", Nothing)
                    writer.WriteElementString("name", skillsDR(0))
                    writer.WriteElementString("type", skillsDR(1))
                    writer.WriteElementString("level", skillsDR(2))
                    writer.WriteElementString("linkAtt", skillsDR(3))
                    writer.WriteElementString("book", skillsDR(4))
                    writer.WriteEndElement()
                    writer.Flush()
                Next
            End If
            '------------------------------------- Cyberware --------------------------------------------------------------------
            If menuOne.cyberDT2.Rows.Count = 0 Then
                writer.WriteStartElement("cyber", Nothing)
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
            Else
                x = 0
                ' The loop variable is menuOne.cyberDR itself. Each iteration assigns menuOne's
                ' member, and after the loop it still holds the last cyberware row written.
                For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
                    writer.WriteStartElement("cyber", Nothing)
                    writer.WriteElementString("name", menuOne.cyberDR(0))
                    writer.WriteElementString("essence", menuOne.cyberDR(1))
                    writer.WriteElementString("rating", menuOne.cyberDR(2))
                    writer.WriteElementString("ECU", menuOne.cyberDR(3))
                    writer.WriteElementString("stress", menuOne.cyberDR(4))
                    writer.WriteElementString("cost", menuOne.cyberDR(5))
                    writer.WriteElementString("streetIndex", menuOne.cyberDR(6))
                    writer.WriteElementString("type", menuOne.cyberDR(7))
                    writer.WriteElementString("specialCost", menuOne.cyberDR(8))
                    ' Notes come from cell 9 of cyberDataGrid's row x, while every other cyber
                    ' field comes from the table row. So grid row x must be the same item as table
                    ' row x.
                    writer.WriteElementString("notes", (cyberDataGrid.Rows(x).Cells(9).Value))
                    ' Columns 10 to 14 continue by position after the notes column, which is
                    ' skipped in the table. Fifteen children are written for each cyber element,
                    ' the same count as the empty placeholder.
                    writer.WriteElementString("type2", (menuOne.cyberDR(10)))
                    writer.WriteElementString("inAnotherPiece", menuOne.cyberDR(11))
                    writer.WriteElementString("pieceItsIn", menuOne.cyberDR(12))
                    writer.WriteElementString("avail", (menuOne.cyberDR(13)))
                    writer.WriteElementString("book", menuOne.cyberDR(14))
                    writer.WriteEndElement()
                    writer.Flush()
                    x += 1
                Next
            End If
            '------------------------------------ Spells -------------------------------------------------------------------
            If spellsDT2.Rows.Count = 0 Then
                writer.WriteStartElement("spell", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("force", "")
                writer.WriteElementString("type", "")
                writer.WriteElementString("target", "")
                writer.WriteElementString("duration", "")
                writer.WriteElementString("drain", "")
                writer.WriteElementString("type2", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
            Else
                ' Spell columns 0 to 7 map to name, force, type, target, duration, drain, type2
                ' and book. The same eight children are used again for a spirit's spells, except
                ' that book is left empty there.
                For Each spellsDR In spellsDT2.Rows
                    writer.WriteStartElement("spell", Nothing)
                    writer.WriteElementString("name", spellsDR(0))
                    writer.WriteElementString("force", spellsDR(1))
                    writer.WriteElementString("type", spellsDR(2))
                    writer.WriteElementString("target", spellsDR(3))
                    writer.WriteElementString("duration", spellsDR(4))
                    writer.WriteElementString("drain", spellsDR(5))
                    writer.WriteElementString("type2", (spellsDR(6)))
                    writer.WriteElementString("book", (spellsDR(7)))
                    writer.WriteEndElement()
                    writer.Flush()
                Next
            End If
            '------------------------------------------ Powers -------------------------------------------------------
            If powersDT2.Rows.Count = 0 Then
                writer.WriteStartElement("power", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("level", "")
                writer.WriteElementString("cost", "")
                writer.WriteElementString("specialCost", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
            Else
                ' Power columns 0 to 4 map to name, level, cost, specialCost and book.
                For Each powersDR In powersDT2.Rows
                    writer.WriteStartElement("power", Nothing)
                    writer.WriteElementString("name", powersDR(0))
                    writer.WriteElementString("level", powersDR(1))
                    writer.WriteElementString("cost", powersDR(2))
                    writer.WriteElementString("specialCost", powersDR(3))
                    writer.WriteElementString("book", (powersDR(4)))
                    writer.WriteEndElement()
                    writer.Flush()
                Next
            End If
            '------------------------------------------- Geas -------------------------------------------------
            If geasDT2.Rows.Count = 0 Then
                writer.WriteStartElement("geas", Nothing)
                writer.WriteElementString("descript", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
            Else
                ' Each geas row contributes only its description in column 0 and its book in
                ' column 1.
                For Each geasaDR In geasDT2.Rows
                    writer.WriteStartElement("geas", Nothing)
                    writer.WriteElementString("descript", geasaDR(0))
                    writer.WriteElementString("book", (geasaDR(1)))
                    writer.WriteEndElement()
                    writer.Flush()
                Next
            End If
            '--------------------------------------------- Weapons -------------------------------------------------------------
            If menuOne.weaponsDT2.Rows.Count = 0 Then
                writer.WriteStartElement("weapon", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("conceal", "")
                writer.WriteElementString("strMin", "")
                writer.WriteElementString("reach", "")
                writer.WriteElementString("mode", "")
                writer.WriteElementString("damage", "")
                writer.WriteElementString("ammo", "")
                writer.WriteElementString("range", "")
                writer.WriteElementString("weight", "")
                writer.WriteElementString("notes", "")
                writer.WriteElementString("cost", "")
                writer.WriteElementString("streetIndex", "")
                writer.WriteElementString("type", "")
                writer.WriteElementString("specialCost", "")
                writer.WriteElementString("avail", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
            Else
                ' Reset so that WeaponsDataGrid row 0 pairs with the first weapon row. Without
                ' this, x would carry over the count from the cyberware loop.
                x = 0
                ' This assigns menuOne.weaponsDR. The spirit weapon loop below reuses the same
                ' member, so after the save it holds the last weapon written, which may be a
                ' spirit's weapon.
                For Each menuOne.weaponsDR In menuOne.weaponsDT2.Rows
                    writer.WriteStartElement("weapon", Nothing)
                    writer.WriteElementString("name", menuOne.weaponsDR(0))
                    writer.WriteElementString("conceal", menuOne.weaponsDR(1))
                    writer.WriteElementString("strMin", menuOne.weaponsDR(2))
                    writer.WriteElementString("reach", menuOne.weaponsDR(3))
                    writer.WriteElementString("mode", menuOne.weaponsDR(4))
                    writer.WriteElementString("damage", menuOne.weaponsDR(5))
                    writer.WriteElementString("ammo", menuOne.weaponsDR(6))
                    writer.WriteElementString("range", menuOne.weaponsDR(7))
                    writer.WriteElementString("weight", menuOne.weaponsDR(8))
                    'NOTES STUFF
                    writer.WriteElementString("notes", (WeaponsDataGrid.Rows(x).Cells(9).Value))
                    ' Table column 9 is skipped because the notes came from the grid. Columns 10
                    ' to 15 fill cost through book.
                    writer.WriteElementString("cost", menuOne.weaponsDR(10))
                    writer.WriteElementString("streetIndex", menuOne.weaponsDR(11))
                    writer.WriteElementString("type", menuOne.weaponsDR(12))
                    writer.WriteElementString("specialCost", (menuOne.weaponsDR(13)))
                    writer.WriteElementString("avail", (menuOne.weaponsDR(14)))
                    writer.WriteElementString("book", menuOne.weaponsDR(15))
                    writer.WriteEndElement()
                    writer.Flush()
                    x += 1
                Next
            End If
            '------------------------------------------------ Gear ---------------------------------------------------------
            If menuOne.gearDT2.Rows.Count = 0 Then
                writer.WriteStartElement("gear", Nothing)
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
            Else
                x = 0
                ' Gear notes come from gearDataGrid cell 7. Columns 8 to 10 then fill specialCost,
                ' avail and book.
                For Each menuOne.gearDR In menuOne.gearDT2.Rows
                    writer.WriteStartElement("gear", Nothing)
                    writer.WriteElementString("name", menuOne.gearDR(0))
                    writer.WriteElementString("conceal", menuOne.gearDR(1))
                    writer.WriteElementString("rating", menuOne.gearDR(2))
                    writer.WriteElementString("weight", menuOne.gearDR(3))
                    writer.WriteElementString("cost", menuOne.gearDR(4))
                    writer.WriteElementString("streetIndex", menuOne.gearDR(5))
                    writer.WriteElementString("type", menuOne.gearDR(6))
                    writer.WriteElementString("notes", (gearDataGrid.Rows(x).Cells(7).Value))
                    writer.WriteElementString("specialCost", menuOne.gearDR(8))
                    writer.WriteElementString("avail", menuOne.gearDR(9))
                    writer.WriteElementString("book", menuOne.gearDR(10))
                    writer.WriteEndElement()
                    writer.Flush()
                    x += 1
                Next
            End If
            '--------------------------------------------- Decks -------------------------------------------------------------
            If deckDT2.Rows.Count = 0 Then
                writer.WriteStartElement("deck", Nothing)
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
            Else
                x = 0
                ' Deck notes come from cyberdeckDataGrid cell 9, and the rest come from deckDR by
                ' position. x was reset just above so that it indexes the deck grid from its first
                ' row.
                For Each deckDR In deckDT2.Rows
                    writer.WriteStartElement("deck", Nothing)
                    writer.WriteElementString("name", deckDR(0))
                    writer.WriteElementString("rating", deckDR(1))
                    writer.WriteElementString("hardening", deckDR(2))
                    writer.WriteElementString("activemem", deckDR(3))
                    writer.WriteElementString("storagemem", deckDR(4))
                    writer.WriteElementString("iospeed", deckDR(5))
                    writer.WriteElementString("responseIncrease", deckDR(6))
                    writer.WriteElementString("cost", deckDR(7))
                    writer.WriteElementString("streetIndex", deckDR(8))
                    writer.WriteElementString("notes", (cyberdeckDataGrid.Rows(x).Cells(9).Value))
                    writer.WriteElementString("avail", deckDR(10))
                    writer.WriteElementString("book", deckDR(11))
                    writer.WriteEndElement()
                    writer.Flush()
                    x += 1
                Next
            End If
            '--------------------------------------------- Vehicles -------------------------------------------------------------
            If vehiclesDT2.Rows.Count = 0 Then
                writer.WriteStartElement("vehicle", Nothing)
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
            Else
                x = 0
                ' Vehicles have eighteen columns. Notes come from vehiclesDataGrid cell 15, while
                ' columns 0 to 14, 16 and 17 come from the table row.
                For Each vehiclesDR In vehiclesDT2.Rows
                    writer.WriteStartElement("vehicle", Nothing)
                    writer.WriteElementString("name", vehiclesDR(0))
                    writer.WriteElementString("handle", vehiclesDR(1))
                    writer.WriteElementString("speed", vehiclesDR(2))
                    writer.WriteElementString("accel", vehiclesDR(3))
                    writer.WriteElementString("body", vehiclesDR(4))
                    writer.WriteElementString("armor", vehiclesDR(5))
                    writer.WriteElementString("sig", vehiclesDR(6))
                    writer.WriteElementString("autonav", vehiclesDR(7))
                    writer.WriteElementString("pilot", vehiclesDR(8))
                    writer.WriteElementString("sensor", vehiclesDR(9))
                    writer.WriteElementString("cargo", vehiclesDR(10))
                    writer.WriteElementString("load", vehiclesDR(11))
                    writer.WriteElementString("cost", vehiclesDR(12))
                    writer.WriteElementString("streetIndex", vehiclesDR(13))
                    writer.WriteElementString("type", vehiclesDR(14))
                    writer.WriteElementString("notes", vehiclesDataGrid.Rows(x).Cells(15).Value)
                    writer.WriteElementString("avail", vehiclesDR(16))
                    writer.WriteElementString("book", vehiclesDR(17))
                    writer.WriteEndElement()
                    writer.Flush()
                    x += 1
                Next
            End If
#End Region
            ' Closes the character element. Anything written after this is a child of aCharacter,
            ' not of the character.
            writer.WriteEndElement()
            'REQUIRED: for ending the file
            writer.Flush()
            '---------------------------------------------------------------------------------------------------------
#Region "Spirits & Sprites"
            ' One spirit element is written for each row of spiritsDT2. Each one has the same
            ' child layout as the character element, so it can be read with the same shape.
            For Each spiritsDR In spiritsDT2.Rows
                Dim tempViewSpells As DataView
                Dim tempViewPowers As DataView
                Dim tempViewWeapons As DataView
                ' Each spirit gets its own views, which show no rows until a class row matches.
                tempViewSpells = New DataView(spiritsDS.Tables.Item("spell"), "1 = 0", "", DataViewRowState.CurrentRows)
                tempViewPowers = New DataView(spiritsDS.Tables.Item("power"), "1 = 0", "", DataViewRowState.CurrentRows)
                tempViewWeapons = New DataView(spiritsDS.Tables.Item("weapon"), "1 = 0", "", DataViewRowState.CurrentRows)
                Dim spiritDR As DataRow
                Dim spiritID As Integer = 0
                ' Every row of spiritsDT is checked, and the last one whose column 2 equals this
                ' spirit's column 1 wins. With no match, spiritID stays 0 and the spirit is
                ' written with no spells, powers or weapons.
                For Each spiritDR In spiritsDT.Rows
                    ' Under Option Strict Off, the two cells are compared as loosely typed values.
                    ' A spirit whose column 1 matches several rows of spiritsDT takes its id and
                    ' filters from the last of them.
                    If spiritDR(2) = spiritsDR(1) Then
                        ' spiritID is later used as a row position into spiritsDT to fetch notes.
                        ' This is the id value from column 0, not the index of the matching row.
                        spiritID = spiritDR(0)
                        tempViewSpells.RowFilter = "spirit_id = " & spiritDR(0).ToString
                        tempViewPowers.RowFilter = "spirit_id = " & spiritDR(0).ToString
                        tempViewWeapons.RowFilter = "spirit_id = " & spiritDR(0).ToString
                    End If
                Next
                writer.WriteStartElement("spirit", Nothing)

                ' The spirit's type and name are read by column name from its spiritsDT2 row. The
                ' person-only fields that follow are written empty.
                writer.WriteElementString("id", 0)
                writer.WriteElementString("type", spiritsDR("type"))
                writer.WriteElementString("name", spiritsDR("name"))
                writer.WriteElementString("realName", "")
                writer.WriteElementString("race", "")
                writer.WriteElementString("gender", "")
                writer.WriteElementString("age", "")
                writer.WriteElementString("magicType", "")
                writer.WriteElementString("descrip", "")

                ' Inside this loop, the local essence hides the form's essence control, which the
                ' character section read as essence.Text. The essence element written for a spirit
                ' is this computed Integer.
                Dim body, str, intel, will, charis, initDice, quick, react, init, essence As Integer
                body = 0
                str = 0
                intel = 0
                will = 0
                charis = 0
                initDice = 0
                quick = 0
                react = 0
                init = 0
                essence = 0
                Dim animalAttributes(1) As Integer
                Dim damageWithSynaptics As String = ""
                ' The type checks are separate If blocks, not ElseIf. A type that matches none of
                ' them leaves every attribute at 0 and the damage text empty, and the clamp below
                ' then raises only body, strength, quickness and reaction to 1. Example for an Air
                ' Elemental of Force 4: body 2, quick 28, str 1, intel, charis and will 4, react
                ' 6, essence 6.
                If spiritsDR("type") = "Air Elemental" Then
                    body = spiritsDR("Force") - 2
                    quick = (spiritsDR("Force") + 3) * 4
                    str = spiritsDR("Force") - 3
                    intel = spiritsDR("Force")
                    charis = spiritsDR("Force")
                    will = spiritsDR("Force")
                    react = spiritsDR("Force") + 2
                    essence = spiritsDR("Force") + 2

                End If
                ' Earth Elemental example with Force 3: body 7, quick (3 - 2) * 2 = 2, str 7,
                ' react 1, and weapon damage "7S".
                If spiritsDR("type") = "Earth Elemental" Then
                    body = spiritsDR("Force") + 4
                    quick = (spiritsDR("Force") - 2) * 2
                    str = spiritsDR("Force") + 4
                    intel = spiritsDR("Force")
                    charis = spiritsDR("Force")
                    will = spiritsDR("Force")
                    react = spiritsDR("Force") - 2
                    essence = spiritsDR("Force")
                    ' This damage text replaces the damage column of every weapon written for this
                    ' spirit. Types that never set it leave the weapons with empty damage.
                    damageWithSynaptics = (spiritsDR("Force") + 4).ToString & "S"
                End If
                If spiritsDR("type") = "Fire Elemental" Then
                    body = spiritsDR("Force") + 1
                    quick = (spiritsDR("Force") + 2) * 3
                    str = spiritsDR("Force") - 2
                    intel = spiritsDR("Force")
                    charis = spiritsDR("Force")
                    will = spiritsDR("Force")
                    react = spiritsDR("Force") + 1
                    essence = spiritsDR("Force")
                    ' damageWithSynaptics is a String, so the number is stored as text and then
                    ' compared with 1 as a number. Force 2 gives "0", which is below 1, so "1M" is
                    ' written. Force 5 gives "3", so "3M" is written.
                    damageWithSynaptics = spiritsDR("Force") - 2
                    If damageWithSynaptics < 1 Then
                        damageWithSynaptics = "1M"
                    Else : damageWithSynaptics = (spiritsDR("Force") - 2).ToString & "M"
                    End If

                End If
                ' Water Elemental example with Force 5: body 7, quick 10, str 5, react 6, and
                ' damage "5Ss".
                If spiritsDR("type") = "Water Elemental" Then
                    body = spiritsDR("Force") + 2
                    quick = spiritsDR("Force") * 2
                    str = spiritsDR("Force")
                    intel = spiritsDR("Force")
                    charis = spiritsDR("Force")
                    will = spiritsDR("Force")
                    react = spiritsDR("Force") + 1
                    essence = spiritsDR("Force")
                    damageWithSynaptics = spiritsDR("Force").ToString & "Ss"
                End If
                ' Field, City and Hearth spirits use the same numbers as a Fire Elemental. For
                ' example, Force 4 gives body 5, quick 18, str 2, react 5 and damage "2M".
                If spiritsDR("type") = "Field Spirit" Or spiritsDR("type") = "City Spirit" Or spiritsDR("type") = "Hearth Spirit" Then
                    body = spiritsDR("Force") + 1
                    quick = (spiritsDR("Force") + 2) * 3
                    str = spiritsDR("Force") - 2
                    intel = spiritsDR("Force")
                    charis = spiritsDR("Force")
                    will = spiritsDR("Force")
                    react = spiritsDR("Force") + 1
                    essence = spiritsDR("Force")
                    damageWithSynaptics = spiritsDR("Force") - 2
                    If damageWithSynaptics < 1 Then
                        damageWithSynaptics = "1M"
                    Else : damageWithSynaptics = (spiritsDR("Force") - 2).ToString & "M"
                    End If
                End If
                ' Desert, Forest, Mountain and Prairie spirits use the Earth Elemental numbers.
                ' Force 2 gives body 6, quick 0, str 6, react 0 and "6S". The clamp below then
                ' raises quick and react to 1.
                If spiritsDR("type") = "Desert Spirit" Or spiritsDR("type") = "Forest Spirit" Or spiritsDR("type") = "Mountain Spirit" Or spiritsDR("type") = "Prairie Spirit" Then
                    body = spiritsDR("Force") + 4
                    quick = (spiritsDR("Force") - 2) * 2
                    str = spiritsDR("Force") + 4
                    intel = spiritsDR("Force")
                    charis = spiritsDR("Force")
                    will = spiritsDR("Force")
                    react = spiritsDR("Force") - 2
                    essence = spiritsDR("Force")
                    damageWithSynaptics = (spiritsDR("Force") + 4).ToString & "S"
                End If
                ' Mist, Storm and Wind spirits have their reaction at Force - 1. The damage test
                ' uses Force - 3, while the text written uses Force - 2. Force 3 gives a test
                ' value of 0 and so "1Ms". Force 5 gives a test value of 2 and so "3Ms".
                If spiritsDR("type") = "Mist Spirit" Or spiritsDR("type") = "Storm Spirit" Or spiritsDR("type") = "Wind Spirit" Then
                    body = spiritsDR("Force") + 2
                    quick = spiritsDR("Force") * 2
                    str = spiritsDR("Force")
                    intel = spiritsDR("Force")
                    charis = spiritsDR("Force")
                    will = spiritsDR("Force")
                    react = spiritsDR("Force") - 1
                    essence = spiritsDR("Force")
                    damageWithSynaptics = spiritsDR("Force") - 3
                    If damageWithSynaptics < 1 Then
                        damageWithSynaptics = "1Ms"
                    Else : damageWithSynaptics = (spiritsDR("Force") - 2).ToString & "Ms"
                    End If
                End If
                ' Lake, River, Sea and Swamp spirits. For example, Force 2 gives body 0, quick 20,
                ' str -1, react 4 and damage "2Ss". The clamp then raises body and str to 1.
                If spiritsDR("type") = "Lake Spirit" Or spiritsDR("type") = "River Spirit" Or spiritsDR("type") = "Sea Spirit" Or spiritsDR("type") = "Swamp Spirit" Then
                    body = spiritsDR("Force") - 2
                    quick = (spiritsDR("Force") + 3) * 4
                    str = spiritsDR("Force") - 3
                    intel = spiritsDR("Force")
                    charis = spiritsDR("Force")
                    will = spiritsDR("Force")
                    react = spiritsDR("Force") + 2
                    essence = spiritsDR("Force")
                    damageWithSynaptics = spiritsDR("Force").ToString & "Ss"
                End If
                ' Only these four attributes are kept at a minimum of 1. Intelligence, willpower,
                ' charisma and essence can still be written as 0 or less when Force is low or the
                ' type is not recognised.
                If body < 1 Then body = 1
                If str < 1 Then str = 1
                If quick < 1 Then quick = 1
                If react < 1 Then react = 1

                ' Reads notes from the spiritsDT row at position spiritID. When no class row
                ' matched, spiritID is 0, so row 0's notes are used. An empty spiritsDT throws
                ' here.
                writer.WriteElementString("notes", spiritsDT.Rows(spiritID).Item("notes"))
                writer.WriteElementString("currentInit", 0)
                ' A spirit has no augmentation, so each augmented value is written equal to its
                ' base value.
                writer.WriteElementString("body", body)
                writer.WriteElementString("augBody", body)
                writer.WriteElementString("str", str)
                writer.WriteElementString("augStr", str)
                writer.WriteElementString("quick", quick)
                writer.WriteElementString("augQuick", quick)
                writer.WriteElementString("intel", intel)
                writer.WriteElementString("augIntel", intel)
                writer.WriteElementString("will", will)
                writer.WriteElementString("augWill", will)
                writer.WriteElementString("char", charis)
                writer.WriteElementString("augChar", charis)
                ' Every spirit is written with one initiative die, whatever its Force.
                writer.WriteElementString("initDice", "1")
                writer.WriteElementString("augInitDice", "1")
                writer.WriteElementString("react", react)
                writer.WriteElementString("augReact", react)
                ' animalBody carries the spirit's Force and animalStr carries its Services count.
                ' The other animal fields are left empty.
                writer.WriteElementString("animalBody", spiritsDR("Force"))
                writer.WriteElementString("animalStr", spiritsDR("Services"))
                writer.WriteElementString("animalQuick", "")
                writer.WriteElementString("animalReact", "")
                writer.WriteElementString("magic", "")
                writer.WriteElementString("adeptMagic", "")
                writer.WriteElementString("initiateGrade", "")
                writer.WriteElementString("essence", essence)
                ' The pools, karma and indexes that only apply to the character are written as
                ' empty text here, not 0. Damage tracks are the exception, written as 0 just
                ' below.
                writer.WriteElementString("essenceIndex", "")
                writer.WriteElementString("bioIndex", "")
                writer.WriteElementString("goodKarma", "")
                writer.WriteElementString("karmaPool", "")
                writer.WriteElementString("karmaPoolUsed", "")
                writer.WriteElementString("totalKarma", "")
                writer.WriteElementString("combatPool", "")
                writer.WriteElementString("combatPoolUsed", "")
                writer.WriteElementString("animalCombatPool", "")
                writer.WriteElementString("animalCombatPoolUsed", "")
                writer.WriteElementString("spellPool", "")
                writer.WriteElementString("spellPoolUsed", "")
                writer.WriteElementString("astralPool", "")
                writer.WriteElementString("astralPoolUsed", "")
                writer.WriteElementString("controlPool", "")
                writer.WriteElementString("controlPoolUsed", "")
                writer.WriteElementString("deckingPool", "")
                writer.WriteElementString("deckingPoolUsed", "")
                writer.WriteElementString("taskPool", "")
                writer.WriteElementString("taskPoolUsed", "")
                writer.WriteElementString("stun", 0)
                writer.WriteElementString("physical", 0)
                writer.WriteElementString("overFlow", 0)
                'IMPORTANT: boolean checks ensure that the correct dice are being rolled in the 666 function
                writer.WriteElementString("bodyChecked", True)
                writer.WriteElementString("quickChecked", True)
                writer.WriteElementString("strChecked", True)
                writer.WriteElementString("charChecked", True)
                writer.WriteElementString("intelChecked", True)
                writer.WriteElementString("willChecked", True)
                writer.WriteElementString("reactChecked", True)
                writer.WriteElementString("initChecked", True)
                ' Spirits are saved with projecting True, unlike the character, which is saved
                ' with False. The other state flags stay False.
                writer.WriteElementString("projecting", True)

                writer.WriteElementString("rigging", False)
                writer.WriteElementString("decking", False)
                writer.WriteElementString("idiot", False)
                writer.WriteElementString("editingPain", False)
                writer.WriteElementString("adrenalinPump", False)
                writer.WriteElementString("inAnimalForm", False)
                writer.WriteElementString("nuyen", "")

                ' A spirit has no credsticks, edges, contacts, skills, cyberware, geasa, gear,
                ' decks or vehicles. Each of these gets exactly one empty placeholder, matching
                ' the shape used for an empty character list.
                writer.WriteStartElement("credstick", Nothing)
                writer.WriteElementString("type", "")
                writer.WriteElementString("nameAttached", "")
                writer.WriteElementString("funds", "")
                writer.WriteElementString("notes", "")
                writer.WriteEndElement()
                writer.Flush()

                writer.WriteStartElement("edgeFlaw", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("rating", "")
                writer.WriteElementString("type", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
                ' This placeholder contact has a book child as well, which the character's contact
                ' elements do not have.
                writer.WriteStartElement("contact", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("rating", "")
                writer.WriteElementString("type", "")
                writer.WriteElementString("notes", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
                writer.WriteStartElement("skill", Nothing)
                writer.WriteElementString("name", "")
                writer.WriteElementString("type", "")
                writer.WriteElementString("level", "")
                writer.WriteElementString("linkAtt", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
                writer.WriteStartElement("cyber", Nothing)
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

                ' ToTable copies the rows the view currently shows into a new table. When no class
                ' matched, the "1 = 0" filter is still in place, so nothing is written, and unlike
                ' the character sections no placeholder is added.
                For Each spellsDR In tempViewSpells.ToTable().Rows
                    writer.WriteStartElement("spell", Nothing)
                    writer.WriteElementString("name", spellsDR(0))
                    writer.WriteElementString("force", spellsDR(1))
                    writer.WriteElementString("type", spellsDR(2))
                    writer.WriteElementString("target", spellsDR(3))
                    writer.WriteElementString("duration", spellsDR(4))
                    writer.WriteElementString("drain", spellsDR(5))
                    writer.WriteElementString("type2", (spellsDR(6)))
                    ' Spells and powers from the spirit tables are written with an empty book,
                    ' whatever those tables hold.
                    writer.WriteElementString("book", "")
                    writer.WriteEndElement()
                    writer.Flush()
                Next
                For Each powersDR In tempViewPowers.ToTable.Rows
                    writer.WriteStartElement("power", Nothing)
                    writer.WriteElementString("name", powersDR(0))
                    writer.WriteElementString("level", powersDR(1))
                    writer.WriteElementString("cost", powersDR(2))
                    writer.WriteElementString("specialCost", powersDR(3))
                    writer.WriteElementString("book", "")
                    writer.WriteEndElement()
                    writer.Flush()
                Next
                writer.WriteStartElement("geas", Nothing)
                writer.WriteElementString("descript", "")
                writer.WriteElementString("book", "")
                writer.WriteEndElement()
                writer.Flush()
                ' Once more the loop variable is menuOne.weaponsDR, overwriting menuOne's current
                ' weapon row with rows from the spirit weapon table. These weapons are not shown
                ' in a grid on this form, so their notes come straight from column 9.
                For Each menuOne.weaponsDR In tempViewWeapons.ToTable.Rows
                    writer.WriteStartElement("weapon", Nothing)
                    writer.WriteElementString("name", menuOne.weaponsDR(0))
                    writer.WriteElementString("conceal", menuOne.weaponsDR(1))
                    writer.WriteElementString("strMin", menuOne.weaponsDR(2))
                    writer.WriteElementString("reach", menuOne.weaponsDR(3))
                    writer.WriteElementString("mode", menuOne.weaponsDR(4))
                    ' The damage column from the spirit weapon table is ignored, and the value
                    ' derived from the spirit's type and Force is written instead.
                    writer.WriteElementString("damage", damageWithSynaptics)
                    writer.WriteElementString("ammo", menuOne.weaponsDR(6))
                    writer.WriteElementString("range", menuOne.weaponsDR(7))
                    writer.WriteElementString("weight", menuOne.weaponsDR(8))
                    'NOTES STUFF
                    writer.WriteElementString("notes", menuOne.weaponsDR(9))
                    writer.WriteElementString("cost", menuOne.weaponsDR(10))
                    writer.WriteElementString("streetIndex", menuOne.weaponsDR(11))
                    writer.WriteElementString("type", menuOne.weaponsDR(12))
                    writer.WriteElementString("specialCost", (menuOne.weaponsDR(13)))
                    writer.WriteElementString("avail", (menuOne.weaponsDR(14)))
                    writer.WriteElementString("book", menuOne.weaponsDR(15))
                    writer.WriteEndElement()
                    writer.Flush()
                Next
                writer.WriteStartElement("gear", Nothing)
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
                writer.WriteStartElement("deck", Nothing)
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
                writer.WriteStartElement("vehicle", Nothing)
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
                ' Closes this spirit's element. Its children must be balanced before this point,
                ' or the element would close the wrong level.
                writer.WriteEndElement()
                writer.Flush()
            Next
#End Region
            ' Closes the aCharacter root element, after the last spirit.
            writer.WriteEndElement()
            writer.Flush()
            '---------------------------------------------------------------------------------------------------------
            'REQUIRED: tell XML file to cloose the document
            writer.WriteEndDocument()
            'REQUIRED: tell XML file to close
            Finally
            ' Close flushes anything still buffered and releases the file. Because it is in
            ' Finally, the file is released even when a write throws.
            writer.Close()
            End Try
            ' Reached only when every write above completed, because an exception would have left
            ' the handler from the Finally block.
            MsgBox("Character successfully saved.", MsgBoxStyle.Information, "Woo-Hoo!")

            ' Both calls run only after the XML file has been closed. printCharacter receives the
            ' bare name, with an empty name already replaced by noName, rather than the full path.
            saveStuffJPF()
            printCharacter(filePath)
        End If
        ' Runs whether or not the save happened, so a stopHere set before this click affects only
        ' this one click.
        stopHere = False
    End Sub
#End Region
End Class
