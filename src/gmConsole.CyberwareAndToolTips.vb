' Derives cyberware-based state for the current character and fills in the grids' cell tooltips
' from their bound data tables. checkCyberware filters the "cyber" table of charactersDS down to
' the rows whose character_id equals PCNPCnum. It turns the first column of those rows into
' class-level flags, levels and a limb count, which other code on the form can then read. Each
' tooltip method walks one DataTable by position and copies a single column of that table onto
' every listed cell of the grid row with the same index. The tooltip methods therefore need the
' grids already populated, in the same row order as their tables.
Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes all cyberware fields from scratch each call, so an item removed since the last
    ''' call stops counting; with no matching rows every field is left at False or 0.
    ''' </summary>
    Sub checkCyberware()
        enhancedArticulation = False
        hasAPainEditor = False
        hasAdrenalPump = False
        traumaDamper = False
        adrenalPumpLevel = 0
        cyberlimbCount = 0
        mnemonicEnhancer = 0
        damageComp = 0
        ' The filter is applied to the table's shared DefaultView, so it stays in place for any
        ' other code that reads that view after this call.
        Dim cyberrows As DataView = charactersDS.Tables("cyber").DefaultView
        ' PCNPCnum is concatenated into the filter expression as a number, e.g. 12 gives
        ' "character_id = 12".
        cyberrows.RowFilter = "character_id = " & PCNPCnum.ToString

        ' ToTable copies the filtered rows into a new table, so the loop runs over that copy and
        ' not over the view.
        For Each cyberDR In cyberrows.ToTable.Rows
            ' Column 0 is matched by exact string equality, so any difference in spelling, spacing
            ' or case fails to match and the item is ignored.
            If cyberDR(0) = "Enhanced Articulation" Then
                enhancedArticulation = True
            End If
            ' Any of the 29 listed names adds one limb; each row counts on its own, so a character
            ' with "Full Arm, Cyber-Synthetic, Left" and "Hook Hand" ends with cyberlimbCount = 2,
            ' and two identical rows count twice.
            If cyberDR(0) = "Full Leg, Cyber-Synthetic, Left" _
            Or cyberDR(0) = "Full Leg, Cyber-Synthetic, Right" _
            Or cyberDR(0) = "Full Arm, Cyber-Synthetic, Left" _
            Or cyberDR(0) = "Full Arm, Cyber-Synthetic, Right" _
            Or cyberDR(0) = "Lower Leg, Cyber-Synthetic, Left" _
            Or cyberDR(0) = "Lower Leg, Cyber-Synthetic, Right" _
            Or cyberDR(0) = "Lower Arm, Cyber-Synthetic, Left" _
            Or cyberDR(0) = "Lower Arm, Cyber-Synthetic, Right" _
            Or cyberDR(0) = "Hand, Cyber-Synthetic, Left" _
            Or cyberDR(0) = "Hand, Cyber-Synthetic, Right" _
            Or cyberDR(0) = "Foot, Cyber-Synthetic, Left" _
            Or cyberDR(0) = "Foot, Cyber-Synthetic, Right" _
            Or cyberDR(0) = "Peg Leg, Full Leg" _
            Or cyberDR(0) = "Peg Leg, Lower Leg" _
            Or cyberDR(0) = "Kid Stealth Leg, Left" _
            Or cyberDR(0) = "Kid Stealth Leg, Right" _
            Or cyberDR(0) = "Hook Hand" _
            Or cyberDR(0) = "Full Leg, Cyber-Obvious, Left" _
            Or cyberDR(0) = "Full Leg, Cyber-Obvious, Right" _
            Or cyberDR(0) = "Full Arm, Cyber-Obvious, Left" _
            Or cyberDR(0) = "Full Arm, Cyber-Obvious, Right" _
            Or cyberDR(0) = "Lower Leg, Cyber-Obvious, Left" _
            Or cyberDR(0) = "Lower Leg, Cyber-Obvious, Right" _
            Or cyberDR(0) = "Lower Arm, Cyber-Obvious, Left" _
            Or cyberDR(0) = "Lower Arm, Cyber-Obvious, Right" _
            Or cyberDR(0) = "Hand, Cyber-Obvious, Left" _
            Or cyberDR(0) = "Hand, Cyber-Obvious, Right" _
            Or cyberDR(0) = "Foot, Cyber-Obvious, Left" _
            Or cyberDR(0) = "Foot, Cyber-Obvious, Right" _
            Then
                cyberlimbCount = cyberlimbCount + 1
            End If
            ' Levels are assigned rather than compared, so if a character has several level rows
            ' the row that comes last wins: Level 3 followed by Level 1 leaves mnemonicEnhancer at
            ' 1.
            If cyberDR(0) = "Mnemonic Enhancer, Level 1" Then
                mnemonicEnhancer = 1
            End If
            If cyberDR(0) = "Mnemonic Enhancer, Level 2" Then
                mnemonicEnhancer = 2
            End If
            If cyberDR(0) = "Mnemonic Enhancer, Level 3" Then
                mnemonicEnhancer = 3
            End If
            ' Same last-row-wins rule as the mnemonic levels; a name such as "Damage Compensators,
            ' Level 10" matches none of the nine checks and leaves damageComp unchanged.
            If cyberDR(0) = "Damage Compensators, Level 1" Then
                damageComp = 1
            End If
            If cyberDR(0) = "Damage Compensators, Level 2" Then
                damageComp = 2
            End If
            If cyberDR(0) = "Damage Compensators, Level 3" Then
                damageComp = 3
            End If
            If cyberDR(0) = "Damage Compensators, Level 4" Then
                damageComp = 4
            End If
            If cyberDR(0) = "Damage Compensators, Level 5" Then
                damageComp = 5
            End If
            If cyberDR(0) = "Damage Compensators, Level 6" Then
                damageComp = 6
            End If
            If cyberDR(0) = "Damage Compensators, Level 7" Then
                damageComp = 7
            End If
            If cyberDR(0) = "Damage Compensators, Level 8" Then
                damageComp = 8
            End If
            If cyberDR(0) = "Damage Compensators, Level 9" Then
                damageComp = 9
            End If
            If cyberDR(0) = "Pain Editor" Then
                hasAPainEditor = True
            End If
            ' Either pump level sets the flag and the level together, so hasAdrenalPump is True
            ' exactly when adrenalPumpLevel is 1 or 2.
            If cyberDR(0) = "Adrenal Pump, Level 1" Then
                hasAdrenalPump = True
                adrenalPumpLevel = 1
            End If
            If cyberDR(0) = "Adrenal Pump, Level 2" Then
                hasAdrenalPump = True
                adrenalPumpLevel = 2
            End If
            If cyberDR(0) = "Trauma Damper" Then
                traumaDamper = True
            End If
        Next

    End Sub

    ''' <summary>
    ''' Copies column 4 of each skillsDT row into the tooltip of cells 0 to 4 of the same-indexed
    ''' row of skillsDataGrid.
    ''' </summary>
    Sub skillToolTips()
        Dim rowNum As Integer
        Dim rowCount As Integer
        rowNum = 0
        rowCount = skillsDT.Rows.Count
        ' An empty table leaves the grid's tooltips untouched rather than clearing them.
        If Not rowCount.Equals(0) Then
            ' The loop variable is not read; rowNum is the index into both the table and the grid.
            ' The grid must have at least as many rows and cells as indexed here, or the indexer
            ' throws.
            For Each skillsDR In skillsDT.Rows
                ' The cell value is assigned to a String property, so a DBNull in the source
                ' column cannot convert and throws; that column needs text in every row.
                skillsDataGrid.Rows(rowNum).Cells(0).ToolTipText = skillsDT.Rows(rowNum).Item(4)
                skillsDataGrid.Rows(rowNum).Cells(1).ToolTipText = skillsDT.Rows(rowNum).Item(4)
                skillsDataGrid.Rows(rowNum).Cells(2).ToolTipText = skillsDT.Rows(rowNum).Item(4)
                skillsDataGrid.Rows(rowNum).Cells(3).ToolTipText = skillsDT.Rows(rowNum).Item(4)
                skillsDataGrid.Rows(rowNum).Cells(4).ToolTipText = skillsDT.Rows(rowNum).Item(4)
                rowNum = rowNum + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as skillToolTips: column 3 of edgesFlawsDT goes to cells 0 to 3 of
    ''' edgesFlawsDataGrid.
    ''' </summary>
    Sub efToolTips()
        Dim rowNum As Integer
        Dim rowCount As Integer
        rowNum = 0
        rowCount = edgesFlawsDT.Rows.Count
        If Not rowCount.Equals(0) Then
            ' Row i of the grid receives row i of the table, so sorting the grid apart from the
            ' table would attach descriptions to the wrong rows.
            For Each edgesFlawsDR In edgesFlawsDT.Rows
                edgesFlawsDataGrid.Rows(rowNum).Cells(0).ToolTipText = edgesFlawsDT.Rows(rowNum).Item(3)
                edgesFlawsDataGrid.Rows(rowNum).Cells(1).ToolTipText = edgesFlawsDT.Rows(rowNum).Item(3)
                edgesFlawsDataGrid.Rows(rowNum).Cells(2).ToolTipText = edgesFlawsDT.Rows(rowNum).Item(3)
                edgesFlawsDataGrid.Rows(rowNum).Cells(3).ToolTipText = edgesFlawsDT.Rows(rowNum).Item(3)
                rowNum = rowNum + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Column 7 of spellsDT is copied to cells 0 to 7 of spellsDataGrid, one row per table row.
    ''' </summary>
    Sub spellToolTips()
        Dim rowNum As Integer
        Dim rowCount As Integer
        rowNum = 0
        rowCount = spellsDT.Rows.Count
        If Not rowCount.Equals(0) Then
            ' A table row past the last grid row makes Rows(rowNum) throw, so the grid must be
            ' filled from spellsDT before this runs.
            For Each spellsDR In spellsDT.Rows
                spellsDataGrid.Rows(rowNum).Cells(0).ToolTipText = spellsDT.Rows(rowNum).Item(7)
                spellsDataGrid.Rows(rowNum).Cells(1).ToolTipText = spellsDT.Rows(rowNum).Item(7)
                spellsDataGrid.Rows(rowNum).Cells(2).ToolTipText = spellsDT.Rows(rowNum).Item(7)
                spellsDataGrid.Rows(rowNum).Cells(3).ToolTipText = spellsDT.Rows(rowNum).Item(7)
                spellsDataGrid.Rows(rowNum).Cells(4).ToolTipText = spellsDT.Rows(rowNum).Item(7)
                spellsDataGrid.Rows(rowNum).Cells(5).ToolTipText = spellsDT.Rows(rowNum).Item(7)
                spellsDataGrid.Rows(rowNum).Cells(6).ToolTipText = spellsDT.Rows(rowNum).Item(7)
                spellsDataGrid.Rows(rowNum).Cells(7).ToolTipText = spellsDT.Rows(rowNum).Item(7)
                rowNum = rowNum + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Column 4 of powersDT is copied to cells 0 to 4 of powersDataGrid by row index.
    ''' </summary>
    Sub powerToolTips()
        Dim rowNum As Integer
        Dim rowCount As Integer
        rowNum = 0
        rowCount = powersDT.Rows.Count
        If Not rowCount.Equals(0) Then
            For Each powersDR In powersDT.Rows
                powersDataGrid.Rows(rowNum).Cells(0).ToolTipText = powersDT.Rows(rowNum).Item(4)
                powersDataGrid.Rows(rowNum).Cells(1).ToolTipText = powersDT.Rows(rowNum).Item(4)
                powersDataGrid.Rows(rowNum).Cells(2).ToolTipText = powersDT.Rows(rowNum).Item(4)
                powersDataGrid.Rows(rowNum).Cells(3).ToolTipText = powersDT.Rows(rowNum).Item(4)
                powersDataGrid.Rows(rowNum).Cells(4).ToolTipText = powersDT.Rows(rowNum).Item(4)
                rowNum = rowNum + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Column 15 of weaponDT is copied to all sixteen cells, 0 to 15, of the matching
    ''' WeaponsDataGrid row.
    ''' </summary>
    Sub weaponToolTips()
        Dim rowNum As Integer
        Dim rowCount As Integer
        rowNum = 0
        rowCount = weaponDT.Rows.Count
        If Not rowCount.Equals(0) Then
            ' The loop assigns each row to menuOne.weaponsDR, so once the loop finishes that
            ' member holds the last row of weaponDT.
            For Each menuOne.weaponsDR In weaponDT.Rows
                ' As in every method here, the source column index equals the highest cell index
                ' written, here 15.
                WeaponsDataGrid.Rows(rowNum).Cells(0).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(1).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(2).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(3).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(4).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(5).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(6).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(7).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(8).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(9).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(10).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(11).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(12).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(13).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(14).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                WeaponsDataGrid.Rows(rowNum).Cells(15).ToolTipText = weaponDT.Rows(rowNum).Item(15)
                rowNum = rowNum + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Column 10 of gearDT is copied to cells 0 to 10 of the same-indexed gearDataGrid row.
    ''' </summary>
    Sub gearToolTips()
        Dim rowNum As Integer
        Dim rowCount As Integer
        rowNum = 0
        rowCount = gearDT.Rows.Count
        If Not rowCount.Equals(0) Then
            ' With three table rows, rowNum takes 0, 1 and 2, so grid rows 0 to 2 get tooltips and
            ' any further grid rows keep the ones they had.
            For Each gearDR In gearDT.Rows
                gearDataGrid.Rows(rowNum).Cells(0).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(1).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(2).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(3).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(4).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(5).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(6).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(7).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(8).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(9).ToolTipText = gearDT.Rows(rowNum).Item(10)
                gearDataGrid.Rows(rowNum).Cells(10).ToolTipText = gearDT.Rows(rowNum).Item(10)
                rowNum = rowNum + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Column 14 of cyberDT is copied to cells 0 to 14 of cyberDataGrid; this reads cyberDT, not
    ''' the filtered view that checkCyberware builds.
    ''' </summary>
    Sub cyberToolTips()
        Dim rowNum As Integer
        Dim rowCount As Integer
        rowNum = 0
        rowCount = cyberDT.Rows.Count
        If Not rowCount.Equals(0) Then
            ' The loop assigns each row to cyberDR, the same name checkCyberware uses as its loop
            ' variable.
            For Each cyberDR In cyberDT.Rows
                cyberDataGrid.Rows(rowNum).Cells(0).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(1).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(2).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(3).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(4).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(5).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(6).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(7).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(8).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(9).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(10).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(11).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(12).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(13).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                cyberDataGrid.Rows(rowNum).Cells(14).ToolTipText = cyberDT.Rows(rowNum).Item(14)
                rowNum = rowNum + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Column 11 of deckDT is copied to cells 0 to 11 of cyberdeckDataGrid, one grid row per table
    ''' row.
    ''' </summary>
    Sub deckToolTips()
        Dim rowNum As Integer
        Dim rowCount As Integer
        rowNum = 0
        rowCount = deckDT.Rows.Count
        If Not rowCount.Equals(0) Then
            ' As elsewhere, the grid needs at least twelve cells per row and at least as many rows
            ' as deckDT, or the indexer throws.
            For Each deckDR In deckDT.Rows
                cyberdeckDataGrid.Rows(rowNum).Cells(0).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(1).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(2).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(3).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(4).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(5).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(6).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(7).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(8).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(9).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(10).ToolTipText = deckDT.Rows(rowNum).Item(11)
                cyberdeckDataGrid.Rows(rowNum).Cells(11).ToolTipText = deckDT.Rows(rowNum).Item(11)
                rowNum = rowNum + 1
            Next
        End If
    End Sub

End Class
