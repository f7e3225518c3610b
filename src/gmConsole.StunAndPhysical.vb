Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

#Region "Designer"
#End Region

#Region "Actions - Stun"
    ''' <summary>
    ''' Records stun level 6 for the selected character. With AutoCheck on, the box has already
    ''' toggled when Click fires, so CheckState is the state the user just set. Only the first
    ''' selected item is read, even when several are selected.
    ''' </summary>
    Private Sub Stun6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun6.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Stun6.CheckState = CheckState.Checked Then 'and the box is checked
                ' charactersDT is indexed by PCNPCnum, not by the list selection. PCNPCnum must
                ' already hold the row of the selected character, or the damage lands on another
                ' row.
                charactersDT.Rows(PCNPCnum).Item("stun") = 6 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                ' Column 3 must hold numeric text or CDbl throws. A pain of zero or less stays 0.
                ' Otherwise, ticking a stun box lowers it by 3, floored at 0.
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 3
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                ' Example: a shown pain of "12" less 3 gives 9, written "09". A pain of 15 less 3
                ' gives 12, written "12". A result of 0 is written as a plain "0".
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                ' This path only ever ticks the pump box and never clears it. In the pain editor
                ' the pump box is left untouched.
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing this box keeps stun at 6 while Stun7 is still ticked, and otherwise
                ' drops it to 5, one below this box. The shown pain is left as it is, so clearing
                ' a box never raises it.
                If Stun7.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("stun") = 6
                Else : charactersDT.Rows(PCNPCnum).Item("stun") = 5
                End If
            End If
            ' Called after the new level is stored so it receives the updated physical and stun
            ' values.
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))

            ' Pin sorting only runs when column 1 of the selected item is above 1. Only the item
            ' directly behind is compared, so one click moves the item past at most that neighbour
            ' before the full sort.
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                ' The test compares the column 3 text as strings, not numbers, so it only orders
                ' like numbers while every pain has the same width. The zero prefix keeps values
                ' under 10 at two characters, and a bare "0" still sorts before every two-digit
                ' value.
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    ' Assigning a comparer to ListViewItemSorter sorts the whole list at once by
                    ' column 1. Clearing it straight after keeps that order but stops the list
                    ' re-sorting itself on every later item change.
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Stun6, recording level 7.
    ''' </summary>
    Private Sub Stun7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun7.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Stun7.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("stun") = 7 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 3
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing keeps stun at 7 while Stun8 is ticked, and otherwise drops it to 6.
                If Stun8.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("stun") = 7
                Else : charactersDT.Rows(PCNPCnum).Item("stun") = 6
                End If
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Stun6, recording level 8.
    ''' </summary>
    Private Sub Stun8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun8.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Stun8.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("stun") = 8 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 3
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing keeps stun at 8 while Stun9 is ticked, and otherwise drops it to 7.
                If Stun9.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("stun") = 8
                Else : charactersDT.Rows(PCNPCnum).Item("stun") = 7
                End If
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Stun6, recording level 9.
    ''' </summary>
    Private Sub Stun9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun9.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Stun9.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("stun") = 9 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 3
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing keeps stun at 9 while Stun10 is ticked, and otherwise drops it to 8.
                If Stun10.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("stun") = 9
                Else : charactersDT.Rows(PCNPCnum).Item("stun") = 8
                End If
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' The last stun box differs from the others. It has no pain step and no pin sorting, and
    ''' outside the pain editor it zeroes the list entry instead.
    ''' </summary>
    Private Sub Stun10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Stun10.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Stun10.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("stun") = 10 ' set the damage value for the selected listitem's character to 
                If painEditor = False Then
                    ' Column 1 and the pain are set to 0 and the item is unticked. The sort by
                    ' column 1 then runs straight away, because the pin sorting used by the other
                    ' boxes is skipped here.
                    PCNPCListView.SelectedItems.Item(0).SubItems(1).Text = 0
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = 0
                    PCNPCListView.SelectedItems.Item(0).Checked = False
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' There is no box above 10, so clearing it always falls back to 9. Columns 1 and 3
                ' and the item's tick, zeroed when the box was ticked, are not restored.
                charactersDT.Rows(PCNPCnum).Item("stun") = 9
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
#End Region

#Region "Actions - Physical"
    ''' <summary>
    ''' Records physical level 1 for the selected character, with the same selection, pump and
    ''' sorting steps as the stun boxes.
    ''' </summary>
    Private Sub Physical1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical1.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Physical1.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("physical") = 1 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    ' Physical boxes 1 and 2 lower pain by 1, floored at 0. Example: "03" becomes
                    ' "02", and "01" becomes "0".
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 1
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing this box with Physical2 unticked is the only path shown that sets
                ' physical back to 0.
                If Physical2.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("physical") = 1
                Else : charactersDT.Rows(PCNPCnum).Item("physical") = 0
                End If
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Physical1, recording level 2.
    ''' </summary>
    Private Sub Physical2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical2.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Physical2.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("physical") = 2 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 1
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing keeps physical at 2 while Physical3 is ticked, and otherwise drops it
                ' to 1.
                If Physical3.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("physical") = 2
                Else : charactersDT.Rows(PCNPCnum).Item("physical") = 1
                End If
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Physical1, recording level 3.
    ''' </summary>
    Private Sub Physical3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical3.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Physical3.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("physical") = 3 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    ' Physical boxes 3 to 5 lower pain by 2, floored at 0. Example: "10" becomes
                    ' "08", and "02" becomes "0".
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 2
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing keeps physical at 3 while Physical4 is ticked, and otherwise drops it
                ' to 2.
                If Physical4.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("physical") = 3
                Else : charactersDT.Rows(PCNPCnum).Item("physical") = 2
                End If
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Physical1, recording level 4.
    ''' </summary>
    Private Sub Physical4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical4.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Physical4.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("physical") = 4 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 2
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing keeps physical at 4 while Physical5 is ticked, and otherwise drops it
                ' to 3.
                If Physical5.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("physical") = 4
                Else : charactersDT.Rows(PCNPCnum).Item("physical") = 3
                End If
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Physical1, recording level 5.
    ''' </summary>
    Private Sub Physical5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical5.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Physical5.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("physical") = 5 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 2
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing keeps physical at 5 while Physical6 is ticked, and otherwise drops it
                ' to 4.
                If Physical6.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("physical") = 5
                Else : charactersDT.Rows(PCNPCnum).Item("physical") = 4
                End If
            End If
            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as Physical1, recording level 6.
    ''' </summary>
    Private Sub Physical6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical6.Click
        Dim selectedcount As Integer = PCNPCListView.SelectedItems.Count() 'get amount of selected characters
        If Not selectedcount.Equals(0) Then 'if there is one selected.
            If Physical6.CheckState = CheckState.Checked Then 'and the box is checked
                charactersDT.Rows(PCNPCnum).Item("physical") = 6 ' set the damage value for the selected listitem's character to 
                Dim pain As Integer = 0 ' place holder variable
                If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) > 0 Then
                    ' Physical6 lowers pain by 3, the same step as the stun boxes. Example: "15"
                    ' becomes "12".
                    pain = CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(3).Text) - 3
                    If pain <= 0 Then ' so don't go below 0
                        pain = 0
                    End If
                Else : pain = 0
                End If
                If pain < 10 And pain <> 0 Then
                    PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = "0" + pain.ToString 'zero prefix non zero pains less than 10.
                Else : PCNPCListView.SelectedItems.Item(0).SubItems(3).Text = pain
                End If
                If painEditor = False Then ' don't want to check the pha if we are in the pain editor
                    If hasAdrenalPump = True Then ' if they got a pha, turn it on.
                        If adrenalinCheckBox.Checked = False Then adrenalinCheckBox.Checked = True
                    End If
                End If
            Else ' if we uncheck it we've already made sure it is checked, so we just uncheck it. Set the charactersDT to the next lowest damage box level
                ' Clearing keeps physical at 6 while Physical7 is ticked, and otherwise drops it
                ' to 5.
                If Physical7.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum).Item("physical") = 6
                Else : charactersDT.Rows(PCNPCnum).Item("physical") = 5
                End If
            End If

            checkDamageBoxes(charactersDT.Rows(PCNPCnum).Item("physical"), charactersDT.Rows(PCNPCnum).Item("stun"))
            If CDbl(PCNPCListView.SelectedItems.Item(0).SubItems(1).Text) > 1 Then
                'Pin sorting, check if the index item ahead of the selected item (is below) if so then re sort
                Dim index As Integer = PCNPCListView.SelectedItems.Item(0).Index() + 1
                If index >= 0 AndAlso PCNPCListView.SelectedItems.Item(0).SubItems(3).Text < PCNPCListView.Items.Item(index).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems.Item(0), PCNPCListView.Items.Item(index))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else : MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If

    End Sub
#End Region

End Class
