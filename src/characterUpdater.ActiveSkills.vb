Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

 ''' <summary>
 ''' Adds the chosen skill to skillsDT2 after a duplicate check and a karma charge, optionally with
 ''' a martial-art maneuver row, then regreys the special rows. SelectionChangeCommitted fires only
 ''' on a user choice, not when code sets the selection.
 ''' </summary>
 Private Sub aSkillsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aSkillsComBox.SelectionChangeCommitted

    ' The loop does not exit on a match, so the warning shows once for each row with the same
    ' name.
    For Each skillsDR In skillsDT2.Rows

      ' Column 0 holds the skill name in both tables, so the chosen combo item is compared with
      ' each owned skill's name and an owned skill is refused before any dialog opens or any karma
      ' moves.
      If skillsDR(0) = aSkillsComBox.SelectedItem Then
        MsgBox("You already have that skill.", MsgBoxStyle.Exclamation, "Warning")
        ' Setting the form-level stopHere flag skips the whole add block below, while the grey-out
        ' pass still runs and the flag is cleared at the end of the handler.
        stopHere = True
      End If
    Next

    ' stopHere here carries the duplicate result. Further down it is also read after each karma
    ' charge and set once rows have been added, so one flag gates every add.
    If stopHere = False Then

      ' One row object serves the whole selection. If a dialog is cancelled or a charge is
      ' refused, this row is simply left unused and skillsDT2 is unchanged.
      Dim rowUponRows As DataRow
      ' NewRow only builds a detached row with skillsDT2's columns. Nothing is in the table until
      ' Rows.Add.
      rowUponRows = skillsDT2.NewRow

      ' The loop does not stop at the first match. A name that occurs twice in skillsDT would open
      ' the points dialog twice.
      For Each skillsDR In skillsDT.Rows

        ' skillsDT is searched by the same column-0 name to find the full row whose values get
        ' copied into the new skillsDT2 row.
        If skillsDR(0) = aSkillsComBox.SelectedItem Then
          ' Setting ItemArray throws if the source has more values than skillsDT2 has columns, so
          ' both tables must keep the same column layout.
          rowUponRows.ItemArray = skillsDR.ItemArray
          ' tempChangeHolder stays at -1 only for the span of this selection and is put back to 0
          ' at the end of the handler, whichever path is taken.
          menuOne.tempChangeHolder = -1
          ' Cancelling the points dialog adds nothing and charges nothing.
          If changeANumber.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The copied column 2 is overwritten with the points chosen in the dialog, so the
            ' source row's own value in that column is not kept.
            rowUponRows(2) = changeANumber.howManyPoints.Value
            ' The skill's linked attribute becomes the cost modifier, and the same modifier is
            ' reused whenever this charge is taken back.
            Dim modify1 As Integer = checkSkills(skillsDR("linkAtt"))
            ' The charge comes before any row is added, so karma moves first and rows follow only
            ' if the charge stands. Choosing 5 points gives spendKarmaOne(5, 0, "skill", m), where
            ' m is checkSkills of the skill's linkAtt value. Convert.ToInt32 rounds a fractional
            ' Decimal to the nearest whole number with halves to even, so 2.5 would charge 2 while
            ' column 2 keeps 2.5.
            spendKarmaOne(Convert.ToInt32(changeANumber.howManyPoints.Value), 0, "skill", modify1)

            ' stopHere is read again after the charge, so a charge that sets it leaves the row
            ' unadded, and this path makes no refund.
            If stopHere = False Then

              ' Each of the twelve style-group blocks below runs the same steps and differs only
              ' in the names it matches and the group name it sends to the picker. No name appears
              ' in two lists, so a skill enters at most one block.
              If skillsDR(0) = "Aikido" Or skillsDR(0) = "Jujitsu" Or skillsDR(0) = "Sambo" Then
                ' The maneuver offer starts above 3 points. With 3 the skill skips every block and
                ' is added by the plain add at the end, while with 4 the picker opens.
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  ' Each style group sends the picker the name of its first style, so for example
                  ' Jujitsu and Sambo both show the Aikido maneuvers. A new style must be added to
                  ' a group, or given its own block, to offer maneuvers.
                  menuOne.whichMartialArt = "Aikido"
                  ' Cancelling the picker keeps neither row and takes back the skill charge
                  ' already made. The maneuver charge is only made after OK.
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' A maneuver costs a flat 2 with modifier 0, whatever the skill's linked
                    ' attribute or points. A 5-point Karate purchase with a maneuver therefore
                    ' makes two charges, 5 for the skill and then 2 for the maneuver.
                    spendKarmaOne(2, 0, "maneuver", 0)
                    ' stopHere is checked again so that a refused maneuver charge blocks both
                    ' rows, not only the maneuver row.
                    If stopHere = False Then
                      ' The skill row is added before the maneuver row, so the maneuver always
                      ' follows its skill in skillsDT2.
                      skillsDT2.Rows.Add(rowUponRows)

                      ' The maneuver row is built from scratch rather than copied, and apart from
                      ' the picked name every value in it is fixed.
                      newrow = skillsDT2.NewRow
                      ' Column 0 takes the item the user picked in pickAManeuver's ComboBox1.
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      ' The grey-out pass below matches on this type text in column 1.
                      newrow(1) = "Maneuver"
                      ' Column 2 is 0 because the maneuver's karma was the flat 2 charged above,
                      ' not a points value.
                      newrow(2) = 0
                      ' Columns 3 and 4 get the same fixed text for every maneuver, whatever the
                      ' style group.
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      ' Count - 2 is the second-to-last grid row. Where the grid ends in its blank
                      ' new-row entry, that is the maneuver row just added, and its column 1 cell
                      ' becomes selected.
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      ' Setting stopHere after a successful add keeps the plain add at the end
                      ' from inserting the skill row a second time.
                      stopHere = True
                    Else
                      ' The skill charge went through but the maneuver charge was refused, so only
                      ' the skill charge is taken back. The points go as the second argument with
                      ' 0 as the first, the reverse of how they were charged.
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    ' stopHere is set before the refund so the plain add at the end skips this
                    ' skill as well.
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Arnis De Mano, Escrima and Kali share one maneuver list, which is opened under the
              ' name Arnis De Mano.
              If skillsDR(0) = "Arnis De Mano" Or skillsDR(0) = "Escrima" Or skillsDR(0) = "Kali" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Arnis De Mano"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Brawling, Boxing and Pitfighting share the list opened under Brawling.
              If skillsDR(0) = "Brawling" Or skillsDR(0) = "Boxing" Or skillsDR(0) = "Pitfighting" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Brawling"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Capoeira and Carromeleg form a two-name group, and only Capoeira is sent to the
              ' picker.
              If skillsDR(0) = "Capoeira" Or skillsDR(0) = "Carromeleg" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Capoeira"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Karate and Kenpo share the list opened under Karate.
              If skillsDR(0) = "Karate" Or skillsDR(0) = "Kenpo" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Karate"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Kung Fu, Hwarang-do and Wushu share the list opened under Kung Fu.
              If skillsDR(0) = "Kung Fu" Or skillsDR(0) = "Hwarang-do" Or skillsDR(0) = "Wushu" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Kung Fu"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Muay Thai, Kickboxing and Savate share the list opened under Muay Thai.
              If skillsDR(0) = "Muay Thai" Or skillsDR(0) = "Kickboxing" Or skillsDR(0) = "Savate" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Muay Thai"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Ninjutsu is a group of one, so the name sent to the picker is the skill's own
              ' name.
              If skillsDR(0) = "Ninjutsu" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Ninjutsu"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Pentjak-Silat is likewise a group of one and sends its own name.
              If skillsDR(0) = "Pentjak-Silat" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Pentjak-Silat"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Tae Kwon Do and Hapkido share the list opened under Tae Kwon Do.
              If skillsDR(0) = "Tae Kwon Do" Or skillsDR(0) = "Hapkido" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Tae Kwon Do"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' The apostrophe inside the quoted Tai Chi Ch'uan is part of the string and does not
              ' start a comment, so both the match and the group name keep it.
              If skillsDR(0) = "Tai Chi Ch'uan" Or skillsDR(0) = "Tai Chi Wu" Or skillsDR(0) = "Tai Chi Chen" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Tai Chi Ch'uan"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Wildcat is the last group. A skill outside all twelve lists never opens the picker
              ' and goes straight to the plain add below.
              If skillsDR(0) = "Wildcat" Then
                If changeANumber.howManyPoints.Value > 3 Then
                  'Martial Arts Specials
                  Dim newrow As DataRow
                  menuOne.whichMartialArt = "Wildcat"
                  If pickAManeuver.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    spendKarmaOne(2, 0, "maneuver", 0)
                    If stopHere = False Then
                      skillsDT2.Rows.Add(rowUponRows)

                      newrow = skillsDT2.NewRow
                      newrow(0) = pickAManeuver.ComboBox1.SelectedItem
                      newrow(1) = "Maneuver"
                      newrow(2) = 0
                      newrow(3) = "Strength"
                      newrow(4) = "CC.90"
                      skillsDT2.Rows.Add(newrow)
                      skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
                      stopHere = True
                    Else
                      Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                      spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                    End If
                  Else
                    stopHere = True
                    Dim modify2 As Integer = checkSkills(skillsDR("linkAtt"))
                    spendKarmaOne(0, Convert.ToInt32(changeANumber.howManyPoints.Value), "skill", modify2)
                  End If
                End If
              End If


              ' Plain skills, and martial arts bought at three points or fewer, are added here
              ' exactly once.
              If stopHere = False Then
                ' stopHere is still False here only when no group block added rows and no cancel
                ' or refused charge stopped the add.
                skillsDT2.Rows.Add(rowUponRows)
                ' The same Count - 2 rule selects the column 1 cell of the skill row just added.
                skillsDataGrid.Rows(skillsDataGrid.Rows.Count - 2).Cells(1).Selected = True
              End If
            End If
          End If
        End If
      Next

    End If

    'graying out specializations
    If skillsDataGrid.Rows.Count > 2 Then
      ' The grey colour lives only on the grid rows and is not stored in the table, so every
      ' matching row is greyed again on each call. The nested loops cost table rows times grid
      ' rows.
      For Each grayRow As DataRow In skillsDT2.Rows
        ' Only these two column-1 types are marked. Every other row keeps whatever back colour it
        ' already has.
        If grayRow(1) = "Specialization" Or grayRow(1) = "Maneuver" Then

          ' loopCount indexes grid rows, not table rows, so the match does not depend on the grid
          ' and skillsDT2 being in the same order.
          Dim loopCount As Integer = 0
          ' The loop stops at Count - 2, so the grid's last row is never greyed.
          For loopCount = 0 To skillsDataGrid.Rows.Count - 2

            ' Only the type text in column 1 is compared, so every grid row of a listed type is
            ' greyed, whichever table row found it.
            If grayRow(1) = skillsDataGrid.Rows(loopCount).Cells(1).Value Then
              ' The colour is set on the row's DefaultCellStyle, so every cell in that grid row
              ' shows grey.
              skillsDataGrid.Rows(loopCount).DefaultCellStyle.BackColor = Color.LightGray
            End If
          Next
        End If
      Next
    End If

    ' Every path ends here, so the next selection always starts with stopHere False, including
    ' after a duplicate warning.
    stopHere = False

    ' This runs on every path, including the duplicate path, where the points dialog never opened.
    changeANumber.Dispose()
    ' This pairs with the -1 set before the points dialog and restores the value on every path,
    ' including the duplicate path.
    menuOne.tempChangeHolder = 0
    ' Cleared so a later picker call cannot see the style group from this selection.
    menuOne.whichMartialArt = ""
    ' Tooltips are rebuilt after the grid's rows may have changed.
    skillToolTips()
  End Sub


End Class
