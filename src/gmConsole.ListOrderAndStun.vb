' Keeps the character list view ordered by initiative, and records stun and overflow damage for
' the selected character. Each list item holds an order number in column 1, a name in column 2, a
' zero-padded initiative in column 3 and the index of its charactersDT row in column 4. The up and
' down buttons and the stun boxes change column 3 and compare it with the neighbouring item. They
' then exchange the column-1 order numbers through swapDown or swapUp and resort the list on
' column 1. Damage values go straight into the charactersDT row chosen by PCNPCnum. Removing a
' character rewrites the characters file from charactersDT and then calls createCharactersDS.
Imports System.Xml
Imports System.Data
Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

#Region " drag drop "
    ''' <summary>
    ''' Reloads the down button's picture from the embedded downButton.jpg resource each time the
    ''' mouse is released over it.
    ''' </summary>
    Private Sub listviewdown_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listViewDown.MouseUp
        ' The resource name is the assembly namespace followed by the file name, and the stream is
        ' closed only after the copy below exists.
        Dim stream As System.IO.Stream = menuOne.exAssembly.GetManifestResourceStream(menuOne.myNamespace & ".downButton.jpg")
        Dim loaded As New Bitmap(stream)
        ' A Bitmap built straight from a stream needs that stream to stay open, so the image is
        ' copied into a separate Bitmap before the first one is disposed and the stream closed.
        Dim newIcon As New Bitmap(loaded)
        ' After this, newIcon is the only bitmap kept, and it no longer depends on the stream.
        loaded.Dispose()
        listViewDown.Image = newIcon
        stream.Close()
    End Sub

    ''' <summary>
    ''' Raises the selected character's initiative by one and, if it now beats the item above, moves
    ''' it up one slot.
    ''' </summary>
    Private Sub listViewUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listViewUp.Click
        Dim selectedItems As Integer = PCNPCListView.SelectedItems.Count
        If Not selectedItems.Equals(0) Then
            ' The text is turned into a number for the addition, so "07" becomes 8.
            PCNPCListView.SelectedItems(0).SubItems(3).Text = PCNPCListView.SelectedItems(0).SubItems(3).Text + 1
            ' Values below 10 get a leading zero so that the string comparisons below agree with
            ' numeric order; for example "09" sorts before "10", whereas "9" would sort after it.
            If PCNPCListView.SelectedItems(0).SubItems(3).Text < 10 Then
                PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" + PCNPCListView.SelectedItems(0).SubItems(3).Text
            End If
            'Move the PC/NPC to the position in the listview
            If PCNPCListView.SelectedItems(0).Index > 0 Then
                ' Only the item directly above is checked, so one click moves the character at
                ' most one slot.
                Dim swapIndex As Integer = PCNPCListView.SelectedItems(0).Index - 1
                ' Column 4 holds the charactersDT row index used to look up the tie-breaking
                ' stats.
                Dim selected As Integer = PCNPCListView.SelectedItems(0).SubItems(4).Text
                Dim swap As Integer = PCNPCListView.Items(swapIndex).SubItems(4).Text

                ' Both sides are strings here, so this is a text comparison that depends on the
                ' zero padding.
                If PCNPCListView.SelectedItems(0).SubItems(3).Text > PCNPCListView.Items(swapIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(swapIndex))
                ElseIf PCNPCListView.SelectedItems(0).SubItems(3).Text = PCNPCListView.Items(swapIndex).SubItems(3).Text Then
                    'If they are tied we have to break the tie
                    If charactersDT.Rows(selected).Item("augReact") = charactersDT.Rows(swap).Item("augReact") Then
                        ' With equal initiative the higher augReact wins, then the higher react,
                        ' and if both match chooseBetween2 decides; a result of 1 moves the
                        ' selected character up.
                        If charactersDT.Rows(selected).Item("react") = charactersDT.Rows(swap).Item("react") Then
                            Dim chooseSlower As Integer = chooseBetween2()
                            If chooseSlower = 1 Then
                                swapUp(PCNPCListView.SelectedItems(0), PCNPCListView.Items(swapIndex))
                            End If
                        ElseIf CInt(charactersDT.Rows(selected).Item("react")) > CInt(charactersDT.Rows(swap).Item("react")) Then
                            swapUp(PCNPCListView.SelectedItems(0), PCNPCListView.Items(swapIndex))
                        End If
                    ElseIf CInt(charactersDT.Rows(selected).Item("augReact")) > CInt(charactersDT.Rows(swap).Item("augReact")) Then
                        ' swapUp and swapDown both just exchange the two column-1 texts, so either
                        ' one gives the same reordering.
                        swapUp(PCNPCListView.SelectedItems(0), PCNPCListView.Items(swapIndex))
                    End If

                End If

                ' Assigning a sorter makes the list view sort at once by column 1; clearing it
                ' straight after stops later edits from re-sorting on their own.
                PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                PCNPCListView.ListViewItemSorter = Nothing
            End If
        Else
            MsgBox("You must first select a character to move.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Lowers the selected character's initiative by one, never below zero, and moves it down one
    ''' slot if it now trails the item beneath.
    ''' </summary>
    Private Sub listViewDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listViewDown.Click
        Dim selectedItems As Integer = PCNPCListView.SelectedItems.Count
        If Not selectedItems.Equals(0) Then
            ' A value of zero is left as it is, and a result of zero stays "0" without padding;
            ' for example "01" becomes "0" and "10" becomes "09".
            If PCNPCListView.SelectedItems(0).SubItems(3).Text > 0 Then
                PCNPCListView.SelectedItems(0).SubItems(3).Text = PCNPCListView.SelectedItems(0).SubItems(3).Text - 1
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < 10 And PCNPCListView.SelectedItems(0).SubItems(3).Text <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" + PCNPCListView.SelectedItems(0).SubItems(3).Text
                End If
            End If

            ' The last item has nothing below it, so only its initiative text changes.
            If PCNPCListView.SelectedItems(0).Index < PCNPCListView.Items.Count - 1 Then
                Dim swapIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                Dim selected As Integer = PCNPCListView.SelectedItems(0).SubItems(4).Text
                Dim swap As Integer = PCNPCListView.Items(swapIndex).SubItems(4).Text

                ' A text comparison that depends on the padding: a lower initiative than the item
                ' below moves the selected one down.
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(swapIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(swapIndex))
                ElseIf PCNPCListView.SelectedItems(0).SubItems(3).Text = PCNPCListView.Items(swapIndex).SubItems(3).Text Then
                    'If they are tied we have to break the tie
                    If (charactersDT.Rows(selected).Item("augReact")) = (charactersDT.Rows(swap).Item("augReact")) Then
                        ' Ties mirror the up button: a lower augReact, then a lower react, moves
                        ' the character down, and equal stats leave it to chooseBetween2.
                        If charactersDT.Rows(selected).Item("react") = charactersDT.Rows(swap).Item("react") Then
                            Dim chooseSlower As Integer = chooseBetween2()
                            If chooseSlower = 1 Then
                                swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(swapIndex))
                            End If
                        ElseIf CInt(charactersDT.Rows(selected).Item("react")) < CInt(charactersDT.Rows(swap).Item("react")) Then
                            swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(swapIndex))
                        End If
                    ElseIf CInt(charactersDT.Rows(selected).Item("augReact")) < CInt(charactersDT.Rows(swap).Item("augReact")) Then
                        swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(swapIndex))
                    End If

                End If

                ' Resorting on column 1 turns the exchanged order numbers into new positions in
                ' the list.
                PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                PCNPCListView.ListViewItemSorter = Nothing
            End If

        Else
            MsgBox("You must first select a character to move.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Removes the selected character from the list and rewrites the characters file from
    ''' charactersDT without it.
    ''' </summary>
    Private Sub RemoveNPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveNPC.Click
        If PCNPCListView.SelectedItems.Count <> 0 Then
            ' Column 2 holds the name, and rows are matched by name, so every row with that name
            ' is left out of the file.
            Dim removedNPC As String = PCNPCListView.SelectedItems(0).SubItems(2).Text
            PCNPCListView.Items.Remove(PCNPCListView.SelectedItems(0))
            ' The file under the application's base directory is overwritten, not appended to; the
            ' Try/Finally closes it even if writing a character fails.
            Dim writer As System.Xml.XmlWriter = _
                System.Xml.XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory + "Jackpoint Files\Characters\Characters.jpf")
            Try
            writer.WriteStartDocument()
            writer.WriteStartElement("characters")

            For Each charactersDR In charactersDT.Rows
                ' Each remaining row is written as a child of the characters root element by
                ' writeACharacter.
                If charactersDR.Item("name") <> removedNPC Then
                    writeACharacter(charactersDR, writer, charactersDS)
                End If
            Next
            writer.WriteEndElement()
            writer.Flush()
            writer.WriteEndDocument()
            Finally
            writer.Close()
            End Try
            ' Runs only after the writer is closed, so it sees the finished file.
            createCharactersDS()
        Else
            MsgBox("You must first select a character to remove.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Stores the overflow damage for the character in PCNPCnum and warns once it passes the limit
    ''' of body minus the essence penalty plus willToLive.
    ''' </summary>
    Private Sub OverFlowBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles OverFlowBox.ValueChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            ' A negative PCNPCnum means no row is chosen, so nothing is stored.
            If PCNPCnum >= 0 Then
                charactersDT.Rows(PCNPCnum).Item("overFlow") = OverFlowBox.Value
                Dim bioEssence As Integer = 0
                ' The two index texts are compared and then subtracted as numbers. For
                ' example, "2.5" and "1.2" give Floor(1.3) = 1.
                If Val(bioIndex.Text) > Val(essIndex.Text) Then
                    bioEssence = Math.Floor(bioIndex.Text - essIndex.Text)
                End If
                ' The maximum is one above the limit so the box can reach the first value that
                ' triggers the warning; for example, body 4, penalty 1 and willToLive 2 give a
                ' limit of 5 and a maximum of 6.
                OverFlowBox.Maximum = (charactersDT.Rows(PCNPCnum).Item("body") - bioEssence) + willToLive + 1
                ' Only a value strictly above the limit, 6 in that example, shows the message.
                If OverFlowBox.Value > (charactersDT.Rows(PCNPCnum).Item("body") - bioEssence) + willToLive Then
                    MsgBox(charactersDT.Rows(PCNPCnum).Item("name") + " is no longer of this world.  We will miss him.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub


    ''' <summary>
    ''' Exchanges the column-1 order texts of the two items; the parameters have no type, so the
    ''' calls are late-bound and expect list view items.
    ''' </summary>
    Public Sub swapDown(ByVal PCone, ByVal PCtwo)
        Dim tempTxt As String = PCone.SubItems(1).Text

        PCone.SubItems(1).Text = PCtwo.SubItems(1).Text

        PCtwo.SubItems(1).Text = tempTxt
    End Sub

    ''' <summary>
    ''' Makes the same exchange as swapDown, only holding the other item's text first.
    ''' </summary>
    Public Sub swapUp(ByVal PCone, ByVal PCtwo)
        Dim tempText As String = PCtwo.SubItems(1).Text

        PCtwo.SubItems(1).Text = PCone.SubItems(1).Text

        PCone.SubItems(1).Text = tempText
    End Sub

#Region " Stun Box Clicks "


    ''' <summary>
    ''' Checking the first stun box sets stun to 1 and costs one point of initiative; unchecking it
    ''' keeps stun at 1 if the second box is still checked and drops it to 0 otherwise.
    ''' </summary>
    Private Sub Stun1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun1.Click
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If Stun1.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 1
                Dim intElapsed As Integer = 0
                ' Initiative never falls below zero; for example "05" becomes "04", "01" becomes
                ' "0" and "0" stays "0".
                If PCNPCListView.SelectedItems(0).SubItems(3).Text > 0 Then
                    intElapsed = PCNPCListView.SelectedItems(0).SubItems(3).Text - 1
                    If intElapsed <= 0 Then
                        intElapsed = 0
                    End If
                Else
                    intElapsed = 0
                End If
                ' Padding keeps the initiative text two digits long for the string comparison used
                ' when moving the character.
                If intElapsed < 10 And intElapsed <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" + intElapsed.ToString
                Else
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = intElapsed
                End If
                ' Checks the adrenalin box only when painEditor is off and the character has an
                ' adrenal pump; these handlers never uncheck it.
                If painEditor = False Then
                    If hasAdrenalPump = True Then
                        If Not adrenalinCheckBox.Checked Then
                            adrenalinCheckBox.Checked = True
                        End If

                    End If
                End If

            ElseIf Stun2.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 1
            Else
                ' Unchecking does not give back the initiative lost when the box was checked.
                charactersDT.Rows(PCNPCnum).Item("stun") = 0
            End If

            ' The physical and stun levels stored in the row are passed on so the damage boxes can
            ' be set from them.
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))


            'Move the PC/NPC to the position in the listview
            If PCNPCListView.SelectedItems(0).SubItems(1).Text > 1 Then
                ' The neighbour is the item one index below, and this step is skipped when the
                ' column-1 order number is 1.
                Dim itemIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                ' After damage, a character whose initiative fell below the one behind moves down
                ' one slot per click. A larger drop needs further clicks.
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(itemIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(itemIndex))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
    ''' <summary>
    ''' Follows the first stun box at level 2: checking sets 2 and costs one initiative point, and
    ''' unchecking keeps 2 while the third box is checked and drops to 1 otherwise.
    ''' </summary>
    Private Sub Stun2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun2.Click

        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If Stun2.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 2
                Dim intElapsed As Integer = 0
                If PCNPCListView.SelectedItems(0).SubItems(3).Text > 0 Then
                    intElapsed = PCNPCListView.SelectedItems(0).SubItems(3).Text - 1
                    If intElapsed <= 0 Then
                        intElapsed = 0
                    End If
                Else
                    intElapsed = 0
                End If
                If intElapsed < 10 And intElapsed <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" + intElapsed.ToString
                Else
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = intElapsed
                End If
                If painEditor = False Then
                    If hasAdrenalPump = True Then
                        If Not adrenalinCheckBox.Checked Then
                            adrenalinCheckBox.Checked = True
                        End If

                    End If
                End If

            ElseIf Stun3.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 2
            Else
                charactersDT.Rows(PCNPCnum).Item("stun") = 1
            End If

            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))

            'Move the PC/NPC to the position in the listview
            If PCNPCListView.SelectedItems(0).SubItems(1).Text > 1 Then
                Dim itemIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                ' A text comparison with the item below; a lower initiative moves the character
                ' down one slot.
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(itemIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(itemIndex))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing

                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
    ''' <summary>
    ''' From the third box on, checking costs two initiative points; stun becomes 3, or on
    ''' unchecking stays 3 if box 4 is checked and otherwise falls to 2.
    ''' </summary>
    Private Sub Stun3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun3.Click
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If Stun3.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 3
                Dim intElapsed As Integer = 0
                If PCNPCListView.SelectedItems(0).SubItems(3).Text > 0 Then
                    ' For example, "12" becomes "10" and gets no padding, while "02" and "01" both
                    ' become "0".
                    intElapsed = PCNPCListView.SelectedItems(0).SubItems(3).Text - 2
                    If intElapsed <= 0 Then
                        intElapsed = 0
                    End If
                Else
                    intElapsed = 0
                End If
                If intElapsed < 10 And intElapsed <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" + intElapsed.ToString
                Else
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = intElapsed
                End If
                If painEditor = False Then
                    If hasAdrenalPump = True Then
                        If Not adrenalinCheckBox.Checked Then
                            adrenalinCheckBox.Checked = True
                        End If

                    End If
                End If

            ElseIf Stun4.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 3
            Else
                charactersDT.Rows(PCNPCnum).Item("stun") = 2
            End If

            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))

            'Move the PC/NPC to the position in the listview
            If PCNPCListView.SelectedItems(0).SubItems(1).Text > 1 Then
                Dim itemIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(itemIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(itemIndex))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' At level 4, checking sets 4 and costs two initiative points; unchecking keeps 4 while box 5
    ''' is checked and falls to 3 otherwise.
    ''' </summary>
    Private Sub Stun4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun4.Click
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If Stun4.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 4
                Dim intElapsed As Integer = 0
                If PCNPCListView.SelectedItems(0).SubItems(3).Text > 0 Then
                    intElapsed = PCNPCListView.SelectedItems(0).SubItems(3).Text - 2
                    If intElapsed <= 0 Then
                        intElapsed = 0
                    End If
                Else
                    intElapsed = 0
                End If
                If intElapsed < 10 And intElapsed <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" + intElapsed.ToString
                Else
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = intElapsed
                End If
                If painEditor = False Then
                    If hasAdrenalPump = True Then
                        If Not adrenalinCheckBox.Checked Then
                            adrenalinCheckBox.Checked = True
                        End If
                    End If
                End If

            ElseIf Stun5.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 4
            Else
                charactersDT.Rows(PCNPCnum).Item("stun") = 3
            End If

            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))

            'Move the PC/NPC to the position in the listview
            If PCNPCListView.SelectedItems(0).SubItems(1).Text > 1 Then
                Dim itemIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                ' Only the one item below is compared, so a character that fell behind several
                ' others needs further clicks to reach its place.
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(itemIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(itemIndex))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' At level 5, checking sets 5 and costs two initiative points; unchecking keeps 5 while box 6
    ''' is checked and falls to 4 otherwise.
    ''' </summary>
    Private Sub Stun5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun5.Click
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If Stun5.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 5
                Dim intElapsed As Integer = 0
                If PCNPCListView.SelectedItems(0).SubItems(3).Text > 0 Then
                    ' For example, "07" becomes "05" and "11" becomes "09".
                    intElapsed = PCNPCListView.SelectedItems(0).SubItems(3).Text - 2
                    If intElapsed <= 0 Then
                        intElapsed = 0
                    End If
                Else
                    intElapsed = 0
                End If
                If intElapsed < 10 And intElapsed <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" + intElapsed.ToString
                Else
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = intElapsed
                End If
                If painEditor = False Then
                    If hasAdrenalPump = True Then
                        If Not adrenalinCheckBox.Checked Then
                            adrenalinCheckBox.Checked = True
                        End If

                    End If
                End If

            ElseIf Stun6.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum).Item("stun") = 5
            Else
                charactersDT.Rows(PCNPCnum).Item("stun") = 4
            End If

            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))

            'Move the PC/NPC to the position in the listview
            If PCNPCListView.SelectedItems(0).SubItems(1).Text > 1 Then
                ' The neighbour is chosen by the item's position in the list, Index + 1, not by
                ' its column-1 order number.
                Dim itemIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(itemIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(itemIndex))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.DefaultButton1 Or MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

#End Region
End Class
