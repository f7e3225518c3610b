' Handles the Physical7 to Physical10 damage boxes and the dice rolling on the game master
' console. Each damage box handler writes a level into the selected character's row of
' charactersDT and lowers column 3 of the selected list item. It then redraws the boxes through
' checkDamageBoxes and may reorder the list. Rolls flow from Roll_Click or RemainCombat_Click
' through rollD6 and rollEm into diceOutput, which formats the dice, finds the highest die and
' counts successes and failures against TN. rerollDice_Click reuses those failure counts and the
' shared GlobalDice2 and GlobalDice3 arrays, so it must follow a roll.
Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checking the box sets physical damage to 7 and lowers column 3 of the selected item by 3,
    ''' floored at 0. Unchecking drops the level to 6, unless box 8 is still checked, which keeps it
    ''' at 7. Nothing happens except a warning when no character is selected.
    ''' </summary>
    Private Sub Physical7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical7.Click
        Dim selectCount As Integer = PCNPCListView.SelectedItems.Count
        If Not selectCount.Equals(0) Then
            If Physical7.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum)("physical") = 7
                Dim onePooling As Integer = 0
                If CDbl(PCNPCListView.SelectedItems(0).SubItems(3).Text) > 0 Then
                    ' Example: text "08" gives 8 - 3 = 5, shown as "05". Text "02" gives -1, which
                    ' is floored to 0 and shown as "0".
                    onePooling = CInt(CDbl(PCNPCListView.SelectedItems(0).SubItems(3).Text) - 3)
                    If onePooling <= 0 Then
                        onePooling = 0
                    End If
                Else
                    onePooling = 0
                End If
                ' Single digits are zero-padded so the string comparison further down orders them
                ' like numbers, for example "05" against "12". Zero is written without padding.
                If onePooling < 10 And onePooling <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" & onePooling.ToString
                Else
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = CStr(onePooling)
                End If

                ' The adrenalin box is only ticked outside pain editing and for a character with
                ' the adrenal pump. It is never cleared here.
                If painEditor = False Then
                    If hasAdrenalPump Then
                        If adrenalinCheckBox.Checked = False Then
                            adrenalinCheckBox.Checked = True
                        End If
                    End If
                End If
            Else
                ' The higher box still counts, so while box 8 stays checked the level remains 7
                ' instead of falling to 6.
                If Physical8.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum)("physical") = 7
                Else
                    charactersDT.Rows(PCNPCnum)("physical") = 6
                End If
            End If
            ' Both levels are read back from the row, so the boxes are redrawn from the stored
            ' values rather than from the clicked box alone.
            checkDamageBoxes(CInt(charactersDT.Rows(PCNPCnum)("physical")), CInt(charactersDT.Rows(PCNPCnum)("stun")))
            ' Only rows whose column 1 value is above 1 are compared with the row directly below.
            If CDbl(PCNPCListView.SelectedItems(0).SubItems(1).Text) > 1 Then
                Dim currentIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                ' The values are compared as text, which relies on the zero padding above. When
                ' the selection's value now sorts below the item directly beneath it, the two are
                ' swapped downward.
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(currentIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(currentIndex))
                    ' Assigning a comparer on column 1 sorts the list once, and clearing it
                    ' straight away stops automatic re-sorting on later edits.
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps as Physical7_Click one level higher. Checking sets 8, and unchecking
    ''' keeps 8 if box 9 is checked or drops to 7.
    ''' </summary>
    Private Sub Physical8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical8.Click
        Dim selectCount As Integer = PCNPCListView.SelectedItems.Count
        If Not selectCount.Equals(0) Then
            If Physical8.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum)("physical") = 8
                Dim twoPooling As Integer = 0
                If CDbl(PCNPCListView.SelectedItems(0).SubItems(3).Text) > 0 Then
                    twoPooling = CInt(CDbl(PCNPCListView.SelectedItems(0).SubItems(3).Text) - 3)
                    If twoPooling <= 0 Then
                        twoPooling = 0
                    End If
                Else
                    twoPooling = 0
                End If
                If twoPooling < 10 And twoPooling <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" & twoPooling.ToString
                Else
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = CStr(twoPooling)
                End If

                If painEditor = False Then
                    If hasAdrenalPump Then
                        If adrenalinCheckBox.Checked = False Then
                            adrenalinCheckBox.Checked = True
                        End If
                    End If
                End If
            Else
                If Physical9.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum)("physical") = 8
                Else
                    charactersDT.Rows(PCNPCnum)("physical") = 7
                End If
            End If
            checkDamageBoxes(CInt(charactersDT.Rows(PCNPCnum)("physical")), CInt(charactersDT.Rows(PCNPCnum)("stun")))
            If CDbl(PCNPCListView.SelectedItems(0).SubItems(1).Text) > 1 Then
                Dim currentIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(currentIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(currentIndex))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Follows the same steps one level higher again. Checking sets 9, and unchecking keeps 9 if
    ''' box 10 is checked or drops to 8.
    ''' </summary>
    Private Sub Physical9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical9.Click
        Dim selectCount As Integer = PCNPCListView.SelectedItems.Count
        If Not selectCount.Equals(0) Then
            If Physical9.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum)("physical") = 9
                Dim threePooling As Integer = 0
                If CDbl(PCNPCListView.SelectedItems(0).SubItems(3).Text) > 0 Then
                    threePooling = CInt(CDbl(PCNPCListView.SelectedItems(0).SubItems(3).Text) - 3)
                    If threePooling <= 0 Then
                        threePooling = 0
                    End If
                Else
                    threePooling = 0
                End If
                If threePooling < 10 And threePooling <> 0 Then
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = "0" & threePooling.ToString
                Else
                    PCNPCListView.SelectedItems(0).SubItems(3).Text = CStr(threePooling)
                End If

                If painEditor = False Then
                    If hasAdrenalPump Then
                        If adrenalinCheckBox.Checked = False Then
                            adrenalinCheckBox.Checked = True
                        End If
                    End If
                End If
            Else
                If Physical10.CheckState = CheckState.Checked Then
                    charactersDT.Rows(PCNPCnum)("physical") = 9
                Else
                    charactersDT.Rows(PCNPCnum)("physical") = 8
                End If
            End If
            checkDamageBoxes(CInt(charactersDT.Rows(PCNPCnum)("physical")), CInt(charactersDT.Rows(PCNPCnum)("stun")))
            If CDbl(PCNPCListView.SelectedItems(0).SubItems(1).Text) > 1 Then
                Dim currentIndex As Integer = PCNPCListView.SelectedItems(0).Index + 1
                If PCNPCListView.SelectedItems(0).SubItems(3).Text < PCNPCListView.Items(currentIndex).SubItems(3).Text Then
                    swapDown(PCNPCListView.SelectedItems(0), PCNPCListView.Items(currentIndex))
                    PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                    PCNPCListView.ListViewItemSorter = Nothing
                End If
            End If
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' The top box works differently. Checking it zeroes columns 1 and 3, unticks the item and
    ''' re-sorts on column 1, with no neighbour swap afterward. Unchecking always drops to 9,
    ''' because no higher box is consulted.
    ''' </summary>
    Private Sub Physical10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Physical10.Click
        Dim selectCount As Integer = PCNPCListView.SelectedItems.Count
        If Not selectCount.Equals(0) Then
            If Physical10.CheckState = CheckState.Checked Then
                charactersDT.Rows(PCNPCnum)("physical") = 10
                ' With column 1 at 0, this character no longer passes the greater-than-1 test that
                ' the lower boxes use before swapping.
                PCNPCListView.SelectedItems(0).SubItems(1).Text = CStr(0)
                PCNPCListView.SelectedItems(0).SubItems(3).Text = CStr(0)
                PCNPCListView.SelectedItems(0).Checked = False
                PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
                PCNPCListView.ListViewItemSorter = Nothing

                If painEditor = False Then
                    If hasAdrenalPump Then
                        If adrenalinCheckBox.Checked = False Then
                            adrenalinCheckBox.Checked = True
                        End If
                    End If
                End If
            Else
                charactersDT.Rows(PCNPCnum)("physical") = 9
            End If
            checkDamageBoxes(CInt(charactersDT.Rows(PCNPCnum)("physical")), CInt(charactersDT.Rows(PCNPCnum)("stun")))
        Else
            MsgBox("You must first select a character to add damage to.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Each pool with a requested count is checked against its total. If enough remains, the pool
    ''' is charged and rolled through rollEm together with the base dice. Several pools in one click
    ''' each call rollEm in turn, so the result left on screen and numOfPooldice belong to the last
    ''' pool rolled.
    ''' </summary>
    Private Sub Roll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Roll.Click
        ' Resetting numOfRerolls restarts the rising karma cost of rerolls, and resetting
        ' numOfPooldice keeps an earlier roll's pool count from carrying over.
        numOfRerolls = 0
        numOfPooldice = 0
        Dim thisindex As Integer = 0
        If numOfDice.Value = 0 And numOfCPool.Value = 0 And numOfAPool.Value = 0 And numOfSPool.Value = 0 And numOfDPool.Value = 0 And numOfConPool.Value = 0 And numOfTPool.Value = 0 Then
            MsgBox("You have not entered a number of D6s to roll.", MsgBoxStyle.Exclamation, "Warning")
        Else
            ' This is set as soon as any pool count is entered, even if that pool then fails its
            ' check. So the base-only roll at the end runs only when no pool count was entered.
            Dim doROLL As Boolean = False
            If numOfCPool.Value > 0 Then
                doROLL = True
                Dim combatneeded As Integer = 0
                combatneeded = CInt(CombatPUsed.Value + numOfCPool.Value)
                ' The pool total is text and is compared through implicit conversion. Example: 2
                ' used plus 3 requested is 5, which fits a pool of 6, so the used count becomes 5
                ' and three pool dice are rolled.
                If combatneeded <= CombatP.Text Then
                    CombatPUsed.Value = CDec(combatneeded)
                    numOfPooldice = CInt(numOfCPool.Value)
                    rollEm(numOfPooldice)
                Else
                    MsgBox("You don't have that much combat pool left.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
            If numOfAPool.Value > 0 Then
                doROLL = True
                Dim astralneeded As Integer = 0
                astralneeded = CInt(AstralPUsed.Value + numOfAPool.Value)
                If astralneeded <= AstralP.Text Then
                    AstralPUsed.Value = CDec(astralneeded)
                    numOfPooldice = CInt(numOfAPool.Value)
                    rollEm(numOfPooldice)
                Else
                    MsgBox("You don't have that much astral pool left.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
            If numOfSPool.Value > 0 Then
                doROLL = True
                Dim spellneeded As Integer = 0
                spellneeded = CInt(SpellPUsed.Value + numOfSPool.Value)
                If spellneeded <= SpellP.Text Then
                    SpellPUsed.Value = CDec(spellneeded)
                    numOfPooldice = CInt(numOfSPool.Value)
                    rollEm(numOfPooldice)
                Else
                    MsgBox("You don't have that much spell pool left.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
            If numOfDPool.Value > 0 Then
                doROLL = True
                Dim deckingneeded As Integer = 0
                deckingneeded = CInt(DeckingPUsed.Value + numOfDPool.Value)
                If deckingneeded <= DeckingP.Text Then
                    DeckingPUsed.Value = CDec(deckingneeded)
                    numOfPooldice = CInt(numOfDPool.Value)
                    rollEm(numOfPooldice)
                Else
                    MsgBox("You don't have that much decking pool left.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
            If numOfConPool.Value > 0 Then
                doROLL = True
                Dim conneeded As Integer = 0
                conneeded = CInt(ControlPUsed.Value + numOfConPool.Value)
                If conneeded <= ControlP.Text Then
                    ControlPUsed.Value = CDec(conneeded)
                    numOfPooldice = CInt(numOfConPool.Value)
                    rollEm(numOfPooldice)
                Else
                    MsgBox("You don't have that much control pool left.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
            If numOfTPool.Value > 0 Then
                doROLL = True
                Dim taskneeded As Integer = 0
                taskneeded = CInt(TaskPUsed.Value + numOfTPool.Value)
                If taskneeded <= TaskP.Text Then
                    TaskPUsed.Value = CDec(taskneeded)
                    numOfPooldice = CInt(numOfTPool.Value)
                    rollEm(numOfPooldice)
                Else
                    MsgBox("You don't have that much task pool left.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If
            If doROLL = False And numOfDice.Value > 0 Then
                ' numOfPooldice is still 0 on this path, so only the base dice from numOfDice are
                ' rolled.
                rollEm(numOfPooldice)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rolls the base count from numOfDice and the given pool count, passing openTestRoll's state
    ''' to rollD6. Both results are sorted and published as GlobalDice2 and GlobalDice3 for
    ''' diceOutput and later rerolls.
    ''' </summary>
    Public Sub rollEm(ByVal numOfPoolDice As Integer)
        Dim diceArray As Array
        Dim diceArray2 As Array
        If openTestRoll.CheckState = CheckState.Checked Then
            diceArray = rollD6(CInt(numOfDice.Value), True)
            diceArray2 = rollD6(numOfPoolDice, True)
        Else
            diceArray = rollD6(CInt(numOfDice.Value), False)
            diceArray2 = rollD6(numOfPoolDice, False)
        End If
        ' Ascending order puts each array's highest die last, which diceOutput reads as the
        ' highest roll. It also puts the failures first, which the reroll overwrite depends on.
        Array.Sort(diceArray)
        Array.Sort(diceArray2)
        GlobalDice2 = diceArray
        GlobalDice3 = diceArray2
        ' Only the base array is passed. With usePool True, diceOutput keeps numOfPooldice and
        ' reads the pool dice from GlobalDice3 itself.
        diceOutput(diceArray, CStr(diceArray.Length - 1), True, False)
        Dim useDice As Integer = 0
    End Sub

    ''' <summary>
    ''' Rerolls only the failures counted by the last diceOutput and pays for them from the karma
    ''' pool. Each further reroll of the same roll costs one more point than the one before.
    ''' </summary>
    Private Sub rerollDice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rerollDice.Click
        If failedTotal = 0 And poolFailedTotal = 0 Then
            MsgBox("There are no failures to reroll...you lucky dog.", MsgBoxStyle.Information, "Sweet!")
            Exit Sub
        End If
        numOfRerolls = numOfRerolls + 1
        ' numOfRerolls is raised before this check and stays raised when the check fails. Example
        ' with a karma pool of 5: the first reroll checks 1 against 5 and uses 1. The second
        ' checks 2 against 4 and brings the used count to 3. The third checks 3 against 2 and is
        ' refused.
        If numOfRerolls > KPool.Text - KarmaPUsed.Value Then
            MsgBox("There's not enough karma in the world that can help you now...well, at least not enough karma in your pool", MsgBoxStyle.Exclamation, "Warning")
            Exit Sub
        Else
            Dim diceArray As Array
            Dim diceArray2 As Array
            KarmaPUsed.Value = KarmaPUsed.Value + numOfRerolls
            Dim failedSoFar As Integer = 0
            If openTestRoll.CheckState = CheckState.Checked Then
                ' rollD6 gets the failure counts, so each new array holds one fresh die for each
                ' failure to replace.
                diceArray = rollD6(failedTotal, True)
                diceArray2 = rollD6(poolFailedTotal, True)
            Else
                diceArray = rollD6(failedTotal, False)
                diceArray2 = rollD6(poolFailedTotal, False)
            End If
            Array.Sort(diceArray)
            Array.Sort(diceArray2)

            ' The arrays are sorted ascending, so failed dice sit at the lowest indexes, just after
            ' rollD6's empty slot 0. Overwriting the failedTotal slots from 1 replaces exactly the
            ' failures and keeps the successes.
            For failedSoFar = 1 To failedTotal
                GlobalDice2(failedSoFar) = diceArray(failedSoFar)
            Next
            ' Rerolled pool dice are put back whenever the roll used pool dice, of any pool.
            If numOfPooldice > 0 Then
                For failedSoFar = 1 To poolFailedTotal
                    GlobalDice3(failedSoFar) = diceArray2(failedSoFar)
                Next
                ' Re-sorting restores ascending order, so the highest die is last again and a
                ' further reroll again finds the failures first.
                Array.Sort(GlobalDice3)
            End If
            Array.Sort(GlobalDice2)

            ' An empty base field with a filled pool field marks a pool-only roll from
            ' RemainCombat_Click. Those dice live in GlobalDice2, so they are written back to the
            ' pool field.
            If poolThisRoll.Text <> Nothing And thisRoll.Text = Nothing Then
                diceOutput(GlobalDice2, CStr(GlobalDice2.Length - 1), True, True)
            Else
                diceOutput(GlobalDice2, CStr(GlobalDice2.Length - 1), True, False)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Moves the current results into the last-roll fields, then writes the new dice as
    ''' space-separated values, with single digits given a leading zero. It then sets the highest
    ''' die and the success count against TN. endOfDice is the index of the last die. usePool False
    ''' clears numOfPooldice so pool dice are ignored, and isPool True sends incomingArray to the
    ''' pool field instead of the base field.
    ''' </summary>
    Public Sub diceOutput(ByVal incomingArray As Array, ByVal endOfDice As String, ByVal usePool As Boolean, ByVal isPool As Boolean)
        If Not usePool Then
            numOfPooldice = 0
        End If
        lastRoll.Text = thisRoll.Text
        thisRoll.Text = Nothing
        poolLastRoll.Text = poolThisRoll.Text
        poolThisRoll.Text = Nothing
        Dim hitFrom As Integer = 0

        If Not isPool Then
            For hitFrom = 1 To CInt(endOfDice)
                ' Example: a 6 is written "06 " and a 12 is written "12 ".
                If incomingArray(hitFrom) < 10 Then
                    thisRoll.Text = thisRoll.Text & "0" & incomingArray(hitFrom).ToString & " "
                Else
                    thisRoll.Text = thisRoll.Text & incomingArray(hitFrom).ToString & " "
                End If
            Next
            ' The pool field is filled from GlobalDice3 using numOfPooldice as the count, not
            ' GlobalDice3's own length.
            If numOfPooldice > 0 Then
                For hitFrom = 1 To numOfPooldice
                    If GlobalDice3(hitFrom) < 10 Then
                        poolThisRoll.Text = poolThisRoll.Text & "0" & GlobalDice3(hitFrom).ToString & " "
                    Else
                        poolThisRoll.Text = poolThisRoll.Text & GlobalDice3(hitFrom).ToString & " "
                    End If
                Next
            End If
        Else
            For hitFrom = 1 To CInt(endOfDice)
                If incomingArray(hitFrom) < 10 Then
                    poolThisRoll.Text = poolThisRoll.Text & "0" & incomingArray(hitFrom).ToString & " "
                Else
                    poolThisRoll.Text = poolThisRoll.Text & incomingArray(hitFrom).ToString & " "
                End If
            Next
        End If

        Dim incomingEnd As Integer = incomingArray.Length - 1
        If numOfPooldice > 0 Then

            Dim poolEnd As Integer = GlobalDice3.Length - 1
            ' Both arrays are sorted ascending, so each last element is its highest die. On a tie,
            ' the base die is shown.
            If incomingArray(incomingEnd) >= GlobalDice3(poolEnd) Then
                highestRoll.Text = CStr(incomingArray(incomingEnd))
            Else
                highestRoll.Text = CStr(GlobalDice3(poolEnd))
            End If
        Else
            highestRoll.Text = CStr(incomingArray(incomingEnd))
        End If
        Dim successFrom As Integer = 0
        Dim successTotal As Integer = 0
        ' Both failure counts are reset on every call, so rerollDice_Click always works from the
        ' most recent output.
        failedTotal = 0
        poolFailedTotal = 0
        For successFrom = 1 To incomingEnd
            ' A die meeting or beating TN is a success. Base and pool failures are counted
            ' separately so each group can be rerolled. Slot 0 is rollD6's empty slot, not a die.
            If incomingArray(successFrom) >= TN.Value Then
                successTotal = successTotal + 1
            Else
                failedTotal = failedTotal + 1
            End If
        Next
        If numOfPooldice > 0 Then
            Dim poolEnd As Integer = GlobalDice3.Length - 1
            ' Pool successes go into the same total, so successes shows base and pool together.
            ' Example with TN 5, base dice 2, 5, 7 and pool dice 4, 6: three successes, one base
            ' failure and one pool failure.
            For successFrom = 1 To poolEnd
                If GlobalDice3(successFrom) >= TN.Value Then
                    successTotal = successTotal + 1
                Else
                    poolFailedTotal = poolFailedTotal + 1
                End If
            Next
        End If
        successes.Text = CStr(successTotal)
    End Sub

    ''' <summary>
    ''' Spends whatever combat pool is left. With poolByItself checked, the remainder is rolled at
    ''' once as a pool-only roll and the pool is marked fully used. Otherwise the remainder is only
    ''' loaded into numOfCPool for the next Roll_Click. Example: a pool of 6 with 4 used gives 2
    ''' dice.
    ''' </summary>
    Private Sub RemainCombat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemainCombat.Click
        If CombatP.Text <> Nothing Then
            If CDbl(CombatPUsed.Value) = CDbl(CombatP.Text) Then
                MsgBox("Frag! All out of combat pool.", MsgBoxStyle.Exclamation, "Warning")
            Else
                numOfRerolls = 0
                If poolByItself.CheckState = CheckState.Checked Then
                    Dim diceArray As Array
                    ' The second argument is True here whatever openTestRoll's state is.
                    diceArray = rollD6(CInt(CDbl(CombatP.Text) - CDbl(CombatPUsed.Value)), True)
                    GlobalDice2 = diceArray
                    ' GlobalDice2 and diceArray refer to the same array object, so this sort also
                    ' orders GlobalDice2 for later rerolls.
                    Array.Sort(diceArray)
                    Dim useDice As Integer = 0
                    ' usePool False zeroes numOfPooldice, so these dice are counted into
                    ' failedTotal as base failures. That count is what rerollDice_Click reads, and
                    ' it rerolls into GlobalDice2.
                    diceOutput(diceArray, CStr(diceArray.Length - 1), False, True)
                    CombatPUsed.Value = CDec(CombatP.Text)
                Else
                    numOfCPool.Value = CDec(CDbl(CombatP.Text) - CDbl(CombatPUsed.Value))
                End If
            End If
        Else
            MsgBox("You have either not selected a character, or this character has none of that pool to roll.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

End Class
