''' <summary>
''' Works out a perception target number for each character taken from the gmConsole list, and rolls
''' each character's dice. On load it reads the character file into charactersDS2 and builds
''' perceptionDT with one row of per-character sense flags for each gmConsole entry. It then fills
''' charactersListView in the same order, so a list index is also a perceptionDT row index.
''' Selecting a character pushes its row into the vision and condition controls while
''' changedAutomatically is set, and changing those controls writes back to the selected row. Every
''' control change ends in easyUpdateTargetNumber, which reruns updateTargetNumber for all rows.
''' Button1_Click refreshes each target number and rolls a dice pool sized by the character's
''' intelligence value, writing the sorted dice into the list.
''' </summary>
Public Class perception
    ''' <summary>
    ''' Filled from the character file on load; its "character" and "edgeFlaw" tables are read later
    ''' by row position and by character_id filter.
    ''' </summary>
    Dim charactersDS2 As New DataSet
    Dim charactersDT2 As New DataTable
    Dim charactersDR2 As DataRow
    ''' <summary>
    ''' One row per character in list order, holding the id, name, checked state and the sense and
    ''' condition flags, all stored as the text "True" or "False".
    ''' </summary>
    Dim perceptionDT As New DataTable
    Dim perceptionDR As DataRow
    ''' <summary>
    ''' While True, the checkbox handlers skip writing into perceptionDT, so pushing a stored row
    ''' into the controls does not write the same values back over that row.
    ''' </summary>
    Dim changedAutomatically As Boolean = False
    ''' <summary>
    ''' Row position in perceptionDT of the selected character, which is its position in the
    ''' list.
    ''' </summary>
    Dim PCNPCnum As Integer = 0
    ''' <summary>
    ''' The tick count is reduced below Integer.MaxValue so that it fits the Integer seed that
    ''' Random accepts.
    ''' </summary>
    Dim d6Random As New Random(DateTime.Now.Ticks Mod Integer.MaxValue)
    ''' <summary>
    ''' Holds the most recent sorted roll from rollEm; Button1_Click reads it straight after each
    ''' call, so each character's roll replaces the previous one.
    ''' </summary>
    Dim GlobalDice2 As System.Array

    Public Function getRandomNumber() As Integer
        getRandomNumber = d6Random.Next(1, 7) 'Return a random integer between 1 and 6

    End Function
    'This is the function that actually rolls the dice.
    Private Function rollD6(ByVal number As Integer, ByVal onOff As Boolean) As System.Array
        'First creates an array to hold the dice roles
        Dim dice(number) As Integer
        ' dice was declared with upper bound number, so it has number+1 slots; the loop fills only
        ' the first number slots and the last stays 0. For example, rollD6(3, True) can return {4,
        ' 8, 1, 0}.
        Dim i As Integer = 0
        'Then perform the same type of steps for each die
        For i = 0 To number - 1
            'Create a random value for the initial role
            dice(i) = getRandomNumber()
            ' With onOff True, a 6 explodes: the die keeps re-rolling and adding while each
            ' re-roll is a 6, so rolls of 6, 6, 3 give 15. With onOff False every die stays
            ' between 1 and 6. rollEm always passes True.
            If (onOff = True) Then
                'If this is an add up D6 roll and the current die role is a 6
                If (dice(i) = 6) Then
                    'Then set a holding variable (a)
                    Dim a As Integer = dice(i)
                    'Then loop until a is anything but 6
                    Do Until (a <> 6)
                        'Get a new random value for a
                        a = getRandomNumber()
                        'And add a to the total die role which was initialized to 6
                        dice(i) += a
                    Loop
                    'End the logic if a was anything but 6
                End If
            End If
        Next i
        'Send the results back to the requesting procedure
        rollD6 = dice
    End Function


    'This is the function that is actually called.
    Public Sub rollEm(ByVal numOfDice As Integer)

        'Call the rolling function
        Dim globalDice As System.Array = rollD6(numOfDice, True)
        'Then sort the array
        Array.Sort(globalDice)
        'Set the globalDice up so it can be returned
        GlobalDice2 = globalDice
    End Sub

    Private Sub perception_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' InferSchema builds the tables and columns from the elements in the file, so the
        ' "character" and "edgeFlaw" tables exist only if the file contains them.
        charactersDS2.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\Characters.jpf", XmlReadMode.InferSchema)
        ' Row positions in this table follow file order, and ids taken from the list are later
        ' used directly as indexes into it.
        charactersDT2 = charactersDS2.Tables("character")

        ' Columns.Add with only a name creates String columns, so flags are kept as text and the
        ' later comparisons with True go through VB's string-to-Boolean conversion. Handlers
        ' address the columns by index: 0 id, 1 name, 2 checked, 3 natSight, 4 augSight, 5 normal,
        ' 6 lowLight, 7 thermo, 8 distracted, 9 wearingGloves, 10 hasACold, 11 editingPain.
        perceptionDT.Columns.Add("id")
        perceptionDT.Columns.Add("name")
        perceptionDT.Columns.Add("checked")
        perceptionDT.Columns.Add("natSight")
        perceptionDT.Columns.Add("augSight")
        perceptionDT.Columns.Add("normal")
        perceptionDT.Columns.Add("lowLight")
        perceptionDT.Columns.Add("thermo")
        perceptionDT.Columns.Add("distracted")
        perceptionDT.Columns.Add("wearingGloves")
        perceptionDT.Columns.Add("hasACold")
        perceptionDT.Columns.Add("editingPain")

        Dim i As Integer = 0
        ' Takes the id from gmConsole subitem 4 and the name from subitem 2, and adds rows in
        ' gmConsole list order.
        For i = 0 To gmConsole.PCNPCListView.Items.Count - 1
            Dim NPCDataRowView As DataRow = perceptionDT.NewRow
            NPCDataRowView.Item(0) = gmConsole.PCNPCListView.Items(i).SubItems(4).Text
            NPCDataRowView.Item(1) = gmConsole.PCNPCListView.Items(i).SubItems(2).Text
            If gmConsole.PCNPCListView.Items(i).Checked = True Then
                NPCDataRowView.Item(2) = "True"
            Else : NPCDataRowView.Item(2) = "False"
            End If
            ' New rows start with natural sight and normal vision on and every condition off,
            ' which matches the controls set further down in this method.
            NPCDataRowView.Item(3) = "True"
            NPCDataRowView.Item(4) = "False"
            NPCDataRowView.Item(5) = "True"
            NPCDataRowView.Item(6) = "False"
            NPCDataRowView.Item(7) = "False"
            NPCDataRowView.Item(8) = "False"
            NPCDataRowView.Item(9) = "False"
            NPCDataRowView.Item(10) = "False"
            NPCDataRowView.Item(11) = "False"

            perceptionDT.Rows.Add(NPCDataRowView)
        Next

        ' No sorting keeps list item order equal to perceptionDT row order, and PCNPCnum,
        ' easyUpdateTargetNumber and updateTargetNumber all depend on that.
        charactersListView.Items.Clear()
        charactersListView.Sorting = SortOrder.None

        'Add Characters to List
        For Each perceptionDR In perceptionDT.Rows
            ' After the adds, the subitems are 0 the empty item text, 1 the name, 2 the target
            ' number, 3 the dice results and 4 the id that later lookups match against.
            Dim NPClistItem As New ListViewItem
            ' The stored text "True" or "False" is converted to Boolean on assignment.
            NPClistItem.Checked = perceptionDR.Item(2)
            NPClistItem.SubItems.Add(perceptionDR.Item("name"))
            NPClistItem.SubItems.Add("0")
            NPClistItem.SubItems.Add("0")
            NPClistItem.SubItems.Add(perceptionDR.Item(0))
            charactersListView.Items.Add(NPClistItem)
        Next

        ' Any of these that actually changes raises its CheckedChanged handler, which
        ' recalculates. Nothing is selected yet, so no handler writes into perceptionDT.
        naturalVision.Checked = True
        normal.Checked = True
        taste.Checked = True
        touch.Checked = True
        smell.Checked = True
        sound.Checked = True
        sight.Checked = True

        ' Recalculates once more in case none of the Checked values above changed.
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Loads the selected character's stored flags into the vision and condition controls so they
    ''' show and edit that row.
    ''' </summary>
    Private Sub charactersListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles charactersListView.SelectedIndexChanged
        If charactersListView.SelectedItems.Count > 0 Then
            ' The list holds the rows of perceptionDT in the same order, so the item's position is
            ' the row index.
            PCNPCnum = charactersListView.SelectedItems.Item(0).Index
            ' Set before the assignments so each CheckedChanged raised by them skips its
            ' write-back but still recalculates.
            changedAutomatically = True
            naturalVision.Checked = perceptionDT.Rows(PCNPCnum).Item(3)
            augVision.Checked = perceptionDT.Rows(PCNPCnum).Item(4)
            normal.Checked = perceptionDT.Rows(PCNPCnum).Item(5)
            lowLight.Checked = perceptionDT.Rows(PCNPCnum).Item(6)
            thermo.Checked = perceptionDT.Rows(PCNPCnum).Item(7)
            distracted.Checked = perceptionDT.Rows(PCNPCnum).Item(8)
            wearingGloves.Checked = perceptionDT.Rows(PCNPCnum).Item(9)
            hasCold.Checked = perceptionDT.Rows(PCNPCnum).Item(10)
            painEditerTouch.Checked = perceptionDT.Rows(PCNPCnum).Item(11)
        End If
        ' Cleared even when nothing is selected, so a later user change is always written.
        changedAutomatically = False
        easyUpdateTargetNumber()
    End Sub



    ''' <summary>
    ''' Records natural sight for the selected row by setting column 3 and clearing column 4;
    ''' augVision's handler does the reverse, which keeps the pair opposite.
    ''' </summary>
    Private Sub naturalVision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles naturalVision.CheckedChanged
        ' Writes only when a row is selected and the change did not come from loading a selection.
        If charactersListView.SelectedItems.Count.Equals(0) = False And changedAutomatically = False Then
            perceptionDT.Rows(PCNPCnum).Item(3) = True
            perceptionDT.Rows(PCNPCnum).Item(4) = False
        End If
        easyUpdateTargetNumber()
    End Sub

    Private Sub augVision_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles augVision.CheckedChanged
        If charactersListView.SelectedItems.Count.Equals(0) = False And changedAutomatically = False Then
            perceptionDT.Rows(PCNPCnum).Item(3) = False
            perceptionDT.Rows(PCNPCnum).Item(4) = True
        End If
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Normal, lowLight and thermo each set one of columns 5 to 7 and clear the other two;
    ''' updateTargetNumber relies on this, because it tests lowLight and thermo in separate If
    ''' blocks.
    ''' </summary>
    Private Sub normal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles normal.CheckedChanged
        If charactersListView.SelectedItems.Count.Equals(0) = False And changedAutomatically = False Then
            perceptionDT.Rows(PCNPCnum).Item(5) = True
            perceptionDT.Rows(PCNPCnum).Item(6) = False
            perceptionDT.Rows(PCNPCnum).Item(7) = False
        End If
        easyUpdateTargetNumber()
    End Sub

    Private Sub lowLight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lowLight.CheckedChanged
        If charactersListView.SelectedItems.Count.Equals(0) = False And changedAutomatically = False Then
            perceptionDT.Rows(PCNPCnum).Item(5) = False
            perceptionDT.Rows(PCNPCnum).Item(6) = True
            perceptionDT.Rows(PCNPCnum).Item(7) = False
        End If
        easyUpdateTargetNumber()

    End Sub

    Private Sub thermo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles thermo.CheckedChanged
        If charactersListView.SelectedItems.Count.Equals(0) = False And changedAutomatically = False Then
            perceptionDT.Rows(PCNPCnum).Item(5) = False
            perceptionDT.Rows(PCNPCnum).Item(6) = False
            perceptionDT.Rows(PCNPCnum).Item(7) = True
        End If
        easyUpdateTargetNumber()

    End Sub


    ''' <summary>
    ''' Mirrors the checkbox into column 8. A distracted character gets +2 whatever senses are
    ''' checked.
    ''' </summary>
    Private Sub distracted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles distracted.CheckedChanged
        If charactersListView.SelectedItems.Count.Equals(0) = False And changedAutomatically = False Then
            If distracted.Checked = True Then
                perceptionDT.Rows(PCNPCnum).Item(8) = True
            Else : perceptionDT.Rows(PCNPCnum).Item(8) = False
            End If
        End If
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Column 10 adds +2 only while the taste sense is checked.
    ''' </summary>
    Private Sub hasCold_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hasCold.CheckedChanged
        If charactersListView.SelectedItems.Count.Equals(0) = False And changedAutomatically = False Then
            If hasCold.Checked = True Then
                perceptionDT.Rows(PCNPCnum).Item(10) = True
            Else : perceptionDT.Rows(PCNPCnum).Item(10) = False
            End If
        End If
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Column 9 adds +2 only while the touch sense is checked.
    ''' </summary>
    Private Sub wearingGloves_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wearingGloves.CheckedChanged
        If charactersListView.SelectedItems.Count.Equals(0) = False And changedAutomatically = False Then
            If wearingGloves.Checked = True Then
                perceptionDT.Rows(PCNPCnum).Item(9) = True
            Else : perceptionDT.Rows(PCNPCnum).Item(9) = False
            End If
        End If
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' For every listed character, refreshes the target number and then rolls and shows that
    ''' character's dice.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        changedAutomatically = True

        Dim i As Integer = 0
        ' For each list row, cDT becomes the id of the perceptionDT row whose id matches. If no
        ' row matches, cDT stays 0.
        For i = 0 To charactersListView.Items.Count - 1
            Dim j As Integer = 0
            Dim cDT As Integer = 0

            For Each perceptionDR In perceptionDT.Rows
                If perceptionDR.Item(0) = charactersListView.Items(i).SubItems(4).Text Then
                    cDT = perceptionDR.Item(0)
                Else : j += 1
                End If
            Next

            ' Refreshes subitem 2 for this row so the displayed target matches the current
            ' controls before the dice are shown.
            updateTargetNumber(i)

            ' The dice count is the character's augIntel or intel value from the file, picked by
            ' the setting in menuOne. The id is the character's row in charactersDT2, which is in
            ' file order.
            If menuOne.natOrAugIntel = "Augmented" Then
                rollEm(charactersDT2.Rows(cDT).Item("augIntel"))
            Else
                rollEm(charactersDT2.Rows(cDT).Item("intel"))
            End If
            Dim a As Integer = 0
            ' Clears the previous roll before the new dice are appended.
            charactersListView.Items(i).SubItems(3).Text = ""
            ' Traced: rollEm(3) gives slots {2, 14, 5, 0}, sorting makes {0, 2, 5, 14}, and the
            ' loop writes "02, 05, 14". With 0 dice the text stays empty.
            For a = 0 To GlobalDice2.Length - 1
                ' Skips the empty slot that rollD6 leaves at 0; since every real die is at least
                ' 1, sorting has put that slot first.
                If GlobalDice2(a) > 0 Then
                    ' Only the final, largest value is written without a trailing ", " separator.
                    If a < GlobalDice2.Length - 1 Then
                        ' Pads single digits with a leading zero, so 7 shows as 07 next to
                        ' exploded values like 15.
                        If GlobalDice2(a) < 10 Then
                            charactersListView.Items(i).SubItems(3).Text += "0" + GlobalDice2(a).ToString + ", "
                        Else : charactersListView.Items(i).SubItems(3).Text += GlobalDice2(a).ToString + ", "
                        End If
                    Else
                        If GlobalDice2(a) < 10 Then
                            charactersListView.Items(i).SubItems(3).Text += "0" + GlobalDice2(a).ToString
                        Else : charactersListView.Items(i).SubItems(3).Text += GlobalDice2(a).ToString
                        End If
                    End If
                End If
            Next
        Next

        changedAutomatically = False
    End Sub
    ''' <summary>
    ''' Recalculates every row. Column 11 is overwritten each time from the editingPain value in the
    ''' character file, matched by the row's id, so that value is what the touch modifier uses.
    ''' </summary>
    Public Sub easyUpdateTargetNumber()
        ' Relies on list index i matching perceptionDT row i; each row's id is then used as a row
        ' index into charactersDT2.
        Dim i As Integer = 0
        For i = 0 To charactersListView.Items.Count - 1
            ' The file value is text from the inferred schema, converted for the comparison.
            If charactersDT2.Rows(perceptionDT.Rows(i).Item(0)).Item("editingPain") = True Then
                perceptionDT.Rows(i).Item(11) = True
            Else : perceptionDT.Rows(i).Item(11) = False
            End If

            ' Runs once per listed character, so every target number is rebuilt on each control
            ' change.
            updateTargetNumber(i)


        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the target number in subitem 2 of list item count from a base of 4 plus modifiers
    ''' for edges, flaws, conditions and the checked senses.
    ''' </summary>
    Public Sub updateTargetNumber(ByVal count As Integer)
        Dim i As Integer = 0
        Dim cDT As Integer = 0

        ' cDT ends as the position of the perceptionDT row whose id matches the item's subitem 4.
        ' With ids "0", "1", "2" and item id "2", i counts two misses and cDT becomes 2. If
        ' nothing matches, cDT stays 0.
        For Each perceptionDR In perceptionDT.Rows
            If perceptionDR.Item(0) = charactersListView.Items(count).SubItems(4).Text Then
                cDT = i
            Else : i += 1
            End If
        Next

        ' Text becomes "4". Each later += or -= mixes the text with a number, so VB adds
        ' numerically and stores the result back as text, e.g. "4" + 6 gives "10", not "46".
        charactersListView.Items(count).SubItems(2).Text = 4

        ' The filter matches character_id against the row's id, the character's position in the
        ' file. This sets RowFilter on the table's shared DefaultView.
        Dim ILS As DataView = charactersDS2.Tables("edgeFlaw").DefaultView
        ILS.RowFilter = "character_id = " & perceptionDT.Rows(cDT).Item(0)

        ' ToTable copies only the rows that pass the filter, and column 0 is compared as the edge
        ' or flaw name.
        For Each charactersDR2 In ILS.ToTable.Rows
            ' Each matching Perceptive row lowers the target by 1, and each Oblivious row raises
            ' it by 1.
            If charactersDR2.Item(0) = "Perceptive" Then
                charactersListView.Items(count).SubItems(2).Text -= 1
            End If
            If charactersDR2.Item(0) = "Oblivious" Then
                charactersListView.Items(count).SubItems(2).Text += 1
            End If
        Next
        If perceptionDT.Rows(cDT).Item(8) = True Then
            charactersListView.Items(count).SubItems(2).Text += 2
        End If
        ' Sight modifiers count only while the sight sense is checked and this character's list
        ' item is checked; sound, smell, touch and taste do not test the item's check.
        If sight.Checked = True Then
            If charactersListView.Items(count).Checked = True Then
                If smallObject.Checked = True Then
                    charactersListView.Items(count).SubItems(2).Text += 6
                End If
                If objectHidden.Checked = True Then
                    charactersListView.Items(count).SubItems(2).Text += 2
                End If
                If objectBright.Checked = True Then
                    charactersListView.Items(count).SubItems(2).Text -= 2
                End If
                If actionVeryObvious.Checked = True Then
                    charactersListView.Items(count).SubItems(2).Text -= 4
                End If
                If actionNotObvious.Checked = True Then
                    charactersListView.Items(count).SubItems(2).Text += 4
                End If
                ' Normal vision (column 5) uses its own table. The lowLight and thermo tables are
                ' read only when column 5 is False, and each splits on natural (column 3) or
                ' augmented sight. Worked example: base 4, distracted +2, normal vision with
                ' minLight +6, gives 12.
                If perceptionDT.Rows(cDT).Item(5) = True Then
                    If fullDark.Checked = True Then
                        charactersListView.Items(count).SubItems(2).Text += 8
                    End If
                    If minLight.Checked = True Then
                        charactersListView.Items(count).SubItems(2).Text += 6
                    End If
                    If partialLight.Checked = True Then
                        charactersListView.Items(count).SubItems(2).Text += 2
                    End If
                    If glare.Checked = True Then
                        charactersListView.Items(count).SubItems(2).Text += 2
                    End If
                    If mist.Checked = True Then
                        charactersListView.Items(count).SubItems(2).Text += 2
                    End If
                    If lightSmokeFogRain.Checked = True Then
                        charactersListView.Items(count).SubItems(2).Text += 4
                    End If
                    If heavySmokeFogRain.Checked = True Then
                        charactersListView.Items(count).SubItems(2).Text += 6
                    End If
                    If thermalSmoke.Checked = True Then
                        charactersListView.Items(count).SubItems(2).Text += 4
                    End If
                Else
                    ' Low-light values differ by sight type; for example minLight adds 2 with
                    ' natural sight but 4 with augmented.
                    If perceptionDT.Rows(cDT).Item(6) = True Then
                        If perceptionDT.Rows(cDT).Item(3) = True Then
                            If fullDark.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 8
                            End If
                            If minLight.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 2
                            End If
                            If glare.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 2
                            End If
                            If lightSmokeFogRain.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 2
                            End If
                            If heavySmokeFogRain.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                            If thermalSmoke.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                        Else
                            If fullDark.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 8
                            End If
                            If minLight.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                            If partialLight.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 1
                            End If
                            If glare.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                            If mist.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 2
                            End If
                            If lightSmokeFogRain.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                            If heavySmokeFogRain.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 6
                            End If
                            If thermalSmoke.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                        End If
                    End If
                    ' Thermographic vision, split the same way by column 3; thermalSmoke adds 6
                    ' with natural sight and 8 with augmented.
                    If perceptionDT.Rows(cDT).Item(7) = True Then
                        If perceptionDT.Rows(cDT).Item(3) = True Then
                            If fullDark.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 2
                            End If
                            If minLight.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 2
                            End If
                            If partialLight.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 1
                            End If
                            If glare.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 2
                            End If
                            If thermalSmoke.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 6
                            End If
                        Else
                            If fullDark.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                            If minLight.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                            If partialLight.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 2
                            End If
                            If glare.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 4
                            End If
                            If heavySmokeFogRain.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 1
                            End If
                            If thermalSmoke.Checked = True Then
                                charactersListView.Items(count).SubItems(2).Text += 8
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Loud sounds lower the target and distance raises it. A grenade at -8 plus floorsAway at
        ' +6 leaves a net -2.
        If sound.Checked = True Then
            If singleShot.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 2
            End If
            If burstfire.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 4
            End If
            If suppressedBurst.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 2
            End If
            If fullAuto.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 6
            End If
            If suppressedFullAuto.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 4
            End If
            If grenade.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 8
            End If
            If personYell.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 2
            End If
            If roomsAway.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text += 2
            End If
            If sameFloor.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text += 4
            End If
            If floorsAway.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text += 6
            End If

        End If
        ' Smell modifiers: an obvious odor gives -4 and other odors give +2.
        If smell.Checked = True Then
            If odorObvious.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 4
            End If
            If otherOdors.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text += 2
            End If
        End If
        ' Extreme temperature lowers the target by 4. Gloves (column 9) and editingPain (column
        ' 11, as last rewritten by easyUpdateTargetNumber) raise it.
        If touch.Checked = True Then
            If extremeTemp.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 4
            End If
            If perceptionDT.Rows(cDT).Item(9) = True Then
                charactersListView.Items(count).SubItems(2).Text += 2
            End If
            ' When called from Button1_Click, this reads whatever easyUpdateTargetNumber last
            ' copied from the file.
            If perceptionDT.Rows(cDT).Item(11) = True Then
                charactersListView.Items(count).SubItems(2).Text += 4
            End If
        End If
        ' An obvious taste gives -4, and a character with a cold (column 10) gets +2.
        If taste.Checked = True Then
            If tasteObvious.Checked = True Then
                charactersListView.Items(count).SubItems(2).Text -= 4
            End If
            If perceptionDT.Rows(cDT).Item(10) = True Then
                charactersListView.Items(count).SubItems(2).Text += 2
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the sight controls. Hidden controls keep their Checked state, which counts
    ''' again once sight is rechecked, because updateTargetNumber tests sight.Checked first.
    ''' </summary>
    Private Sub sight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sight.CheckedChanged
        If sight.Checked = True Then
            Panel1.Visible = True
            Panel2.Visible = True
            minLight.Visible = True
            partialLight.Visible = True
            fullDark.Visible = True
            glare.Visible = True
            mist.Visible = True
            lightSmokeFogRain.Visible = True
            heavySmokeFogRain.Visible = True
            thermalSmoke.Visible = True
            smallObject.Visible = True
            objectHidden.Visible = True
            objectBright.Visible = True
            actionVeryObvious.Visible = True
            actionNotObvious.Visible = True
        Else
            Panel1.Visible = False
            Panel2.Visible = False
            minLight.Visible = False
            partialLight.Visible = False
            fullDark.Visible = False
            glare.Visible = False
            mist.Visible = False
            lightSmokeFogRain.Visible = False
            heavySmokeFogRain.Visible = False
            thermalSmoke.Visible = False
            smallObject.Visible = False
            objectHidden.Visible = False
            objectBright.Visible = False
            actionVeryObvious.Visible = False
            actionNotObvious.Visible = False
        End If
        ' Recalculates so the sight modifiers are added or dropped at once.
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Hiding the sound options leaves their Checked states as they were; updateTargetNumber
    ''' ignores them while sound is unchecked.
    ''' </summary>
    Private Sub sound_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sound.CheckedChanged
        If sound.Checked = True Then
            singleShot.Visible = True
            burstfire.Visible = True
            suppressedBurst.Visible = True
            fullAuto.Visible = True
            suppressedFullAuto.Visible = True
            grenade.Visible = True
            personYell.Visible = True
            roomsAway.Visible = True
            sameFloor.Visible = True
            floorsAway.Visible = True
        Else
            singleShot.Visible = False
            burstfire.Visible = False
            suppressedBurst.Visible = False
            fullAuto.Visible = False
            suppressedFullAuto.Visible = False
            grenade.Visible = False
            personYell.Visible = False
            roomsAway.Visible = False
            sameFloor.Visible = False
            floorsAway.Visible = False
        End If
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Smell options follow the same show and hide rule, and are ignored by updateTargetNumber
    ''' while smell is unchecked.
    ''' </summary>
    Private Sub smell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smell.CheckedChanged
        If smell.Checked = True Then
            odorObvious.Visible = True
            otherOdors.Visible = True
        Else
            odorObvious.Visible = False
            otherOdors.Visible = False
        End If
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Also hides wearingGloves and painEditerTouch; their per-character values (columns 9 and 11)
    ''' are skipped while touch is unchecked.
    ''' </summary>
    Private Sub touch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles touch.CheckedChanged
        If touch.Checked = True Then
            extremeTemp.Visible = True
            wearingGloves.Visible = True
            painEditerTouch.Visible = True
        Else
            extremeTemp.Visible = False
            wearingGloves.Visible = False
            painEditerTouch.Visible = False
        End If
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Also hides hasCold; column 10 is skipped while taste is unchecked.
    ''' </summary>
    Private Sub taste_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles taste.CheckedChanged
        If taste.Checked = True Then
            tasteObvious.Visible = True
            hasCold.Visible = True
        Else
            tasteObvious.Visible = False
            hasCold.Visible = False
        End If
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' The modifier controls from here on are not stored per character; updateTargetNumber reads
    ''' their Checked state directly, so these handlers only recalculate.
    ''' </summary>
    Private Sub tasteObvious_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tasteObvious.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub extremeTemp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles extremeTemp.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub otherOdors_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles otherOdors.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub burstfire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles burstfire.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub minLight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles minLight.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub odorObvious_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles odorObvious.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub singleShot_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles singleShot.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub partialLight_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles partialLight.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub suppressedBurst_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles suppressedBurst.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Full darkness adds 8 under normal vision, 8 with low-light and 2 or 4 with thermographic,
    ''' depending on sight type.
    ''' </summary>
    Private Sub fullDark_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fullDark.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub fullAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fullAuto.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub glare_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles glare.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub suppressedFullAuto_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles suppressedFullAuto.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub mist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mist.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' With only sound and grenade checked, the target goes from 4 to -4, so values below zero can
    ''' appear.
    ''' </summary>
    Private Sub grenade_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grenade.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub lightSmokeFogRain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lightSmokeFogRain.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub personYell_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles personYell.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub heavySmokeFogRain_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles heavySmokeFogRain.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub roomsAway_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles roomsAway.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub thermalSmoke_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles thermalSmoke.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub sameFloor_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sameFloor.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub smallObject_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smallObject.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub floorsAway_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles floorsAway.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub objectHidden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles objectHidden.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub objectBright_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles objectBright.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub actionVeryObvious_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles actionVeryObvious.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    Private Sub actionNotObvious_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles actionNotObvious.CheckedChanged
        easyUpdateTargetNumber()
    End Sub

    ''' <summary>
    ''' Only recalculates; column 11 comes from the file on every recalculation, so this box does
    ''' not change the stored editingPain value.
    ''' </summary>
    Private Sub painEditerTouch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles painEditerTouch.CheckedChanged
        easyUpdateTargetNumber()
    End Sub
End Class
