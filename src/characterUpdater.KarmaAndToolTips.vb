' Handles two jobs on the character form: charging karma for an attribute change, and copying each
' record's description into the tooltips of its grid row. spendKarmaTwo takes a point cost and an
' origin key naming the attribute. When the origin is intelligence, it first recomputes the skill
' and knowledge budgets that intelligence allows and refuses the lowering if spent points would go
' negative. Then, if spending is switched on, it either deducts the cost from goodKarma or puts
' the attribute back to its stored value. The tooltip methods pair each DataTable with its grid
' purely by index, so both must hold the same rows in the same order.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' points is the karma cost to charge, and origin is one of the keys compared below. A key
    ''' matching none of them skips the intelligence check and resets no control on failure, but the
    ''' karma is still charged or refused.
    ''' </summary>
    Public Sub spendKarmaTwo(ByVal points As Integer, ByVal origin As String)
        Dim availableSkillPoints, availableKnowledgePoints, intelnumber, totalIntel As Integer
        If origin = "intel" Then
            availableSkillPoints = 0
            availableKnowledgePoints = 0
            intelnumber = 0
            ' Effective intelligence includes augments, so all budget arithmetic below uses this
            ' sum rather than the natural value alone.
            intelnumber = intelNat.Value + totalIntelAugments
            ' Races with a selected index below 19 get five skill points and one and a half
            ' knowledge points per intelligence; others get three and one. Example: intelnumber 5,
            ' givenToLanguage 2 and kskillptsbought 0 give 25 - 2 = 23 skill points and Floor(7.5)
            ' + 2 = 9 knowledge points, against 13 and 7 for other races. givenToLanguage moves
            ' points from the skill budget to the knowledge budget.
            If raceComBox.SelectedIndex < 19 Then
                availableSkillPoints = (intelnumber * 5) - givenToLanguage + kskillptsbought 'Humans and pals have more aptitude
                availableKnowledgePoints = Math.Floor(intelnumber * 1.5) + givenToLanguage
            Else
                availableSkillPoints = (intelnumber * 3) - givenToLanguage + kskillptsbought 'other races learn more slowly
                availableKnowledgePoints = intelnumber + givenToLanguage
            End If
            ' Either flag drops the skill budget to the three-per-intelligence rate whatever the
            ' race, while the knowledge budget keeps its race-based value. Both flags set give the
            ' same result as one.
            If uneducated = True Then
                availableSkillPoints = (intelnumber * 3) - givenToLanguage + kskillptsbought
            End If
            If illiterate = True Then
                availableSkillPoints = (intelnumber * 3) - givenToLanguage + kskillptsbought
            End If

            Dim ii = 0
            ' Greater than 1 rather than 0, so a grid holding a single row skips the whole check.
            ' The loop walks skillsDT2 but reads ratings from skillsDataGrid at the same index.
            If skillsDataGrid.Rows.Count > 1 Then
                For ii = 0 To skillsDT2.Rows.Count - 1
                    If skillsDT2.Rows(ii).Item(1) = "Knowledge" Then
                        ' Column 1 of the table gives the skill type and cell 2 of the grid its
                        ' rating. Knowledge-type skills are paid from the skill budget. The
                        ' above/below test uses natural intelligence, while the split uses
                        ' intelnumber. With intelnumber 4, rating 6, skillCostAboveLA 2 and
                        ' skillCostUnderLA 1, the cost is 2*(6-4) + 4*1 = 8, and a rating of 3
                        ' costs 3*1 = 3.
                        If intelNat.Value < skillsDataGrid.Rows(ii).Cells(2).Value Then 'knowledge skill cost changes if above or below level attribute
                            availableSkillPoints = availableSkillPoints - ((menuOne.skillCostAboveLA * (skillsDataGrid.Rows(ii).Cells(2).Value - intelnumber)) + (intelnumber * menuOne.skillCostUnderLA))
                        Else
                            availableSkillPoints = availableSkillPoints - (skillsDataGrid.Rows(ii).Cells(2).Value * menuOne.skillCostUnderLA)
                        End If

                    ElseIf skillsDT2.Rows(ii).Item(1) = "Language" Then
                        ' Same cost formula as for Knowledge, but Language-type skills are charged
                        ' to the knowledge budget instead.
                        If intelNat.Value < skillsDataGrid.Rows(ii).Cells(2).Value Then
                            availableKnowledgePoints = availableKnowledgePoints - ((menuOne.skillCostAboveLA * (skillsDataGrid.Rows(ii).Cells(2).Value - intelnumber)) + (intelnumber * menuOne.skillCostUnderLA))
                        Else
                            availableKnowledgePoints = availableKnowledgePoints - (skillsDataGrid.Rows(ii).Cells(2).Value * menuOne.skillCostUnderLA)
                        End If
                    End If
                Next
                ' A negative budget means the current skills no longer fit the lower intelligence.
                ' In that case the natural value goes back to intelPts and stopHere is set.
                If availableKnowledgePoints < 0 Or availableSkillPoints < 0 Then
                    stopHere = True
                    intelNat.Value = intelPts
                    ' Negating points turns the charge into its opposite, so the karma step below
                    ' works with -points. A cost of 3 becomes -3, and goodKarma - (-3) raises
                    ' goodKarma by 3 when spending is checked.
                    points = 0 - points
                    MsgBox("You have already spent too many Knowledge or Language points to be able to lower your intelligence any further.", MsgBoxStyle.Exclamation, "Warning")
                End If
            End If

        End If

        ' Karma only moves when spendingCheckBox is checked. Otherwise the method does nothing
        ' beyond the intelligence check above.
        If spendingCheckBox.Checked = True Then
            ' A change that would take goodKarma below zero is refused, but reaching exactly zero
            ' is allowed. Example: goodKarma 4 with points 5 is refused, while points 4 leaves 0.
            If goodKarma.Value - points < 0 Then
                MsgBox("Sorry - you don't have enough points left to raise that attribute.", MsgBoxStyle.Exclamation, "Warning")
                ' Each origin key maps to one natural-value control and its stored previous value,
                ' and only the control matching origin is reset. autoChanged is True only while
                ' that reset happens.
                autoChanged = True
                If origin = "body" Then
                    bodyNat.Value = bodyPts
                End If
                If origin = "quick" Then
                    quickNat.Value = quickPts
                End If
                If origin = "str" Then
                    strNat.Value = strPts
                End If
                If origin = "char" Then
                    charNat.Value = charPts
                End If
                If origin = "intel" Then
                    intelNat.Value = intelPts
                End If
                If origin = "will" Then
                    willNat.Value = willPts
                End If
                If origin = "aBody" Then
                    animalBodyNat.Value = animalBodyPts
                End If
                If origin = "aQuick" Then
                    animalQuickNat.Value = animalQuickPts
                End If
                If origin = "aStr" Then
                    animalStrNat.Value = animalStrPts
                End If
                autoChanged = False
                stopHere = True
            Else
                ' On success the cost leaves goodKarma and is added to the running total. A
                ' negative points value therefore refunds karma and lowers totalPointsSpent.
                goodKarma.Value = goodKarma.Value - points
                totalPointsSpent = totalPointsSpent + points
            End If
        End If

    End Sub
    ''' <summary>
    ''' Sets the tooltip of every cell in a skill row to column 4 of the matching skillsDT2 row. The
    ''' loop variable is not read; ii carries the index, so the grid needs at least as many rows as
    ''' the table.
    ''' </summary>
    Public Sub skillToolTips()

        ' The empty check only skips the loop, which would do nothing on an empty table anyway.
        If skillsDT2.Rows.Count.Equals(0) = False Then
            Dim ii = 0
            For Each skillsDR In skillsDT2.Rows
                skillsDataGrid.Rows(ii).Cells(0).ToolTipText = skillsDT2.Rows(ii).Item(4)
                skillsDataGrid.Rows(ii).Cells(1).ToolTipText = skillsDT2.Rows(ii).Item(4)
                skillsDataGrid.Rows(ii).Cells(2).ToolTipText = skillsDT2.Rows(ii).Item(4)
                skillsDataGrid.Rows(ii).Cells(3).ToolTipText = skillsDT2.Rows(ii).Item(4)
                skillsDataGrid.Rows(ii).Cells(4).ToolTipText = skillsDT2.Rows(ii).Item(4)
                ii = ii + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for edges and flaws: cells 0 to 3 of each row take column 3 of edgesFlawsDT2.
    ''' </summary>
    Public Sub efToolTips()

        If edgesFlawsDT2.Rows.Count.Equals(0) = False Then
            Dim ii = 0
            For Each edgesFlawsDR In edgesFlawsDT2.Rows
                edgesFlawsDataGrid.Rows(ii).Cells(0).ToolTipText = edgesFlawsDT2.Rows(ii).Item(3)
                edgesFlawsDataGrid.Rows(ii).Cells(1).ToolTipText = edgesFlawsDT2.Rows(ii).Item(3)
                edgesFlawsDataGrid.Rows(ii).Cells(2).ToolTipText = edgesFlawsDT2.Rows(ii).Item(3)
                edgesFlawsDataGrid.Rows(ii).Cells(3).ToolTipText = edgesFlawsDT2.Rows(ii).Item(3)
                ii = ii + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Cells 0 to 7 of each spell row take column 7 of spellsDT2.
    ''' </summary>
    Public Sub spellToolTips()

        If spellsDT2.Rows.Count.Equals(0) = False Then
            Dim ii = 0
            For Each spellsDR In spellsDT2.Rows
                spellsDataGrid.Rows(ii).Cells(0).ToolTipText = spellsDT2.Rows(ii).Item(7)
                spellsDataGrid.Rows(ii).Cells(1).ToolTipText = spellsDT2.Rows(ii).Item(7)
                spellsDataGrid.Rows(ii).Cells(2).ToolTipText = spellsDT2.Rows(ii).Item(7)
                spellsDataGrid.Rows(ii).Cells(3).ToolTipText = spellsDT2.Rows(ii).Item(7)
                spellsDataGrid.Rows(ii).Cells(4).ToolTipText = spellsDT2.Rows(ii).Item(7)
                spellsDataGrid.Rows(ii).Cells(5).ToolTipText = spellsDT2.Rows(ii).Item(7)
                spellsDataGrid.Rows(ii).Cells(6).ToolTipText = spellsDT2.Rows(ii).Item(7)
                spellsDataGrid.Rows(ii).Cells(7).ToolTipText = spellsDT2.Rows(ii).Item(7)
                ii = ii + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Cells 0 to 4 of each power row take column 4 of powersDT2.
    ''' </summary>
    Public Sub powerToolTips()

        If powersDT2.Rows.Count.Equals(0) = False Then
            Dim ii = 0
            For Each powersDR In powersDT2.Rows
                powersDataGrid.Rows(ii).Cells(0).ToolTipText = powersDT2.Rows(ii).Item(4)
                powersDataGrid.Rows(ii).Cells(1).ToolTipText = powersDT2.Rows(ii).Item(4)
                powersDataGrid.Rows(ii).Cells(2).ToolTipText = powersDT2.Rows(ii).Item(4)
                powersDataGrid.Rows(ii).Cells(3).ToolTipText = powersDT2.Rows(ii).Item(4)
                powersDataGrid.Rows(ii).Cells(4).ToolTipText = powersDT2.Rows(ii).Item(4)
                ii = ii + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' The weapon rows come from a table on menuOne. Cells 0 to 15 of each WeaponsDataGrid row take
    ''' column 15 of menuOne.weaponsDT2.
    ''' </summary>
    Public Sub weaponToolTips()

        If menuOne.weaponsDT2.Rows.Count.Equals(0) = False Then
            Dim ii = 0
            ' Using menuOne.weaponsDR as the loop variable assigns each row to that member in
            ' turn, so after the loop it refers to the last row of the table.
            For Each menuOne.weaponsDR In menuOne.weaponsDT2.Rows
                WeaponsDataGrid.Rows(ii).Cells(0).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(1).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(2).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(3).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(4).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(5).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(6).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(7).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(8).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(9).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(10).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(11).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(12).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(13).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(14).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                WeaponsDataGrid.Rows(ii).Cells(15).ToolTipText = menuOne.weaponsDT2.Rows(ii).Item(15)
                ii = ii + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Cells 0 to 10 of each gear row take column 10 of menuOne.gearDT2. As in the weapons loop,
    ''' menuOne.gearDR is left set to the last row.
    ''' </summary>
    Public Sub gearToolTips()

        If menuOne.gearDT2.Rows.Count.Equals(0) = False Then
            Dim ii = 0
            For Each menuOne.gearDR In menuOne.gearDT2.Rows
                gearDataGrid.Rows(ii).Cells(0).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(1).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(2).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(3).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(4).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(5).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(6).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(7).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(8).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(9).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                gearDataGrid.Rows(ii).Cells(10).ToolTipText = menuOne.gearDT2.Rows(ii).Item(10)
                ii = ii + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Cells 0 to 14 of each cyberDataGrid row take column 14 of menuOne.cyberDT2, and
    ''' menuOne.cyberDR is left on the last row.
    ''' </summary>
    Public Sub cyberToolTips()

        If menuOne.cyberDT2.Rows.Count.Equals(0) = False Then
            Dim ii = 0
            For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
                cyberDataGrid.Rows(ii).Cells(0).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(1).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(2).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(3).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(4).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(5).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(6).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(7).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(8).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(9).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(10).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(11).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(12).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(13).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                cyberDataGrid.Rows(ii).Cells(14).ToolTipText = menuOne.cyberDT2.Rows(ii).Item(14)
                ii = ii + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Cells 0 to 11 of each cyberdeckDataGrid row take column 11 of deckDT2, which is the form's
    ''' own table rather than one on menuOne.
    ''' </summary>
    Public Sub deckToolTips()

        If deckDT2.Rows.Count.Equals(0) = False Then
            Dim ii = 0
            For Each deckDR In deckDT2.Rows
                cyberdeckDataGrid.Rows(ii).Cells(0).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(1).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(2).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(3).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(4).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(5).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(6).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(7).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(8).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(9).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(10).ToolTipText = deckDT2.Rows(ii).Item(11)
                cyberdeckDataGrid.Rows(ii).Cells(11).ToolTipText = deckDT2.Rows(ii).Item(11)
                ii = ii + 1
            Next
        End If
    End Sub


End Class
