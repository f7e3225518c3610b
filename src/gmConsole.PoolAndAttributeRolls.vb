' Event handlers on the gmConsole form that set up dice rolls for a character's pools, attributes
' and skills. The five remain handlers either roll what is left of a pool at once or load that
' remainder into the pool's own selector. The seven attribute handlers roll a natural or augmented
' rating. On every rolling path the result array is stored in GlobalDice2, sorted and handed to
' diceOutput. The six ValueChanged handlers share the skipPool field so that changing one pool
' selector zeroes the one changed before it, and rollSkill turns the selected skill row into a
' target number and dice count posted to TN and numOfDice.
Option Strict Off
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

#Region "Variable Declarations"
#End Region

    ''' <summary>
    ''' Works on whatever astral pool is left, which is AstralP less AstralPUsed. Example: AstralP
    ''' "6" with 2 used leaves 4, which is either rolled at once or placed in numOfAPool. The other
    ''' four remain handlers below follow exactly these steps for their own pool.
    ''' </summary>
    Private Sub remainAstral_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remainAstral.Click
        ' A blank text box, meaning no character or no such pool, equals Nothing in a VB string
        ' comparison, so this check stops the click before the text is ever converted to a number.
        If AstralP.Text = Nothing Then
            MsgBox("You have either not selected a character, or this character has none of that pool to roll.", MsgBoxStyle.Exclamation, "Warning")
        ElseIf Convert.ToDouble(AstralPUsed.Value) = AstralP.Text Then
            MsgBox("Drek! All out of astral pool.", MsgBoxStyle.Exclamation, "Warning")
        Else
            ' Each fresh roll starts with numOfRerolls back at zero.
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim remainingPool As Integer
            ' With poolByItself checked, the remainder is rolled here on its own. Otherwise it is
            ' only loaded into the pool selector, to be combined with other dice elsewhere.
            If poolByItself.CheckState = CheckState.Checked Then
                localDice = rollD6(CDbl(AstralP.Text) - Convert.ToDouble(AstralPUsed.Value), True)
                GlobalDice2 = localDice 'store results for remember last roll
                ' GlobalDice2 holds a reference to this same array, so sorting in place also puts
                ' the stored dice in order.
                System.Array.Sort(localDice)
                remainingPool = 0
                ' The count given to diceOutput is the array length less one, as a string. The
                ' last argument is True here, while the attribute rolls below pass False.
                diceOutput(localDice, CStr(localDice.Length - 1), False, True)
                ' Marks the whole pool as spent, so the next click gets the all-out warning. For
                ' example, AstralP "6" sets AstralPUsed to 6.
                AstralPUsed.Value = AstralP.Text
            Else
                ' Setting this value raises numOfAPool_ValueChanged, which zeroes whichever other
                ' pool selector was changed last.
                numOfAPool.Value = CDbl(AstralP.Text) - Convert.ToDouble(AstralPUsed.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as remainAstral_Click, using SpellP, SpellPUsed and numOfSPool.
    ''' </summary>
    Private Sub remainSpell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remainSpell.Click
        If SpellP.Text = Nothing Then
            MsgBox("You have either not selected a character, or this character has none of that pool to roll.", MsgBoxStyle.Exclamation, "Warning")
        ElseIf Convert.ToDouble(SpellPUsed.Value) = SpellP.Text Then
            MsgBox("Gorram! All out of spell pool.", MsgBoxStyle.Exclamation, "Warning")
        Else
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim remainingPool As Integer
            If poolByItself.CheckState = CheckState.Checked Then
                localDice = rollD6(CDbl(SpellP.Text) - Convert.ToDouble(SpellPUsed.Value), True)
                GlobalDice2 = localDice
                System.Array.Sort(localDice)
                remainingPool = 0
                diceOutput(localDice, CStr(localDice.Length - 1), False, True)
                SpellPUsed.Value = SpellP.Text
            Else
                ' Raises numOfSPool_ValueChanged, so the previously chosen pool selector is
                ' cleared.
                numOfSPool.Value = CDbl(SpellP.Text) - Convert.ToDouble(SpellPUsed.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as remainAstral_Click, using DeckingP, DeckingPUsed and numOfDPool.
    ''' </summary>
    Private Sub remainDecking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remainDecking.Click
        If DeckingP.Text = Nothing Then
            MsgBox("You have either not selected a character, or this character has none of that pool to roll.", MsgBoxStyle.Exclamation, "Warning")
        ElseIf Convert.ToDouble(DeckingPUsed.Value) = DeckingP.Text Then
            MsgBox("Poopie! All out of decking pool.", MsgBoxStyle.Exclamation, "Warning")
        Else
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim remainingPool As Integer
            If poolByItself.CheckState = CheckState.Checked Then
                localDice = rollD6(CDbl(DeckingP.Text) - Convert.ToDouble(DeckingPUsed.Value), True)
                GlobalDice2 = localDice
                System.Array.Sort(localDice)
                remainingPool = 0
                diceOutput(localDice, CStr(localDice.Length - 1), False, True)
                DeckingPUsed.Value = DeckingP.Text
            Else
                ' Raises numOfdPool_ValueChanged, which clears the previously chosen pool
                ' selector.
                numOfDPool.Value = CDbl(DeckingP.Text) - Convert.ToDouble(DeckingPUsed.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as remainAstral_Click, using ControlP, ControlPUsed and numOfConPool.
    ''' </summary>
    Private Sub remainControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remainControl.Click
        If ControlP.Text = Nothing Then
            MsgBox("You have either not selected a character, or this character has none of that pool to roll.", MsgBoxStyle.Exclamation, "Warning")
        ElseIf Convert.ToDouble(ControlPUsed.Value) = ControlP.Text Then
            MsgBox("You, sir, are all out of control pool.", MsgBoxStyle.Exclamation, "Warning")
        Else
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim remainingPool As Integer
            If poolByItself.CheckState = CheckState.Checked Then
                localDice = rollD6(CDbl(ControlP.Text) - Convert.ToDouble(ControlPUsed.Value), True)
                GlobalDice2 = localDice
                System.Array.Sort(localDice)
                remainingPool = 0
                diceOutput(localDice, CStr(localDice.Length - 1), False, True)
                ControlPUsed.Value = ControlP.Text
            Else
                ' Raises numOfconPool_ValueChanged, which clears the previously chosen pool
                ' selector.
                numOfConPool.Value = CDbl(ControlP.Text) - Convert.ToDouble(ControlPUsed.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same steps as remainAstral_Click, using TaskP, TaskPUsed and numOfTPool.
    ''' </summary>
    Private Sub remainTask_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles remainTask.Click
        If TaskP.Text = Nothing Then
            MsgBox("You have either not selected a character, or this character has none of that pool to roll.", MsgBoxStyle.Exclamation, "Warning")
        ElseIf Convert.ToDouble(TaskPUsed.Value) = TaskP.Text Then
            MsgBox("You are all out of task pool.", MsgBoxStyle.Exclamation, "Warning")
        Else
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim remainingPool As Integer
            If poolByItself.CheckState = CheckState.Checked Then
                localDice = rollD6(CDbl(TaskP.Text) - Convert.ToDouble(TaskPUsed.Value), True)
                GlobalDice2 = localDice 'store results for remember last roll
                System.Array.Sort(localDice)
                remainingPool = 0
                diceOutput(localDice, CStr(localDice.Length - 1), False, True)
                TaskPUsed.Value = TaskP.Text
            Else
                ' Raises numOftPool_ValueChanged, which clears the previously chosen pool
                ' selector.
                numOfTPool.Value = CDbl(TaskP.Text) - Convert.ToDouble(TaskPUsed.Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rolls Body from BodAug when bRollAug is checked, otherwise from BodNat, and hands that same
    ''' text to diceOutput as the pool size. The six attribute handlers after this one differ only
    ''' in the controls they read.
    ''' </summary>
    Private Sub rollBody_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollBody.Click
        ' Only the natural text is tested for a selected character, even when the augmented value
        ' is the one rolled.
        If BodNat.Text <> Nothing Then
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim dicePool As String
            Dim remainingPool As Integer
            If bRollAug.CheckState = CheckState.Checked Then
                ' The text box value is passed as it stands. With Option Strict Off, any
                ' conversion rollD6 needs is made implicitly.
                localDice = rollD6(BodAug.Text, True)
                dicePool = BodAug.Text
            Else
                localDice = rollD6(BodNat.Text, True)
                dicePool = BodNat.Text
            End If
            GlobalDice2 = localDice
            ' This sort happens after the array is stored, so GlobalDice2 sees the sorted order
            ' too.
            System.Array.Sort(localDice)
            remainingPool = 0
            ' The pool size here is the rating text itself, not the array length less one as in
            ' the remain handlers.
            diceOutput(localDice, dicePool, False, False)
        Else
            MsgBox("You have not selected a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as rollBody_Click, using StrNat, StrAug and sRollAug.
    ''' </summary>
    Private Sub rollStrength_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollStrength.Click
        If StrNat.Text <> Nothing Then
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim dicePool As String
            Dim remainingPool As Integer
            If sRollAug.CheckState = CheckState.Checked Then
                localDice = rollD6(StrAug.Text, True)
                dicePool = StrAug.Text
            Else
                localDice = rollD6(StrNat.Text, True)
                dicePool = StrNat.Text
            End If
            GlobalDice2 = localDice
            System.Array.Sort(localDice)
            remainingPool = 0
            diceOutput(localDice, dicePool, False, False)
        Else
            MsgBox("You have not selected a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as rollBody_Click, using QuickNat, QuickAug and qRollAug.
    ''' </summary>
    Private Sub rollQuickness_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollQuickness.Click
        If QuickNat.Text <> Nothing Then
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim dicePool As String
            Dim remainingPool As Integer
            If qRollAug.CheckState = CheckState.Checked Then
                localDice = rollD6(QuickAug.Text, True)
                dicePool = QuickAug.Text
            Else
                localDice = rollD6(QuickNat.Text, True)
                dicePool = QuickNat.Text
            End If
            GlobalDice2 = localDice
            System.Array.Sort(localDice)
            remainingPool = 0
            diceOutput(localDice, dicePool, False, False)
        Else
            MsgBox("You have not selected a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as rollBody_Click, using IntelNat, IntelAug and iRollAug.
    ''' </summary>
    Private Sub rollIntelligence_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollIntelligence.Click
        If IntelNat.Text <> Nothing Then
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim dicePool As String
            Dim remainingPool As Integer
            If iRollAug.CheckState = CheckState.Checked Then
                localDice = rollD6(IntelAug.Text, True)
                dicePool = IntelAug.Text
            Else
                localDice = rollD6(IntelNat.Text, True)
                dicePool = IntelNat.Text
            End If
            GlobalDice2 = localDice
            System.Array.Sort(localDice)
            remainingPool = 0
            diceOutput(localDice, dicePool, False, False)
        Else
            MsgBox("You have not selected a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as rollBody_Click, using CharNat, CharAug and cRollAug.
    ''' </summary>
    Private Sub rollCharisma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollCharisma.Click
        If CharNat.Text <> Nothing Then
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim dicePool As String
            Dim remainingPool As Integer
            If cRollAug.CheckState = CheckState.Checked Then
                localDice = rollD6(CharAug.Text, True)
                dicePool = CharAug.Text
            Else
                localDice = rollD6(CharNat.Text, True)
                dicePool = CharNat.Text
            End If
            GlobalDice2 = localDice 'store results for remember last roll
            System.Array.Sort(localDice)
            remainingPool = 0
            diceOutput(localDice, dicePool, False, False)
        Else
            MsgBox("You have not selected a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as rollBody_Click, using WillNat, WillAug and wRollAug.
    ''' </summary>
    Private Sub rollWillpower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollWillpower.Click
        If WillNat.Text <> Nothing Then
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim dicePool As String
            Dim remainingPool As Integer
            If wRollAug.CheckState = CheckState.Checked Then
                localDice = rollD6(WillAug.Text, True)
                dicePool = WillAug.Text
            Else
                localDice = rollD6(WillNat.Text, True)
                dicePool = WillNat.Text
            End If
            GlobalDice2 = localDice 'store results for remember last roll
            System.Array.Sort(localDice)
            remainingPool = 0
            diceOutput(localDice, dicePool, False, False)
        Else
            MsgBox("You have not selected a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as rollBody_Click, using ReactNat, ReactAug and rRollAug.
    ''' </summary>
    Private Sub rollReaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollReaction.Click
        If ReactNat.Text <> Nothing Then
            numOfRerolls = 0
            Dim localDice As System.Array
            Dim dicePool As String
            Dim remainingPool As Integer
            If rRollAug.CheckState = CheckState.Checked Then
                localDice = rollD6(ReactAug.Text, True)
                dicePool = ReactAug.Text
            Else
                localDice = rollD6(ReactNat.Text, True)
                dicePool = ReactNat.Text
            End If
            GlobalDice2 = localDice 'store results for remember last roll
            System.Array.Sort(localDice)
            remainingPool = 0
            diceOutput(localDice, dicePool, False, False)
        Else
            MsgBox("You have not selected a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub

    'onlyOneDicePool Private Subroutines
    Private Sub numOfCPool_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOfCPool.ValueChanged
        ' skipPool holds the key of the pool selector changed last. If that key belongs to another
        ' selector, that selector is zeroed. A handler never tests its own key, so changing the
        ' same selector twice in a row zeroes nothing.
        If skipPool = "a" Then numOfAPool.Value = 0
        If skipPool = "s" Then numOfSPool.Value = 0
        If skipPool = "d" Then numOfDPool.Value = 0
        If skipPool = "con" Then numOfConPool.Value = 0
        If skipPool = "t" Then numOfTPool.Value = 0
        ' The key is written only after the zeroing. Zeroing another selector raises that
        ' selector's handler, which sets skipPool to its own key. Example: with skipPool "a", a
        ' change here zeroes numOfAPool; numOfAPool_ValueChanged runs, matches nothing and leaves
        ' "a"; then this line sets "c".
        skipPool = "c"
    End Sub

    Private Sub numOfAPool_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOfAPool.ValueChanged
        ' Same scheme for the astral selector, whose key is "a".
        If skipPool = "c" Then numOfCPool.Value = 0
        If skipPool = "s" Then numOfSPool.Value = 0
        If skipPool = "d" Then numOfDPool.Value = 0
        If skipPool = "con" Then numOfConPool.Value = 0
        If skipPool = "t" Then numOfTPool.Value = 0
        skipPool = "a"
    End Sub

    ''' <summary>
    ''' Same scheme for the spell selector, whose key is "s".
    ''' </summary>
    Private Sub numOfSPool_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOfSPool.ValueChanged
        If skipPool = "c" Then numOfCPool.Value = 0
        If skipPool = "a" Then numOfAPool.Value = 0
        If skipPool = "d" Then numOfDPool.Value = 0
        If skipPool = "con" Then numOfConPool.Value = 0
        If skipPool = "t" Then numOfTPool.Value = 0
        skipPool = "s"
    End Sub

    ''' <summary>
    ''' Same scheme for the decking selector, whose key is "d".
    ''' </summary>
    Private Sub numOfdPool_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOfDPool.ValueChanged
        If skipPool = "c" Then numOfCPool.Value = 0
        If skipPool = "a" Then numOfAPool.Value = 0
        If skipPool = "s" Then numOfSPool.Value = 0
        If skipPool = "con" Then numOfConPool.Value = 0
        If skipPool = "t" Then numOfTPool.Value = 0
        skipPool = "d"
    End Sub

    ''' <summary>
    ''' Same scheme for the control selector, whose key is "con".
    ''' </summary>
    Private Sub numOfconPool_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOfConPool.ValueChanged
        If skipPool = "c" Then numOfCPool.Value = 0
        If skipPool = "a" Then numOfAPool.Value = 0
        If skipPool = "s" Then numOfSPool.Value = 0
        If skipPool = "d" Then numOfDPool.Value = 0
        If skipPool = "t" Then numOfTPool.Value = 0
        skipPool = "con"
    End Sub

    ''' <summary>
    ''' Same scheme for the task selector, whose key is "t".
    ''' </summary>
    Private Sub numOftPool_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numOfTPool.ValueChanged
        If skipPool = "c" Then numOfCPool.Value = 0
        If skipPool = "a" Then numOfAPool.Value = 0
        If skipPool = "s" Then numOfSPool.Value = 0
        If skipPool = "d" Then numOfDPool.Value = 0
        If skipPool = "con" Then numOfConPool.Value = 0
        skipPool = "t"
    End Sub

    ''' <summary>
    ''' Only prepares a skill roll. It fills TN and numOfDice from the selected skill row and
    ''' switches tab, but rolls no dice itself.
    ''' </summary>
    Private Sub rollSkill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rollSkill.Click
        ' Comparing Count with Nothing compares it with 0, so any selected cell passes. Its row
        ' on the shown sheet is the skill rolled.
        If skillsDataGrid.SelectedCells.Count <> Nothing Then
            ' Only the first selected cell counts. Its row index is kept in skillNum for the
            ' lookups below.
            skillNum = skillsDataGrid.SelectedCells(0).RowIndex
            'automatic modifiers to difficulty number
            Dim difficultyNum, diceNum As Integer
            ' The target number starts at 4 before any modifiers are added.
            difficultyNum = 4
            'pain compensation
            If painEditor = False Then
                ' The outer test subtracts highPainTolerance only, while the bands also subtract
                ' damageComp. So any stun above tolerance adds at least 1. Example: stun 5,
                ' damageComp 1, tolerance 0 gives 4, which adds 2; stun 1 with damageComp 2 still
                ' adds 1.
                If charactersDT.Rows(PCNPCnum).Item("stun") - highPainTolerance > 0 Then
                    If charactersDT.Rows(PCNPCnum).Item("stun") - damageComp - highPainTolerance >= 6 Then
                        difficultyNum = difficultyNum + 3
                    ElseIf charactersDT.Rows(PCNPCnum).Item("stun") - damageComp - highPainTolerance >= 3 Then
                        difficultyNum = difficultyNum + 2
                    Else
                        difficultyNum = difficultyNum + 1
                    End If
                End If
                ' Physical damage uses the same bands and stacks on the stun modifier. Example:
                ' both tracks at 6 with nothing subtracted add 3 each, giving 10.
                If charactersDT.Rows(PCNPCnum).Item("physical") - highPainTolerance > 0 Then
                    If charactersDT.Rows(PCNPCnum).Item("physical") - damageComp - highPainTolerance >= 6 Then
                        difficultyNum = difficultyNum + 3
                    ElseIf charactersDT.Rows(PCNPCnum).Item("physical") - damageComp - highPainTolerance >= 3 Then
                        difficultyNum = difficultyNum + 2
                    Else
                        difficultyNum = difficultyNum + 1
                    End If
                End If
            End If
            ' This applies whether or not painEditor is set, since it sits outside that test.
            If lowPainTolerance = True Then
                difficultyNum += 1
            End If

            'automatic modifiers to dice pool
            diceNum = skillsDataGrid.Rows(skillNum).Cells(2).Value
            ' Column 2 of the row holds the base dice and column 1 the category. A Language skill
            ' gains the full mnemonicEnhancer, while a Knowledge skill gains 1 only when
            ' mnemonicEnhancer is exactly 3. Example: an enhancer of 2 on a 4-dice Language skill
            ' gives 6.
            If mnemonicEnhancer > 0 Then
                If skillsDataGrid.Rows(skillNum).Cells(1).Value = "Language" Then
                    diceNum += mnemonicEnhancer
                End If
                ' And is not short-circuiting, so both comparisons are always evaluated.
                If skillsDataGrid.Rows(skillNum).Cells(1).Value = "Knowledge" And mnemonicEnhancer = 3 Then
                    diceNum += 1
                End If
            End If

            'finally, post the values and change the tab
            TN.Value = difficultyNum
            ' Both values are posted before the tab changes.
            numOfDice.Value = diceNum
            ' Selects TabControl1's page at index 6 once TN and numOfDice are filled.
            TabControl1.SelectedIndex = 6
        Else
            ' Reached only when no cell is selected in skillsDataGrid.
            MsgBox("Please select a skill to roll.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
End Class
