' Manages the combat-round side of the GM console: rolling initiative for the checked characters,
' tracking how much of each dice pool they have spent, and showing natural or augmented
' attributes. Every handler works on the shared charactersDT table through a row index. The
' initiative button finds that index in list column 4 for each row, while the other handlers use
' PCNPCnum, which marks the character now shown. The initiative pass writes a score into column 3
' and a turn number into column 1 of the list, sorts by each in turn, and then reselects the first
' row. That reselection refreshes the shown character, because the pass has moved PCNPCnum to
' other rows. The remaining handlers store checkbox flags and spinner values back into the row,
' and swap the up and down button images as the mouse moves over them.
Imports System.Data.OleDb.OleDbConnection
Imports System.IO

Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

	 ''' <summary>
	 ''' Rolls initiative for every checked row, writes the score into column 3, and then orders the
	 ''' list through column 1. Unchecked rows are zeroed and not rolled. Ties are then broken,
	 ''' every listed row's spent pools are reset, and the adrenalin counter is advanced by one
	 ''' round.
	 ''' </summary>
	 Private Sub InitButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InitButton.Click
        ' Nothing as an Integer is 0, so the whole pass runs only when the list has rows. This
        ' also guarantees that Items(0) exists for the reselection at the end.
        If PCNPCListView.Items.Count <> Nothing Then
            For g = 0 To PCNPCListView.Items.Count - 1
                    Dim checked As Boolean
                    checked = PCNPCListView.Items(g).Checked
                    If checked = False Then 
                        ' Rows left out of combat get 0 for both turn number and score, so the
                        ' column 3 sort ranks them against the rolled scores rather than by stale
                        ' values.
                        PCNPCListView.Items(g).SubItems(1).Text = 0
                        PCNPCListView.Items(g).SubItems(3).Text = 0
                    Else
					Dim initCheck As Integer = 0
					Dim reactmod As Integer = 0
					' Column 4 holds the row index into charactersDT, and every later lookup for
					' this list row goes through it.
					Dim tempnum As Integer = CInt(PCNPCListView.Items(g).SubItems(4).Text)
					' The checkbox handlers store these flags as "true"/"false" and the character
					' form as "True"/"False", so they are read as Booleans.
					If CBool(charactersDT.Rows(tempnum)("initChecked"))
						initcheck = charactersDT.Rows(tempnum)("augInitDice")
					Else
						initcheck = charactersDT.Rows(tempnum)("initDice")
					End If
                    ' Animal form replaces the reaction value outright, whatever the reactChecked
                    ' flag says.
                    If charactersDT.Rows(tempnum)("inAnimalForm") = False
                    	Dim isAugmented As Boolean = CBool(charactersDT.Rows(tempnum)("reactChecked"))
						If isaugmented = True Then
							reactmod = charactersDT.Rows(tempnum)("augReact")
						Else
							reactmod = charactersDT.Rows(tempnum)("react")
						End If
					 Else
						reactmod = charactersDT.Rows(tempnum)("animalReact")
					 End If
					Rem Roll Init Dice
					Dim sRoll As Array = rollD6(initcheck,false)

					Rem Loop Through Pool adding successes to total
					For initcheck = initcheck - 1 To 0 Step -1
					    ' initcheck is reused as the loop counter, so every die from index
					    ' initcheck-1 down to 0 is added to reaction. For example, reaction 5 with
					    ' three dice rolling 4, 2 and 6 gives 17. This relies on rollD6 returning
					    ' at least initcheck values.
					    reactmod = reactmod + sRoll(initcheck)
					Next
					' When the row's own pain editor is on, no damage penalty applies. Otherwise stun
					' and physical each cost 1, 2 or 3 points, for at most -6 in total. damageComp is
					' the row's own; the reselect at the end scans the shown character again.
					PCNPCnum = tempnum
					' checkCyberware must run after PCNPCnum points at this row, so that
					' damageComp describes this character. As a result, PCNPCnum is left on the
					' last checked row when the loop ends.
					checkCyberware()
					If Not CBool(charactersDT.Rows(tempnum)("editingPain")) Then
						If charactersDT.Rows(tempnum)("stun") > 0 Then
							' Only positive damage is penalised, and any positive damage costs at
							' least 1, even when damageComp brings it below 3. For example, stun 7
							' with damageComp 2 leaves 5, which costs 2 points.
							If charactersDT.Rows(tempnum)("stun") - damageComp >= 6 Then
								reactmod = reactmod - 3
							ElseIf charactersDT.Rows(tempnum)("stun") - damageComp >= 3 Then
								reactmod = reactmod - 2
							Else
								reactmod = reactmod - 1
							End If
						End If
						If charactersDT.Rows(tempnum)("physical") > 0 Then
							If charactersDT.Rows(tempnum)("physical") - damageComp >= 6 Then
								reactmod = reactmod - 3
							ElseIf charactersDT.Rows(tempnum)("physical") - damageComp >= 3 Then
								reactmod = reactmod - 2
							Else
								reactmod = reactmod - 1
							End If
						End If
					End If
					' Projecting adds a flat 20 and skips every type bonus below.
					If charactersDT.Rows(tempnum)("projecting") = True
						reactmod = reactmod + 20
					Else
						' Each test compares the same single type value with different names, so
						' at most one of these bonuses is ever added.
						If CBool(charactersDT.Rows(tempnum)("type") = "Air Elemental") Then
							reactmod = reactmod + 12
						End If
						If CBool(charactersDT.Rows(tempnum)("type") = "Earth Elemental") Then
							reactmod = reactmod + 8
						End If
						If CBool(charactersDT.Rows(tempnum)("type") = "Fire Elemental") Then
							reactmod = reactmod + 11
						End If
						If CBool(charactersDT.Rows(tempnum)("type") = "Water Elemental") Then
							reactmod = reactmod + 11
						End If
						If CBool(charactersDT.Rows(tempnum)("type") = "City Spirit" or charactersDT.Rows(tempnum)("type") = "Field Spirit" or charactersDT.Rows(tempnum)("type") = "Hearth Spirit") Then
							reactmod = reactmod + 11
						End If
						If CBool(charactersDT.Rows(tempnum)("type") = "Desert Spirit" or charactersDT.Rows(tempnum)("type") = "Forest Spirit" or charactersDT.Rows(tempnum)("type") = "Mountain Spirit" or charactersDT.Rows(tempnum)("type") = "Prairie Spirit") Then
							reactmod = reactmod + 8
						End If
						If CBool(charactersDT.Rows(tempnum)("type") = "Mist Spirit" or charactersDT.Rows(tempnum)("type") = "Storm Spirit" or charactersDT.Rows(tempnum)("type") = "Wind Spirit") Then	
							reactmod = reactmod + 9
						End If
						If CBool(charactersDT.Rows(tempnum)("type") = "Lake Spirit" or charactersDT.Rows(tempnum)("type") = "River Spirit" or charactersDT.Rows(tempnum)("type") = "Sea Spirit" or charactersDT.Rows(tempnum)("type") = "Swamp Spirit") Then
							reactmod = reactmod + 12
						End If
					End If
					' Single-digit scores get a leading zero so their text is as wide as two-digit
					' scores. For example, 7 is written as "07" next to "12".
					If reactmod < 10
						PCNPCListView.Items(g).SubItems(3).Text = "0" + reactmod.ToString
					Else
						PCNPCListView.Items(g).SubItems(3).Text = reactmod.ToString
					End If
            	End If
            Next
        ' resort
        PCNPCListView.ListViewItemSorter = New ListViewItemComparer(3)
		' Setting the sorter makes the ListView sort at once, and clearing it again keeps that
		' order fixed. Later edits to column text then do not reorder rows during the steps below.
		PCNPCListView.ListViewItemSorter = Nothing
		' reset order of checked items
		Dim order As Integer = PCNPCListView.CheckedItems.Count
        ' Turn numbers count down in the current checked order. With three checked rows, the first
        ' gets 3, the next 2 and the last 1.
        For g As Integer = 0 To PCNPCListView.CheckedItems.Count - 1
        	PCNPCListView.CheckedItems(g).SubItems(1).Text = order
            order -= 1
        Next
		Rem Handle Initiative Tiebreakers
		Dim firstcontrol As Integer = 0
		Dim secondcontrol As Integer = 0
		' Compares every pair among the first CheckedItems.Count list positions. The pair's
		' charactersDT rows are taken from column 4 of the list items at those positions.
		For firstcontrol = 0 To PCNPCListView.CheckedItems.Count - 2
			Dim firstcontrolnum As Integer = CInt(PCNPCListView.Items(firstcontrol).SubItems(4).Text)
			For secondcontrol = firstcontrol + 1 To PCNPCListView.CheckedItems.Count - 1
				Dim secondcontrolnum As Integer = CInt(PCNPCListView.Items(secondcontrol).SubItems(4).Text)
				' Scores are compared as text, which the zero padding above makes consistent for
				' equal values.
				If PCNPCListView.Items(firstcontrol).SubItems(3).Text = PCNPCListView.Items(secondcontrol).SubItems(3).Text
					' A tie on score is settled first by augmented reaction, then by natural
					' reaction, and only then at random. In each case swapDown is called when the
					' earlier item loses.
					If charactersDT.Rows(firstcontrolnum)("augReact") = charactersDT.Rows(secondcontrolnum)("augReact") Then
						If charactersDT.Rows(firstcontrolnum)("react") = charactersDT.Rows(secondcontrolnum)("react") Then
							' A result of 1 from chooseBetween2 is the only random outcome that
							' swaps the pair; any other value keeps the current order.
							Dim chooser As Integer = chooseBetween2()
							If chooser = 1 Then
								swapDown(PCNPCListView.CheckedItems(firstcontrol), PCNPCListView.CheckedItems(secondcontrol))
							End if	
						ElseIf CInt(charactersDT.Rows(firstcontrolnum)("react")) < CInt(charactersDT.Rows(secondcontrolnum)("react")) Then
							swapDown(PCNPCListView.CheckedItems(firstcontrol), PCNPCListView.CheckedItems(secondcontrol))
						End if	
					ElseIf CInt(charactersDT.Rows(firstcontrolnum)("augReact")) < CInt(charactersDT.Rows(secondcontrolnum)("augReact")) Then
						swapDown(PCNPCListView.CheckedItems(firstcontrol), PCNPCListView.CheckedItems(secondcontrol))
					End If
				End if	
			Next
		Next
        ' Sorting on column 1 turns the turn numbers, after any tiebreak swaps, into the final
        ' list order. The sorter is then cleared again for the same reason as above.
        PCNPCListView.ListViewItemSorter = New ListViewItemComparer(1)
		PCNPCListView.ListViewItemSorter = Nothing
		For j = 0 To PCNPCListView.Items.Count - 1
            Dim co As Integer
            co = CInt(PCNPCListView.Items(j).SubItems(4).Text)
            ' Spent pools reset for every listed row, checked or not. These names differ in case
            ' from those the pool spinners write, but DataTable column lookup falls back to a
            ' case-insensitive match.
            charactersDT.Rows(co)("combatPoolUsed") = 0
            charactersDT.Rows(co)("spellPoolUsed") = 0
            charactersDT.Rows(co)("deckingPoolUsed") = 0
            charactersDT.Rows(co)("controlPoolUsed") = 0
            charactersDT.Rows(co)("taskPoolUsed") = 0
            charactersDT.Rows(co)("astralPoolUsed") = 0
        Next
		' Each press of the button uses up one round of adrenalin. Once the counter is at 0, the
		' pump flag is cleared on every row of charactersDT, including rows not shown in the list.
		If adrenalinWillLast > 0 Then
			adrenalinWillLast = adrenalinWillLast - 1
		Else
			For Each charactersDR In charactersDT.Rows
				If CBool(charactersDR("adrenalinPump") = True) Then
					charactersDR("adrenalinPump") = False
				End if
			Next
		End if
		' Deselecting first ensures the selection really changes, so the selection handlers run
		' even when row 0 was already selected. This reloads the display after PCNPCnum was moved
		' during the roll.
		PCNPCListView.Items(0).Selected = false
		PCNPCListView.Items(0).Selected = True
        End If
    End Sub
	''' <summary>
	''' Stores the spent Karma Pool for the shown character and caps the spinner at the pool size
	''' shown in KPool. The six pool handlers below follow the same pattern with their own columns
	''' and labels.
	''' </summary>
	Private Sub KarmaPUsed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KarmaPUsed.ValueChanged
		' A String compared with Nothing equals the empty string, so nothing is stored while no
		' pool size is shown.
		If KPool.Text <> Nothing
			charactersDT.Rows(PCNPCnum)("KarmaPoolUsed") = KarmaPUsed.Value
			' The value is stored before the cap is applied. Lowering Maximum below the current
			' Value makes the NumericUpDown set Value to the new Maximum. The pool text must be
			' numeric, or the implicit conversion throws.
			KarmaPUsed.Maximum = KPool.Text
		Else
			wait(10)
		End If
	End Sub
	''' <summary>
	''' Same pattern as the Karma handler, for the combat pool.
	''' </summary>
	Private Sub CombatPUsed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CombatPUsed.ValueChanged
		If CombatP.Text <> Nothing
			charactersDT.Rows(PCNPCnum)("CombatPoolUsed") = CombatPUsed.Value
			CombatPUsed.Maximum = CombatP.Text
		Else
			wait(10)
		End If
	End Sub
	''' <summary>
	''' Same pattern, for the spell pool.
	''' </summary>
	Private Sub SpellPUsed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpellPUsed.ValueChanged
		If SpellP.Text <> Nothing
			charactersDT.Rows(PCNPCnum)("SpellPoolUsed") = SpellPUsed.Value
			SpellPUsed.Maximum = SpellP.Text
		Else
			wait(10)
		End If
	End Sub
	''' <summary>
	''' Same pattern, for the astral pool.
	''' </summary>
	Private Sub AstralPUsed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AstralPUsed.ValueChanged
		If AstralP.Text <> Nothing
			charactersDT.Rows(PCNPCnum)("AstralPoolUsed") = AstralPUsed.Value
			AstralPUsed.Maximum = AstralP.Text
		Else
			wait(10)
		End If
	End Sub
	''' <summary>
	''' Same pattern, for the control pool.
	''' </summary>
	Private Sub ControlPUsed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlPUsed.ValueChanged
		If ControlP.Text <> Nothing
			charactersDT.Rows(PCNPCnum)("ControlPoolUsed") = ControlPUsed.Value
			ControlPUsed.Maximum = ControlP.Text
		Else
			wait(10)
		End If
	End Sub
	''' <summary>
	''' Same pattern, for the decking pool.
	''' </summary>
	Private Sub DeckingPUsed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeckingPUsed.ValueChanged
		If DeckingP.Text <> Nothing
			charactersDT.Rows(PCNPCnum)("DeckingPoolUsed") = DeckingPUsed.Value
			DeckingPUsed.Maximum = DeckingP.Text
		Else
			wait(10)
		End If
	End Sub
	''' <summary>
	''' Same pattern, for the task pool.
	''' </summary>
	Private Sub TaskPUsed_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskPUsed.ValueChanged
		If TaskP.Text <> Nothing
			charactersDT.Rows(PCNPCnum)("TaskPoolUsed") = TaskPUsed.Value
			TaskPUsed.Maximum = TaskP.Text
		Else
			wait(10)
		End If
	End Sub
    ''' <summary>
    ''' Greys out whichever reaction value is not in use, records the choice on the shown
    ''' character's row, and keeps the roll checkbox in step. The other attribute checkboxes below
    ''' repeat this pattern.
    ''' </summary>
    Private Sub reactCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles reactCheck.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If reactCheck.Checked Then
                ReactNat.ForeColor = Color.Gray
                ReactAug.ForeColor = Color.Black
                ReactNat.BackColor = Color.LightGray
                ReactAug.BackColor = Color.Empty
                ' The flag is stored as text, which is why the initiative pass reads it through
                ' CBool.
                charactersDT.Rows(PCNPCnum)("reactChecked") = "true"
                ' Keeps the reaction roll option matching the chosen reaction value.
                rRollAug.CheckState = CheckState.Checked
            Else
                ReactNat.ForeColor = Color.Black
                ReactAug.ForeColor = Color.Gray
                ReactAug.BackColor = Color.LightGray
                ReactNat.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("reactChecked") = "false"
                rRollAug.CheckState = CheckState.Unchecked
            End If
        Else
            ' With nothing selected, PCNPCnum may not name the shown character, so nothing is
            ' written.
            MsgBox("You must first select a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
    ''' <summary>
    ''' Selects natural or augmented initiative dice for the shown character. The initiative pass
    ''' reads the initChecked flag to choose between initDice and augInitDice.
    ''' </summary>
    Private Sub initCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles initCheck.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If initCheck.Checked Then
                InitNat.ForeColor = Color.Gray
                InitAug.ForeColor = Color.Black
                InitNat.BackColor = Color.LightGray
                InitAug.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("initChecked") = "true"
            Else
                InitNat.ForeColor = Color.Black
                InitAug.ForeColor = Color.Gray
                InitAug.BackColor = Color.LightGray
                InitNat.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("initChecked") = "false"
            End If
        Else
            MsgBox("You must first select a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the reaction checkbox, for body, with bRollAug kept in step.
    ''' </summary>
    Private Sub bodyCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles bodyCheck.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If bodyCheck.CheckState = CheckState.Checked Then
                BodNat.ForeColor = Color.Gray
                BodAug.ForeColor = Color.Black
                BodNat.BackColor = Color.LightGray
                BodAug.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("bodyChecked") = "true"
                bRollAug.CheckState = CheckState.Checked
            Else
                BodNat.ForeColor = Color.Black
                BodAug.ForeColor = Color.Gray
                BodAug.BackColor = Color.LightGray
                BodNat.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("bodyChecked") = "false"
                bRollAug.CheckState = CheckState.Unchecked
            End If
        Else
            MsgBox("You must first select a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
    ''' <summary>
    ''' Same pattern, for quickness, with qRollAug kept in step.
    ''' </summary>
    Private Sub quickCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles quickCheck.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If quickCheck.CheckState = CheckState.Checked Then
                QuickNat.ForeColor = Color.Gray
                QuickAug.ForeColor = Color.Black
                QuickNat.BackColor = Color.LightGray
                QuickAug.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("quickChecked") = "true"
                qRollAug.CheckState = CheckState.Checked
            Else
                QuickNat.ForeColor = Color.Black
                QuickAug.ForeColor = Color.Gray
                QuickAug.BackColor = Color.LightGray
                QuickNat.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("quickChecked") = "false"
                qRollAug.CheckState = CheckState.Unchecked
            End If
        Else
            MsgBox("You must first select a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
    End Sub
	''' <summary>
	''' Same pattern, for strength, with sRollAug kept in step.
	''' </summary>
	Private Sub strCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles strCheck.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If strCheck.CheckState = CheckState.Checked Then
                StrNat.ForeColor = Color.Gray
                StrAug.ForeColor = Color.Black
                StrNat.BackColor = Color.LightGray
                StrAug.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("strChecked") = "true"
                sRollAug.CheckState = CheckState.Checked
            Else
                StrNat.ForeColor = Color.Black
                StrAug.ForeColor = Color.Gray
                StrAug.BackColor = Color.LightGray
                StrNat.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("strChecked") = "false"
                sRollAug.CheckState = CheckState.Unchecked
            End If
        Else
            MsgBox("You must first select a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
	End Sub
	''' <summary>
	''' Same pattern, for charisma, with cRollAug kept in step.
	''' </summary>
	Private Sub charCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles charCheck.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If charCheck.CheckState = CheckState.Checked Then
                CharNat.ForeColor = Color.Gray
                CharAug.ForeColor = Color.Black
                CharNat.BackColor = Color.LightGray
                CharAug.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("charChecked") = "true"
                cRollAug.CheckState = CheckState.Checked
            Else
                CharNat.ForeColor = Color.Black
                CharAug.ForeColor = Color.Gray
                CharAug.BackColor = Color.LightGray
                CharNat.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("charChecked") = "false"
                cRollAug.CheckState = CheckState.Unchecked
            End If
        Else
            MsgBox("You must first select a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
	End Sub
	''' <summary>
	''' Same pattern, for intelligence. This one also records the choice as text in
	''' menuOne.natOrAugIntel.
	''' </summary>
	Private Sub intelCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles intelCheck.CheckedChanged
        If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If intelCheck.CheckState = CheckState.Checked Then
                IntelNat.ForeColor = Color.Gray
                IntelAug.ForeColor = Color.Black
                IntelNat.BackColor = Color.LightGray
                IntelAug.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("intelChecked") = "true"
                menuOne.natOrAugIntel = "Augmented"
                iRollAug.CheckState = CheckState.Checked
            Else
                IntelNat.ForeColor = Color.Black
                IntelAug.ForeColor = Color.Gray
                IntelAug.BackColor = Color.LightGray
                IntelNat.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("intelChecked") = "false"
                menuOne.natOrAugIntel = "Natural"
                iRollAug.CheckState = CheckState.Unchecked
            End If
        Else
            MsgBox("You must first select a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
	End Sub
	''' <summary>
	''' Same pattern, for willpower, with wRollAug kept in step.
	''' </summary>
	Private Sub willCheck_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles willCheck.CheckedChanged
    If Not PCNPCListView.SelectedItems.Count.Equals(0) Then
            If willCheck.CheckState = CheckState.Checked Then
                WillNat.ForeColor = Color.Gray
                WillAug.ForeColor = Color.Black
                WillNat.BackColor = Color.LightGray
                WillAug.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("willChecked") = "true"
                wRollAug.CheckState = CheckState.Checked

            Else
                WillNat.ForeColor = Color.Black
                WillAug.ForeColor = Color.Gray
                WillAug.BackColor = Color.LightGray
                WillNat.BackColor = Color.Empty
                charactersDT.Rows(PCNPCnum)("willChecked") = "false"
                wRollAug.CheckState = CheckState.Unchecked
            End If
        Else
            MsgBox("You must first select a character.", MsgBoxStyle.Exclamation, "Warning")
        End If
	End Sub
	''' <summary>
	''' Shows the hover image for the up button, loaded from a resource embedded in menuOne's
	''' assembly under menuOne.myNamespace.
	''' </summary>
	Private Sub listviewup_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listViewUp.MouseMove
    Dim textureStream As Stream = menuOne.exAssembly.GetManifestResourceStream(menuOne.myNamespace + ".upButtonHover.jpg")
		        Dim loaded As New Bitmap(textureStream)
		        ' A Bitmap built from a stream needs that stream for its whole lifetime. Copying
		        ' it into a second Bitmap detaches it, so the first bitmap and the stream can be
		        ' closed.
		        Dim bMap = New Bitmap(loaded)
		        loaded.Dispose()
		        Dim oldImage As Image = Me.listViewUp.Image
		        Me.listViewUp.Image = bMap
		        ' MouseMove fires on every small movement, so each replaced image is disposed here
		        ' rather than left to pile up.
		        If oldImage IsNot Nothing Then oldImage.Dispose()
			    textureStream.Close()
	End Sub
	''' <summary>
	''' Restores the plain up image when the pointer leaves the button.
	''' </summary>
	Private Sub listviewup_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles listViewUp.MouseLeave
		Dim textureStream As Stream = menuOne.exAssembly.GetManifestResourceStream(menuOne.myNamespace + ".upButton.jpg")
		        Dim loaded As New Bitmap(textureStream)
		        Dim bMap = New Bitmap(loaded)
		        loaded.Dispose()
		        Me.listViewUp.Image = bMap
			    textureStream.Close()
	End Sub
	''' <summary>
	''' Shows the pressed image while the mouse button is held down.
	''' </summary>
	Private Sub listviewup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listViewUp.MouseDown
		Dim textureStream As Stream = menuOne.exAssembly.GetManifestResourceStream(menuOne.myNamespace + ".upButtonClick.jpg")
		        Dim loaded As New Bitmap(textureStream)
		        Dim bMap = New Bitmap(loaded)
		        loaded.Dispose()
		        Me.listViewUp.Image = bMap
			    textureStream.Close()
	End Sub
    ''' <summary>
    ''' Returns to the plain up image when the mouse button is released.
    ''' </summary>
    Private Sub listviewup_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listViewUp.MouseUp
		Dim textureStream As Stream = menuOne.exAssembly.GetManifestResourceStream(menuOne.myNamespace + ".upButton.jpg")
		        Dim loaded As New Bitmap(textureStream)
		        Dim bMap = New Bitmap(loaded)
		        loaded.Dispose()
		        Me.listViewUp.Image = bMap
			    textureStream.Close()
     End Sub
	''' <summary>
	''' Hover image for the down button, loaded and copied the same way as the up button's, with the
	''' old image disposed.
	''' </summary>
	Private Sub listviewdown_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listViewDown.MouseMove
		Dim textureStream As Stream = menuOne.exAssembly.GetManifestResourceStream(menuOne.myNamespace + ".downButtonHover.jpg")
		        Dim loaded As New Bitmap(textureStream)
		        Dim bMap = New Bitmap(loaded)
		        loaded.Dispose()
		        Dim oldImage As Image = Me.listViewDown.Image
		        Me.listViewDown.Image = bMap
		        If oldImage IsNot Nothing Then oldImage.Dispose()
			    textureStream.Close()
	End Sub
	''' <summary>
	''' Restores the plain down image when the pointer leaves the button.
	''' </summary>
	Private Sub listviewdown_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles listViewDown.MouseLeave
    Dim textureStream As Stream = menuOne.exAssembly.GetManifestResourceStream(menuOne.myNamespace + ".downButton.jpg")
		        Dim loaded As New Bitmap(textureStream)
		        Dim bMap = New Bitmap(loaded)
		        loaded.Dispose()
		        Me.listViewDown.Image = bMap
			    textureStream.Close()
	End Sub
    ''' <summary>
    ''' Shows the pressed down image while the mouse button is held.
    ''' </summary>
    Private Sub listviewdown_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listViewDown.MouseDown
    Dim textureStream As Stream = menuOne.exAssembly.GetManifestResourceStream(menuOne.myNamespace + ".downButtonClick.jpg")
		        Dim loaded As New Bitmap(textureStream)
		        Dim bMap = New Bitmap(loaded)
		        loaded.Dispose()
		        Me.listViewDown.Image = bMap
			    textureStream.Close()
    End Sub
End Class
