' Serializes one character record and everything that belongs to it into XML for a gmConsole form.
' A single method takes the character's DataRow and writes its flat fields as child elements. It
' then looks up each related table in the supplied DataSet by the row's id and writes one nested
' element per matching row. The caller supplies an XmlWriter already positioned where an element
' may start, and gets it back at the same depth once the closing character tag is written. Related
' tables are filtered through their shared DefaultView, so the last filter set here stays on each
' of those views afterwards.
Imports System.Xml

Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the character row, the open writer and the DataSet holding the related tables. The row
    ''' must expose every column named below plus an id column. The DataSet must contain all twelve
    ''' child tables named in the filters, since a missing table name returns Nothing and the
    ''' DefaultView access then throws. Values are passed as Object and converted to string by
    ''' Visual Basic's late conversion, so each value must be convertible to a string.
    ''' </summary>
    Public Sub writeACharacter(ByVal dataRow As DataRow, ByVal aWriter As XmlWriter, ByVal aDataSet As DataSet)
        ' Opens the wrapper element with no namespace URI; every element written below nests
        ' inside it until the matching WriteEndElement at the end of the method.
        aWriter.WriteStartElement("character", Nothing)
        ' The id element is written as the constant 0, not the row's id. The row's real id is used
        ' only below, to select the related rows, so it never appears in the output.
        aWriter.WriteElementString("id", 0)
        ' Scalar fields follow in a fixed order and each is looked up by column name. A renamed or
        ' missing column throws an ArgumentException here and leaves the character element
        ' unclosed.
        aWriter.WriteElementString("type", dataRow.Item("type"))
        aWriter.WriteElementString("name", dataRow.Item("name"))
        aWriter.WriteElementString("realName", dataRow.Item("realName"))
        aWriter.WriteElementString("race", dataRow.Item("race"))
        aWriter.WriteElementString("gender", dataRow.Item("gender"))
        aWriter.WriteElementString("age", dataRow.Item("age"))
        aWriter.WriteElementString("magicType", dataRow.Item("magicType"))
        aWriter.WriteElementString("descrip", dataRow.Item("descrip"))
        aWriter.WriteElementString("descripLength", dataRow.Item("descripLength"))
        aWriter.WriteElementString("notes", dataRow.Item("notes"))
        aWriter.WriteElementString("currentInit", dataRow.Item("currentInit"))

        ' Each base attribute is immediately followed by its aug counterpart, and the animal
        ' values come as a separate block after the initiative and reaction pairs. The emitted
        ' element order mirrors the line order exactly.
        aWriter.WriteElementString("body", dataRow.Item("body"))
        aWriter.WriteElementString("augBody", dataRow.Item("augBody"))
        aWriter.WriteElementString("str", dataRow.Item("str"))
        aWriter.WriteElementString("augStr", dataRow.Item("augStr"))
        aWriter.WriteElementString("quick", dataRow.Item("quick"))
        aWriter.WriteElementString("augQuick", dataRow.Item("augQuick"))
        aWriter.WriteElementString("intel", dataRow.Item("intel"))
        aWriter.WriteElementString("augIntel", dataRow.Item("augIntel"))
        aWriter.WriteElementString("will", dataRow.Item("will"))
        aWriter.WriteElementString("augWill", dataRow.Item("augWill"))
        aWriter.WriteElementString("char", dataRow.Item("char"))
        aWriter.WriteElementString("augChar", dataRow.Item("augChar"))
        aWriter.WriteElementString("initDice", dataRow.Item("initDice"))
        aWriter.WriteElementString("augInitDice", dataRow.Item("augInitDice"))
        aWriter.WriteElementString("react", dataRow.Item("react"))
        aWriter.WriteElementString("augReact", dataRow.Item("augReact"))
        aWriter.WriteElementString("animalBody", dataRow.Item("animalBody"))
        aWriter.WriteElementString("animalStr", dataRow.Item("animalStr"))
        aWriter.WriteElementString("animalQuick", dataRow.Item("animalQuick"))
        aWriter.WriteElementString("animalReact", dataRow.Item("animalReact"))

        ' Magic and essence values come next; essenceIndex and bioIndex are copied as stored, with
        ' no calculation during export.
        aWriter.WriteElementString("magic", dataRow.Item("magic"))
        aWriter.WriteElementString("adeptMagic", dataRow.Item("adeptMagic"))
        aWriter.WriteElementString("initiateGrade", dataRow.Item("initiateGrade"))
        aWriter.WriteElementString("essence", dataRow.Item("essence"))
        aWriter.WriteElementString("essenceIndex", dataRow.Item("essenceIndex"))
        aWriter.WriteElementString("bioIndex", dataRow.Item("bioIndex"))

        ' Each pool is written as a pair, with the used amount right after its total; nothing here
        ' checks that the used amount stays within the total.
        aWriter.WriteElementString("goodKarma", dataRow.Item("goodKarma"))
        aWriter.WriteElementString("karmaPool", dataRow.Item("karmaPool"))
        aWriter.WriteElementString("karmaPoolUsed", dataRow.Item("karmaPoolUsed"))
        aWriter.WriteElementString("totalKarma", dataRow.Item("totalKarma"))
        aWriter.WriteElementString("combatPool", dataRow.Item("combatPool"))
        aWriter.WriteElementString("combatPoolUsed", dataRow.Item("combatPoolUsed"))
        aWriter.WriteElementString("animalCombatPool", dataRow.Item("animalCombatPool"))
        aWriter.WriteElementString("animalCombatPoolUsed", dataRow.Item("animalCombatPoolUsed"))
        aWriter.WriteElementString("spellPool", dataRow.Item("spellPool"))
        aWriter.WriteElementString("spellPoolUsed", dataRow.Item("spellPoolUsed"))
        aWriter.WriteElementString("astralPool", dataRow.Item("astralPool"))
        aWriter.WriteElementString("astralPoolUsed", dataRow.Item("astralPoolUsed"))
        aWriter.WriteElementString("controlPool", dataRow.Item("controlPool"))
        aWriter.WriteElementString("controlPoolUsed", dataRow.Item("controlPoolUsed"))
        aWriter.WriteElementString("deckingPool", dataRow.Item("deckingPool"))
        aWriter.WriteElementString("deckingPoolUsed", dataRow.Item("deckingPoolUsed"))
        aWriter.WriteElementString("taskPool", dataRow.Item("taskPool"))
        aWriter.WriteElementString("taskPoolUsed", dataRow.Item("taskPoolUsed"))

        ' Damage tracks are copied straight from the row; no cap or overflow arithmetic is applied
        ' during export.
        aWriter.WriteElementString("stun", dataRow.Item("stun"))
        aWriter.WriteElementString("physical", dataRow.Item("physical"))
        aWriter.WriteElementString("overFlow", dataRow.Item("overFlow"))

        ' These flag columns go through the same string conversion, so a Boolean column comes out
        ' in its Visual Basic string form, for example True or False.
        aWriter.WriteElementString("bodyChecked", dataRow.Item("bodyChecked"))
        aWriter.WriteElementString("quickChecked", dataRow.Item("quickChecked"))
        aWriter.WriteElementString("strChecked", dataRow.Item("strChecked"))
        aWriter.WriteElementString("charChecked", dataRow.Item("charChecked"))
        aWriter.WriteElementString("intelChecked", dataRow.Item("intelChecked"))
        aWriter.WriteElementString("willChecked", dataRow.Item("willChecked"))
        aWriter.WriteElementString("reactChecked", dataRow.Item("reactChecked"))
        aWriter.WriteElementString("initChecked", dataRow.Item("initChecked"))
        aWriter.WriteElementString("projecting", dataRow.Item("projecting"))
        aWriter.WriteElementString("rigging", dataRow.Item("rigging"))
        aWriter.WriteElementString("decking", dataRow.Item("decking"))
        aWriter.WriteElementString("idiot", dataRow.Item("idiot"))
        aWriter.WriteElementString("editingPain", dataRow.Item("editingPain"))
        aWriter.WriteElementString("adrenalinPump", dataRow.Item("adrenalinPump"))
        aWriter.WriteElementString("inAnimalForm", dataRow.Item("inAnimalForm"))

        ' nuyen is the last scalar field; every element after it is a repeated child record.
        aWriter.WriteElementString("nuyen", dataRow.Item("nuyen"))


        ' DefaultView is the table's single shared view, so setting RowFilter here changes what
        ' any other user of that view sees. The filter also stays in place after this method
        ' returns, until the next call replaces it.
        Dim credstickFilter As DataView = aDataSet.Tables("credstick").DefaultView
        ' The filter is built by concatenating the id's text, so an id of 7 gives the expression
        ' character_id = 7. The id must render as a literal valid for the character_id column; an
        ' empty id leaves the expression incomplete and the assignment throws.
        credstickFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        ' ToTable copies the rows that pass the filter into a new table, so the loop works on a
        ' snapshot. When no row matches, the body never runs and no credstick element is written.
        For Each credstickDR As DataRow In credstickFilter.ToTable.Rows
            aWriter.WriteStartElement("credstick", Nothing)
            ' Child columns are read by position rather than by name, so the output depends on the
            ' table's column order: column 0 becomes type, column 1 nameAttached, and so on.
            ' Reordering columns silently swaps values between elements.
            aWriter.WriteElementString("type", credstickDR.Item(0))
            aWriter.WriteElementString("nameAttached", credstickDR.Item(1))
            aWriter.WriteElementString("funds", credstickDR.Item(2))
            aWriter.WriteElementString("notes", credstickDR.Item(3))
            aWriter.WriteEndElement()
            ' Flushing after each child record pushes what the writer has buffered to its
            ' underlying output; the character element itself is still open at this point.
            aWriter.Flush()
        Next
        ' Each following block repeats the credstick pattern for another table: filter the shared
        ' default view on character_id, snapshot the matches, then write one element per row from
        ' positional columns.
        Dim edgeFlawFilter As DataView = aDataSet.Tables("edgeFlaw").DefaultView
        edgeFlawFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each edgesFlawsDR As DataRow In edgeFlawFilter.ToTable.Rows
            aWriter.WriteStartElement("edgeFlaw", Nothing)
            aWriter.WriteElementString("name", edgesFlawsDR.Item(0))
            aWriter.WriteElementString("rating", edgesFlawsDR.Item(1))
            aWriter.WriteElementString("type", edgesFlawsDR.Item(2))
            aWriter.WriteElementString("book", edgesFlawsDR.Item(3))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Contacts share the name, rating and type element names with edge and flaw entries, so
        ' only the parent element name tells them apart. The fourth column is written as notes
        ' here but as book there.
        Dim contactFilter As DataView = aDataSet.Tables("contact").DefaultView
        contactFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each contactsDR As DataRow In contactFilter.ToTable.Rows
            aWriter.WriteStartElement("contact", Nothing)
            aWriter.WriteElementString("name", contactsDR.Item(0))
            aWriter.WriteElementString("rating", contactsDR.Item(1))
            aWriter.WriteElementString("type", contactsDR.Item(2))
            aWriter.WriteElementString("notes", contactsDR.Item(3))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Skills read five columns, with linkAtt taken from position 3 and book from position 4.
        Dim skillFilter As DataView = aDataSet.Tables("skill").DefaultView
        skillFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each skillsDR As DataRow In skillFilter.ToTable.Rows
            aWriter.WriteStartElement("skill", Nothing)
            aWriter.WriteElementString("name", skillsDR.Item(0))
            aWriter.WriteElementString("type", skillsDR.Item(1))
            aWriter.WriteElementString("level", skillsDR.Item(2))
            aWriter.WriteElementString("linkAtt", skillsDR.Item(3))
            aWriter.WriteElementString("book", skillsDR.Item(4))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Cyber rows read positions 0 through 14, so the table needs at least fifteen columns or
        ' the positional read throws an IndexOutOfRangeException.
        Dim cyberFilter As DataView = aDataSet.Tables("cyber").DefaultView
        cyberFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each cyberDR As DataRow In cyberFilter.ToTable.Rows
            aWriter.WriteStartElement("cyber", Nothing)
            aWriter.WriteElementString("name", cyberDR.Item(0))
            aWriter.WriteElementString("essence", cyberDR.Item(1))
            aWriter.WriteElementString("rating", cyberDR.Item(2))
            aWriter.WriteElementString("ECU", cyberDR.Item(3))
            aWriter.WriteElementString("stress", cyberDR.Item(4))
            aWriter.WriteElementString("cost", cyberDR.Item(5))
            aWriter.WriteElementString("streetIndex", cyberDR.Item(6))
            aWriter.WriteElementString("type", cyberDR.Item(7))
            aWriter.WriteElementString("specialCost", cyberDR.Item(8))
            aWriter.WriteElementString("notes", cyberDR.Item(9))
            ' type2 is a second type column written alongside type from position 7. inAnotherPiece
            ' and pieceItsIn are copied as stored, with no check that the named piece exists.
            aWriter.WriteElementString("type2", cyberDR.Item(10))
            aWriter.WriteElementString("inAnotherPiece", cyberDR.Item(11))
            aWriter.WriteElementString("pieceItsIn", cyberDR.Item(12))
            aWriter.WriteElementString("avail", cyberDR.Item(13))
            aWriter.WriteElementString("book", cyberDR.Item(14))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Spells write eight positional columns; force, duration and drain are copied as stored
        ' without evaluation.
        Dim spellFilter As DataView = aDataSet.Tables("spell").DefaultView
        spellFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each spellsDR As DataRow In spellFilter.ToTable.Rows
            aWriter.WriteStartElement("spell", Nothing)
            aWriter.WriteElementString("name", spellsDR.Item(0))
            aWriter.WriteElementString("force", spellsDR.Item(1))
            aWriter.WriteElementString("type", spellsDR.Item(2))
            aWriter.WriteElementString("target", spellsDR.Item(3))
            aWriter.WriteElementString("duration", spellsDR.Item(4))
            aWriter.WriteElementString("drain", spellsDR.Item(5))
            aWriter.WriteElementString("type2", spellsDR.Item(6))
            aWriter.WriteElementString("book", spellsDR.Item(7))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Powers read five columns, with cost and specialCost kept as separate elements from
        ' positions 2 and 3.
        Dim powerFilter As DataView = aDataSet.Tables("power").DefaultView
        powerFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each powersDR As DataRow In powerFilter.ToTable.Rows
            aWriter.WriteStartElement("power", Nothing)
            aWriter.WriteElementString("name", powersDR.Item(0))
            aWriter.WriteElementString("level", powersDR.Item(1))
            aWriter.WriteElementString("cost", powersDR.Item(2))
            aWriter.WriteElementString("specialCost", powersDR.Item(3))
            aWriter.WriteElementString("book", powersDR.Item(4))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Each geas row carries only two columns, descript and book.
        Dim geasaFilter As DataView = aDataSet.Tables("geas").DefaultView
        geasaFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each geasaDR As DataRow In geasaFilter.ToTable.Rows
            aWriter.WriteStartElement("geas", Nothing)
            aWriter.WriteElementString("descript", geasaDR.Item(0))
            aWriter.WriteElementString("book", geasaDR.Item(1))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Weapon rows need sixteen columns, positions 0 through 15, with book always last.
        Dim weaponFilter As DataView = aDataSet.Tables("weapon").DefaultView
        weaponFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each weaponDR As DataRow In weaponFilter.ToTable.Rows
            aWriter.WriteStartElement("weapon", Nothing)
            aWriter.WriteElementString("name", weaponDR.Item(0))
            aWriter.WriteElementString("conceal", weaponDR.Item(1))
            aWriter.WriteElementString("strMin", weaponDR.Item(2))
            aWriter.WriteElementString("reach", weaponDR.Item(3))
            aWriter.WriteElementString("mode", weaponDR.Item(4))
            aWriter.WriteElementString("damage", weaponDR.Item(5))
            aWriter.WriteElementString("ammo", weaponDR.Item(6))
            aWriter.WriteElementString("range", weaponDR.Item(7))
            aWriter.WriteElementString("weight", weaponDR.Item(8))
            aWriter.WriteElementString("notes", weaponDR.Item(9))
            aWriter.WriteElementString("cost", weaponDR.Item(10))
            aWriter.WriteElementString("streetIndex", weaponDR.Item(11))
            aWriter.WriteElementString("type", weaponDR.Item(12))
            aWriter.WriteElementString("specialCost", weaponDR.Item(13))
            aWriter.WriteElementString("avail", weaponDR.Item(14))
            aWriter.WriteElementString("book", weaponDR.Item(15))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Gear writes notes before specialCost from its own positions. Each table's column mapping
        ' is independent, so the same element name can sit at a different index in each block.
        Dim gearFilter As DataView = aDataSet.Tables("gear").DefaultView
        gearFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each gearDR As DataRow In gearFilter.ToTable.Rows
            aWriter.WriteStartElement("gear", Nothing)
            aWriter.WriteElementString("name", gearDR.Item(0))
            aWriter.WriteElementString("conceal", gearDR.Item(1))
            aWriter.WriteElementString("rating", gearDR.Item(2))
            aWriter.WriteElementString("weight", gearDR.Item(3))
            aWriter.WriteElementString("cost", gearDR.Item(4))
            aWriter.WriteElementString("streetIndex", gearDR.Item(5))
            aWriter.WriteElementString("type", gearDR.Item(6))
            aWriter.WriteElementString("notes", gearDR.Item(7))
            aWriter.WriteElementString("specialCost", gearDR.Item(8))
            aWriter.WriteElementString("avail", gearDR.Item(9))
            aWriter.WriteElementString("book", gearDR.Item(10))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Deck rows read twelve positional columns, from name at 0 to book at 11.
        Dim deckFilter As DataView = aDataSet.Tables("deck").DefaultView
        deckFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each deckDR As DataRow In deckFilter.ToTable.Rows
            aWriter.WriteStartElement("deck", Nothing)
            aWriter.WriteElementString("name", deckDR.Item(0))
            aWriter.WriteElementString("rating", deckDR.Item(1))
            aWriter.WriteElementString("hardening", deckDR.Item(2))
            aWriter.WriteElementString("activemem", deckDR.Item(3))
            aWriter.WriteElementString("storagemem", deckDR.Item(4))
            aWriter.WriteElementString("iospeed", deckDR.Item(5))
            aWriter.WriteElementString("responseIncrease", deckDR.Item(6))
            aWriter.WriteElementString("cost", deckDR.Item(7))
            aWriter.WriteElementString("streetIndex", deckDR.Item(8))
            aWriter.WriteElementString("notes", deckDR.Item(9))
            aWriter.WriteElementString("avail", deckDR.Item(10))
            aWriter.WriteElementString("book", deckDR.Item(11))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Vehicles are the widest child table, with eighteen positional columns from 0 to 17, and
        ' theirs is the last block written before the character element closes.
        Dim vehicleFilter As DataView = aDataSet.Tables("vehicle").DefaultView
        vehicleFilter.RowFilter = "character_id = " & dataRow.Item("id").ToString
        For Each vehiclesDR As DataRow In vehicleFilter.ToTable.Rows
            aWriter.WriteStartElement("vehicle", Nothing)
            aWriter.WriteElementString("name", vehiclesDR.Item(0))
            aWriter.WriteElementString("handle", vehiclesDR.Item(1))
            aWriter.WriteElementString("speed", vehiclesDR.Item(2))
            aWriter.WriteElementString("accel", vehiclesDR.Item(3))
            aWriter.WriteElementString("body", vehiclesDR.Item(4))
            aWriter.WriteElementString("armor", vehiclesDR.Item(5))
            aWriter.WriteElementString("sig", vehiclesDR.Item(6))
            aWriter.WriteElementString("autonav", vehiclesDR.Item(7))
            aWriter.WriteElementString("pilot", vehiclesDR.Item(8))
            aWriter.WriteElementString("sensor", vehiclesDR.Item(9))
            aWriter.WriteElementString("cargo", vehiclesDR.Item(10))
            aWriter.WriteElementString("load", vehiclesDR.Item(11))
            aWriter.WriteElementString("cost", vehiclesDR.Item(12))
            aWriter.WriteElementString("streetIndex", vehiclesDR.Item(13))
            aWriter.WriteElementString("type", vehiclesDR.Item(14))
            aWriter.WriteElementString("notes", vehiclesDR.Item(15))
            aWriter.WriteElementString("avail", vehiclesDR.Item(16))
            aWriter.WriteElementString("book", vehiclesDR.Item(17))
            aWriter.WriteEndElement()
            aWriter.Flush()
        Next
        ' Closes the character element opened at the top, returning the writer to the depth the
        ' caller handed in, so the caller can write another character or close its own parent.
        aWriter.WriteEndElement()
        ' The final flush makes the complete character element available in the underlying output
        ' before control returns.
        aWriter.Flush()
    End Sub

End Class
