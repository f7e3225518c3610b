' Part of the character updater form: writes the program's reference tables to one XML file,
' handles binding spirits, and toggles availability. saveStuffJPF turns each DataTable row into a
' child element of a single "stuff" root, in a fixed order of sections. The spirit handlers size a
' binding, pass it to spendSpellPoints and add or change the spirit row only if stopHere is still
' False after that call. Both handlers set spiritOrSpell to "Spirit" before spending and clear it
' and stopHere afterwards, so the flags do not carry into the next spend.
Imports System.Xml
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    Public Sub saveStuffJPF()
        Dim xWrite As XmlWriter
        ' The writer is created before Try, so if Create throws (for example, the folder is
        ' missing) there is nothing to close and Finally is never reached. An existing Stuff.jpf
        ' is overwritten, not appended to.
        xWrite = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Stuff.jpf")
        ' Finally closes the file even when a write throws partway through. A cell holding DBNull
        ' fails the implicit conversion to String with an InvalidCastException, and the file is
        ' then left with only the rows written so far.
        Try
        xWrite.WriteStartDocument()
        xWrite.WriteStartElement("stuff")
        ' XML comments only label the sections for a human reader. Every item element, whatever
        ' its kind, is a direct child of the "stuff" root.
        xWrite.WriteComment("SKILLS")

        ' Attributes are taken by column position, not by column name. If the columns of skillsDT
        ' are reordered, the values silently move to the wrong attribute names. The same holds for
        ' every table below.
        For Each skillsDR In skillsDT.Rows
            xWrite.WriteStartElement("skill")
            xWrite.WriteAttributeString("name", skillsDR(0))
            xWrite.WriteAttributeString("type", skillsDR(1))
            xWrite.WriteAttributeString("level", skillsDR(2))
            xWrite.WriteAttributeString("linkAtt", skillsDR(3))
            xWrite.WriteAttributeString("book", skillsDR(4))
            xWrite.WriteEndElement()
            ' Flushing after each element pushes finished rows to disk. If a later row throws, the
            ' earlier rows are already in the file.
            xWrite.Flush()
        Next

        xWrite.WriteComment("SPELLS")
        For Each spellsDR In spellsDT.Rows
            xWrite.WriteStartElement("spell")
            xWrite.WriteAttributeString("name", spellsDR(0))
            xWrite.WriteAttributeString("force", spellsDR(1))
            xWrite.WriteAttributeString("type", spellsDR(2))
            xWrite.WriteAttributeString("target", spellsDR(3))
            xWrite.WriteAttributeString("duration", spellsDR(4))
            xWrite.WriteAttributeString("drain", spellsDR(5))
            xWrite.WriteAttributeString("type2", spellsDR(6))
            xWrite.WriteAttributeString("book", spellsDR(7))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        xWrite.WriteComment("POWERS")
        For Each powersDR In powersDT.Rows
            xWrite.WriteStartElement("power")
            xWrite.WriteAttributeString("name", powersDR(0))
            xWrite.WriteAttributeString("level", powersDR(1))
            xWrite.WriteAttributeString("cost", powersDR(2))
            xWrite.WriteAttributeString("specialCost", powersDR(3))
            xWrite.WriteAttributeString("book", powersDR(4))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        xWrite.WriteComment("EDGES AND FLAWS")
        For Each edgesFlawsDR In edgesFlawsDT.Rows
            xWrite.WriteStartElement("edgeFlaw")
            xWrite.WriteAttributeString("name", edgesFlawsDR(0))
            xWrite.WriteAttributeString("rating", edgesFlawsDR(1))
            xWrite.WriteAttributeString("type", edgesFlawsDR(2))
            xWrite.WriteAttributeString("book", edgesFlawsDR(3))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        xWrite.WriteComment("WEAPONS")
        ' The loop variable is menuOne's weaponsDR member, not a local. Each pass overwrites that
        ' shared field, and after a non-empty table it still points at the last row. The gear and
        ' cyber loops do the same to menuOne.gearDR and menuOne.cyberDR.
        For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
            xWrite.WriteStartElement("weapon")
            xWrite.WriteAttributeString("name", menuOne.weaponsDR(0))
            xWrite.WriteAttributeString("conceal", menuOne.weaponsDR(1))
            xWrite.WriteAttributeString("strMin", menuOne.weaponsDR(2))
            xWrite.WriteAttributeString("reach", menuOne.weaponsDR(3))
            xWrite.WriteAttributeString("mode", menuOne.weaponsDR(4))
            xWrite.WriteAttributeString("damage", menuOne.weaponsDR(5))
            xWrite.WriteAttributeString("ammo", menuOne.weaponsDR(6))
            xWrite.WriteAttributeString("range", menuOne.weaponsDR(7))
            xWrite.WriteAttributeString("weight", menuOne.weaponsDR(8))
            xWrite.WriteAttributeString("notes", menuOne.weaponsDR(9))
            xWrite.WriteAttributeString("cost", menuOne.weaponsDR(10))
            xWrite.WriteAttributeString("streetIndex", menuOne.weaponsDR(11))
            xWrite.WriteAttributeString("type", menuOne.weaponsDR(12))
            xWrite.WriteAttributeString("specialCost", menuOne.weaponsDR(13))
            xWrite.WriteAttributeString("avail", menuOne.weaponsDR(14))
            xWrite.WriteAttributeString("book", menuOne.weaponsDR(15))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        xWrite.WriteComment("GEAR")
        For Each menuOne.gearDR In menuOne.gearDT.Rows
            xWrite.WriteStartElement("gear")
            xWrite.WriteAttributeString("name", menuOne.gearDR(0))
            xWrite.WriteAttributeString("conceal", menuOne.gearDR(1))
            xWrite.WriteAttributeString("rating", menuOne.gearDR(2))
            xWrite.WriteAttributeString("weight", menuOne.gearDR(3))
            xWrite.WriteAttributeString("cost", menuOne.gearDR(4))
            xWrite.WriteAttributeString("streetIndex", menuOne.gearDR(5))
            xWrite.WriteAttributeString("type", menuOne.gearDR(6))
            xWrite.WriteAttributeString("notes", menuOne.gearDR(7))
            xWrite.WriteAttributeString("specialCost", menuOne.gearDR(8))
            xWrite.WriteAttributeString("avail", menuOne.gearDR(9))
            xWrite.WriteAttributeString("book", menuOne.gearDR(10))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        xWrite.WriteComment("CYBERDECKS")
        For Each deckDR In deckDT.Rows
            xWrite.WriteStartElement("deck")
            xWrite.WriteAttributeString("name", deckDR(0))
            xWrite.WriteAttributeString("rating", deckDR(1))
            xWrite.WriteAttributeString("hardening", deckDR(2))
            xWrite.WriteAttributeString("activemem", deckDR(3))
            xWrite.WriteAttributeString("storagemem", deckDR(4))
            xWrite.WriteAttributeString("iospeed", deckDR(5))
            xWrite.WriteAttributeString("responseIncrease", deckDR(6))
            xWrite.WriteAttributeString("cost", deckDR(7))
            xWrite.WriteAttributeString("streetIndex", deckDR(8))
            xWrite.WriteAttributeString("notes", deckDR(9))
            xWrite.WriteAttributeString("avail", deckDR(10))
            xWrite.WriteAttributeString("book", deckDR(11))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        xWrite.WriteComment("CYBERWARE, BIOWARE AND NANOTECH")
        ' Rows 11 and 12 record whether the piece sits inside another piece and which one. They
        ' are written as plain strings with no check that the named piece exists.
        For Each menuOne.cyberDR In menuOne.cyberDT.Rows
            xWrite.WriteStartElement("cyber")
            xWrite.WriteAttributeString("name", menuOne.cyberDR(0))
            xWrite.WriteAttributeString("essence", menuOne.cyberDR(1))
            xWrite.WriteAttributeString("rating", menuOne.cyberDR(2))
            xWrite.WriteAttributeString("ECU", menuOne.cyberDR(3))
            xWrite.WriteAttributeString("stress", menuOne.cyberDR(4))
            xWrite.WriteAttributeString("cost", menuOne.cyberDR(5))
            xWrite.WriteAttributeString("streetIndex", menuOne.cyberDR(6))
            xWrite.WriteAttributeString("type", menuOne.cyberDR(7))
            xWrite.WriteAttributeString("specialCost", menuOne.cyberDR(8))
            xWrite.WriteAttributeString("notes", menuOne.cyberDR(9))
            xWrite.WriteAttributeString("type2", menuOne.cyberDR(10))
            xWrite.WriteAttributeString("inAnotherPiece", menuOne.cyberDR(11))
            xWrite.WriteAttributeString("pieceItsIn", menuOne.cyberDR(12))
            xWrite.WriteAttributeString("avail", menuOne.cyberDR(13))
            xWrite.WriteAttributeString("book", menuOne.cyberDR(14))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        xWrite.WriteComment("VEHICLES AND DRONES")
        For Each vehiclesDR In vehiclesDT.Rows
            xWrite.WriteStartElement("vehicle")
            xWrite.WriteAttributeString("name", vehiclesDR(0))
            xWrite.WriteAttributeString("handle", vehiclesDR(1))
            xWrite.WriteAttributeString("speed", vehiclesDR(2))
            xWrite.WriteAttributeString("accel", vehiclesDR(3))
            xWrite.WriteAttributeString("body", vehiclesDR(4))
            xWrite.WriteAttributeString("armor", vehiclesDR(5))
            xWrite.WriteAttributeString("sig", vehiclesDR(6))
            xWrite.WriteAttributeString("autonav", vehiclesDR(7))
            xWrite.WriteAttributeString("pilot", vehiclesDR(8))
            xWrite.WriteAttributeString("sensor", vehiclesDR(9))
            xWrite.WriteAttributeString("cargo", vehiclesDR(10))
            xWrite.WriteAttributeString("load", vehiclesDR(11))
            xWrite.WriteAttributeString("cost", vehiclesDR(12))
            xWrite.WriteAttributeString("streetIndex", vehiclesDR(13))
            xWrite.WriteAttributeString("type", vehiclesDR(14))
            xWrite.WriteAttributeString("notes", vehiclesDR(15))
            xWrite.WriteAttributeString("avail", vehiclesDR(16))
            xWrite.WriteAttributeString("book", vehiclesDR(17))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        xWrite.WriteComment("CYBERWEAPON STATS")
        ' The attribute layout is the same sixteen columns as the weapon section, so both tables
        ' must keep matching column orders.
        For Each cyberWeaponDR In cyberWeaponDT.Rows
            xWrite.WriteStartElement("cyberWeapon")
            xWrite.WriteAttributeString("name", cyberWeaponDR(0))
            xWrite.WriteAttributeString("conceal", cyberWeaponDR(1))
            xWrite.WriteAttributeString("strMin", cyberWeaponDR(2))
            xWrite.WriteAttributeString("reach", cyberWeaponDR(3))
            xWrite.WriteAttributeString("mode", cyberWeaponDR(4))
            xWrite.WriteAttributeString("damage", cyberWeaponDR(5))
            xWrite.WriteAttributeString("ammo", cyberWeaponDR(6))
            xWrite.WriteAttributeString("range", cyberWeaponDR(7))
            xWrite.WriteAttributeString("weight", cyberWeaponDR(8))
            xWrite.WriteAttributeString("notes", cyberWeaponDR(9))
            xWrite.WriteAttributeString("cost", cyberWeaponDR(10))
            xWrite.WriteAttributeString("streetIndex", cyberWeaponDR(11))
            xWrite.WriteAttributeString("type", cyberWeaponDR(12))
            xWrite.WriteAttributeString("specialCost", cyberWeaponDR(13))
            xWrite.WriteAttributeString("avail", cyberWeaponDR(14))
            xWrite.WriteAttributeString("book", cyberWeaponDR(15))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next
        ' The six security tables below share this one section comment and the same two-column
        ' layout (name, level). Only the element name tells a lock from a fence, wall, camera,
        ' camera layout or ward.
        xWrite.WriteComment("SECURITY SYSTEM STUFF")
        For Each securityDataRow In lockDT.Rows
            xWrite.WriteStartElement("lock")
            xWrite.WriteAttributeString("name", securityDataRow(0))
            xWrite.WriteAttributeString("level", securityDataRow(1))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        For Each securityDataRow In fenceDT.Rows
            xWrite.WriteStartElement("fence")
            xWrite.WriteAttributeString("name", securityDataRow(0))
            xWrite.WriteAttributeString("level", securityDataRow(1))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        For Each securityDataRow In wallDT.Rows
            xWrite.WriteStartElement("wall")
            xWrite.WriteAttributeString("name", securityDataRow(0))
            xWrite.WriteAttributeString("level", securityDataRow(1))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        For Each securityDataRow In cameraTypeDT.Rows
            xWrite.WriteStartElement("camera")
            xWrite.WriteAttributeString("name", securityDataRow(0))
            xWrite.WriteAttributeString("level", securityDataRow(1))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        For Each securityDataRow In cameraLayoutDT.Rows
            xWrite.WriteStartElement("cameraLayout")
            xWrite.WriteAttributeString("name", securityDataRow(0))
            xWrite.WriteAttributeString("level", securityDataRow(1))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        For Each securityDataRow In wardDT.Rows
            xWrite.WriteStartElement("ward")
            xWrite.WriteAttributeString("name", securityDataRow(0))
            xWrite.WriteAttributeString("level", securityDataRow(1))
            xWrite.WriteEndElement()
            xWrite.Flush()
        Next

        ' Closes the "stuff" root opened at the start, before the document is ended.
        xWrite.WriteEndElement()
        xWrite.Flush()
        xWrite.WriteEndDocument()
        Finally
        xWrite.Close()
        End Try
    End Sub

#Region "Spirit Handling"

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice in the combo box, not
    ''' when code sets the selection. The binding costs force plus two per service. For example,
    ''' force 4 with 3 services gives 4 + 3 * 2 = 10, passed with an old value of 0 because nothing
    ''' was bound before.
    ''' </summary>
    Private Sub spiritsComBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles spiritsComBox.SelectionChangeCommitted
        If getSpiritStats.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Only force 1 to 6 is accepted, and the check runs before any points are spent. A
            ' force of 7 or more shows the warning and changes nothing.
            If getSpiritStats.forceOfSpirit.Value < 7 Then
                Dim spiritLevel As Integer = CInt(getSpiritStats.forceOfSpirit.Value + getSpiritStats.numberOfServices.Value * 2)
                spiritOrSpell = "Spirit"
                Me.spendSpellPoints(spiritLevel, 0)

                ' A True stopHere after the spend means no row is added. The columns are spirit
                ' name, the spirit type chosen in the combo box, force, and number of services.
                ' Column 2 (force) is the one changeSpiritForce_Click later reads and rewrites.
                If stopHere = False Then
                    'Add the new spirit to the spirits dataTable
                    Dim newSpirit = spiritsDT2.NewRow
                    newSpirit(0) = getSpiritStats.nameOFSpirit.Text
                    newSpirit(1) = spiritsComBox.SelectedItem
                    newSpirit(2) = getSpiritStats.forceOfSpirit.Value
                    newSpirit(3) = getSpiritStats.numberOfServices.Value
                    spiritsDT2.Rows.Add(newSpirit)
                End If
            Else
                MsgBox("You cannot start the game with a spirit higher in force than 6.", MsgBoxStyle.Exclamation, "Warning")
            End If
        End If
        ' Runs on every path, including a cancelled dialog and a refused spend, so the next spell
        ' or spirit spend starts with clean flags.
        stopHere = False
        spiritOrSpell = ""
    End Sub

    ''' <summary>
    ''' The spirit twin of changeForce_Click. The binding's cost is force plus two points per
    ''' service; the services stay, so only the old and new force are passed.
    ''' </summary>
    Private Sub changeSpiritForce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles changeSpiritForce.Click
        ' A fresh dialog is created on each click and disposed at the end, so no value carries
        ' over from an earlier change.
        Dim changeForce As New changeANumber()
        Dim spiritRow As Integer

        ' With no selected cells there is no row to read, so the method warns and skips to the
        ' cleanup.
        If spiritsDataGrid.SelectedCells.Count.Equals(0) Then
            MsgBox("You have to select a spirit first", vbExclamation, "Warning")
        ElseIf spiritsDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
            ' Hands the spirit's current force (column 2) to menuOne.tempChangeHolder. It is
            ' cleared to Nothing at the end whichever branch runs.
            menuOne.tempChangeHolder = CInt(spiritsDataGrid.SelectedRows(0).Cells(2).Value)
            If changeForce.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' The selected row's index is used both to read the old force for the spend and to
                ' write the new force back.
                spiritRow = spiritsDataGrid.SelectedCells.Item(0).RowIndex
                If changeForce.howManyPoints.Value < 7 Then
                    spiritOrSpell = "Spirit"
                    ' Only new and old force are passed, so the services term cancels out. For
                    ' example, raising force 3 to 5 passes (5, 3) and charges just the 2-point
                    ' difference.
                    spendSpellPoints(changeForce.howManyPoints.Value, spiritsDataGrid.Rows(spiritRow).Cells(2).Value)
                    If Not stopHere Then
                        ' The grid cell is updated only if the spend was not refused, so points
                        ' and the shown force stay in step.
                        spiritsDataGrid.Rows(spiritRow).Cells(2).Value = changeForce.howManyPoints.Value
                    End If
                    ' The flags are reset here only, because the over-6 branch never calls
                    ' spendSpellPoints and leaves them untouched.
                    stopHere = False
                    spiritOrSpell = ""
                Else
                    MsgBox("You cannot start the game with a spirit higher in force than 6.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
        Else
            MsgBox("You have to select a spirit first", vbExclamation, "Warning")
        End If
        changeForce.Dispose()
        menuOne.tempChangeHolder = Nothing
    End Sub

#End Region

#Region "Availability Check"

    ''' <summary>
    ''' CheckedChanged also fires when code sets Checked, so the label and the availability flag
    ''' always follow the box's state, however it changed.
    ''' </summary>
    Private Sub availCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles availCheckBox.CheckedChanged
        If Not availCheckBox.Checked Then
            availCheckBox.Text = "Availability: OFF"
            availability = False
        Else
            availCheckBox.Text = "Availability: ON"
            availability = True
        End If
    End Sub

#End Region

End Class
