' Partial form class that lays out each tab's data grids when the tab is picked, puts per-row
' tooltip text on grid cells, and fills the skill and spirit combo boxes.
' TabControl1_SelectedIndexChanged sizes or hides columns by fixed index for the grids on the
' chosen tab, then calls that tab's tooltip routines. vehicleToolTips and geasaToolTips copy one
' column of a DataTable into the tooltips of the matching grid row. populateSkills walks skillsDT
' and calls checkBooks for each row. checkBooks leaves its answer in the shared field
' skipItemFromDisallowedBook, so the flag must be read right after each call.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    'need to declare variables to keep referenced between mehtods.

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        'refrormat the data grids according to what tab is picked.  It's mostly to change column names.
        'or it has to do withthe fact that teh SRII character created datagrids in the pdf as a custom datagrid object,
        'and I simply can't get this thing to match it.  So I go with this hack.
        'Did that, and then realized I just as easily could have set my own tool tips.... DANGIT.
        If TabControl1.SelectedIndex = 1 Then 'contacts
            ' Index 1 is the contacts tab. Every index used below must exist in the grid's column
            ' collection, or the indexer throws. Visible contact widths total 100 + 40 + 152 =
            ' 292.
            contactsDataGrid.Columns(0).Width = 100
            contactsDataGrid.Columns(1).Width = 40
            contactsDataGrid.Columns(2).Visible = False 'make sure refrence isn't seen
            contactsDataGrid.Columns(3).Width = 152
            ' The credstick grid sits on the same tab, so it is sized here too. Its four columns
            ' total 113 + 113 + 113 + 114 = 453.
            credstickDataGrid.Columns(0).Width = 113
            credstickDataGrid.Columns(1).Width = 113
            credstickDataGrid.Columns(2).Width = 113
            credstickDataGrid.Columns(3).Width = 114
        End If

        ' Columns 2 and 3 are hidden, so only name and the 40-wide column show before efToolTips
        ' sets the tooltips.
        If TabControl1.SelectedIndex = 2 Then 'edges/flaws
            edgesFlawsDataGrid.Columns(0).Width = 150
            edgesFlawsDataGrid.Columns(1).Width = 40
            edgesFlawsDataGrid.Columns(2).Visible = False 'make sure refrence isn't seen
            edgesFlawsDataGrid.Columns(3).Visible = False
            'create a use tooltip for the folws
            efToolTips()


        End If

        ' Only the first three skill columns stay visible. Columns 3 and 4 are hidden before
        ' skillToolTips runs.
        If TabControl1.SelectedIndex = 3 Then 'skills
            skillsDataGrid.Columns(0).Width = 131
            skillsDataGrid.Columns(1).Width = 80
            skillsDataGrid.Columns(2).Width = 34
            skillsDataGrid.Columns(3).Visible = False
            skillsDataGrid.Columns(4).Visible = False
            'create a use tooltip for the skills
            skillToolTips()
        End If
        ' Four grids share this tab: spells, powers, spirits and geasa. Tooltips are set here only
        ' for spells and powers, and geasaToolTips is not called from this handler.
        If TabControl1.SelectedIndex = 4 Then 'magicians
            spellsDataGrid.Columns(0).Width = 125 'name
            spellsDataGrid.Columns(1).Width = 40 'type
            spellsDataGrid.Columns(2).Width = 41 'Range
            spellsDataGrid.Columns(3).Width = 67 'duration
            spellsDataGrid.Columns(4).Width = 52 'damage
            spellsDataGrid.Columns(5).Width = 70 'book
            ' Column 5 stays visible at 70 wide, while columns 6 and 7 are hidden.
            spellsDataGrid.Columns(6).Visible = False 'book
            spellsDataGrid.Columns(7).Visible = False 'use

            powersDataGrid.Columns(0).Width = 133 'name
            powersDataGrid.Columns(1).Width = 40 'type
            powersDataGrid.Columns(2).Visible = False
            powersDataGrid.Columns(3).Visible = False
            powersDataGrid.Columns(4).Visible = False
            'create a use tooltip for them
            spiritsDataGrid.Columns(0).Width = 100
            spiritsDataGrid.Columns(1).Width = 67 'force
            spiritsDataGrid.Columns(2).Width = 40 'services
            spiritsDataGrid.Columns(3).Width = 50
            ' The single visible geas column takes the full 236 width. Column 1 is hidden, and
            ' geasaToolTips reads column 1 of geasDT2 for its tooltip text.
            geasaDataGrid.Columns(0).Width = 236 'geas
            geasaDataGrid.Columns(1).Visible = False 'book
            spellToolTips()
            powerToolTips()
        End If
        ' The weapons grid needs at least 16 columns (0 to 15). Columns 2 and 10 to 15 are hidden,
        ' and the other nine get explicit widths.
        If TabControl1.SelectedIndex = 5 Then 'weapons
            WeaponsDataGrid.Columns(0).Width = 127 'name
            WeaponsDataGrid.Columns(1).Width = 53 'type
            WeaponsDataGrid.Columns(2).Visible = False 'damage
            WeaponsDataGrid.Columns(3).Width = 45 'reach
            WeaponsDataGrid.Columns(4).Width = 60 'acc
            WeaponsDataGrid.Columns(5).Width = 64 'conceal
            WeaponsDataGrid.Columns(6).Width = 55 'availability
            WeaponsDataGrid.Columns(7).Width = 70 'cost
            WeaponsDataGrid.Columns(8).Width = 30 'amt
            WeaponsDataGrid.Columns(9).Width = 180 'loc
            WeaponsDataGrid.Columns(10).Visible = False 'fire rate
            WeaponsDataGrid.Columns(11).Visible = False 'fire ammo load
            WeaponsDataGrid.Columns(12).Visible = False 'recoil
            WeaponsDataGrid.Columns(13).Visible = False 'gl modes
            WeaponsDataGrid.Columns(14).Visible = False 'extra ammo
            WeaponsDataGrid.Columns(15).Visible = False
            weaponToolTips()

        End If

        ' Index 6 formats gear (columns 0 to 10) and cyberware (columns 0 to 14). The gear grid
        ' keeps columns 0 to 3 and 7 visible, and the cyber grid keeps 0 to 4 and 9.
        If TabControl1.SelectedIndex = 6 Then 'techs
            gearDataGrid.Columns(0).Width = 102 'Name 
            gearDataGrid.Columns(1).Width = 47 'type
            gearDataGrid.Columns(2).Width = 40 'rating 
            gearDataGrid.Columns(3).Width = 25 'avail
            gearDataGrid.Columns(4).Visible = False
            gearDataGrid.Columns(5).Visible = False
            gearDataGrid.Columns(6).Visible = False
            gearDataGrid.Columns(7).Width = 119
            gearDataGrid.Columns(8).Visible = False
            gearDataGrid.Columns(9).Visible = False
            gearDataGrid.Columns(10).Visible = False

            cyberDataGrid.Columns(0).Width = 100
            cyberDataGrid.Columns(1).Width = 38
            cyberDataGrid.Columns(2).Width = 40
            cyberDataGrid.Columns(3).Width = 38
            cyberDataGrid.Columns(4).Width = 40
            cyberDataGrid.Columns(5).Visible = False
            cyberDataGrid.Columns(6).Visible = False
            cyberDataGrid.Columns(7).Visible = False
            cyberDataGrid.Columns(8).Visible = False
            cyberDataGrid.Columns(9).Width = 69
            cyberDataGrid.Columns(10).Visible = False
            cyberDataGrid.Columns(11).Visible = False
            cyberDataGrid.Columns(12).Visible = False
            cyberDataGrid.Columns(13).Visible = False
            cyberDataGrid.Columns(14).Visible = False


            gearToolTips()
            cyberToolTips()

        End If

        ' Index 7 formats the cyberdeck grid (12 columns) and the vehicles grid (18 columns). The
        ' vehicles grid hides column 17, whose text vehicleToolTips shows as a tooltip instead.
        If TabControl1.SelectedIndex = 7 Then 'deck
            cyberdeckDataGrid.Columns(0).Width = 150 'name
            cyberdeckDataGrid.Columns(1).Width = 40 'type
            cyberdeckDataGrid.Columns(2).Width = 60
            cyberdeckDataGrid.Columns(3).Width = 60
            cyberdeckDataGrid.Columns(4).Width = 80
            cyberdeckDataGrid.Columns(5).Width = 60
            cyberdeckDataGrid.Columns(6).Width = 60
            cyberdeckDataGrid.Columns(7).Visible = False
            cyberdeckDataGrid.Columns(8).Visible = False
            cyberdeckDataGrid.Columns(9).Width = 174
            cyberdeckDataGrid.Columns(10).Visible = False
            cyberdeckDataGrid.Columns(11).Visible = False

            vehiclesDataGrid.Columns(0).Width = 130 'name
            vehiclesDataGrid.Columns(1).Width = 45 'type
            vehiclesDataGrid.Columns(2).Width = 40
            vehiclesDataGrid.Columns(3).Width = 40
            vehiclesDataGrid.Columns(4).Width = 40
            vehiclesDataGrid.Columns(5).Width = 45
            vehiclesDataGrid.Columns(6).Width = 28
            vehiclesDataGrid.Columns(7).Width = 55
            vehiclesDataGrid.Columns(8).Width = 40
            vehiclesDataGrid.Columns(9).Width = 45
            vehiclesDataGrid.Columns(10).Width = 38
            vehiclesDataGrid.Columns(11).Width = 40
            vehiclesDataGrid.Columns(12).Visible = False
            vehiclesDataGrid.Columns(13).Visible = False
            vehiclesDataGrid.Columns(14).Visible = False
            vehiclesDataGrid.Columns(15).Width = 98
            vehiclesDataGrid.Columns(16).Visible = False
            vehiclesDataGrid.Columns(17).Visible = False

            deckToolTips()
            vehicleToolTips()


        End If
    End Sub

    'Used to toss tooltips as needed.
    Public Sub vehicleToolTips()
        ' Nothing is done for an empty table. For each row i, the text in column 17 of vehiclesDT2
        ' becomes the tooltip of all 18 cells in grid row i. This relies on grid row i showing
        ' table row i and on the grid holding at least as many rows as the table.
        If vehiclesDT2.Rows.Count.Equals(0) = False Then
            Dim i As Integer = 0
            ' The loop runs once per table row, and the counter i indexes both the table and the
            ' grid rows.
            For Each vehiclesDR In vehiclesDT2.Rows
                vehiclesDataGrid.Rows.Item(i).Cells(0).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(1).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(2).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(3).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(4).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(5).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(6).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(7).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(8).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(9).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(10).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(11).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(12).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(13).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(14).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(15).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(16).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                vehiclesDataGrid.Rows.Item(i).Cells(17).ToolTipText = vehiclesDT2.Rows.Item(i).Item(17)
                ' Advancing i keeps the grid row and the table row in step.
                i = i + 1
            Next
        End If
    End Sub
    'Used to toss tooltips as needed.
    Public Sub geasaToolTips()
        ' Each geas row gets the text of geasDT2 column 1 as the tooltip of grid cells 0 and 1.
        ' The same row-order and row-count assumptions as the vehicle tooltips apply.
        If geasDT2.Rows.Count.Equals(0) = False Then
            Dim i As Integer = 0
            For Each geasaDR In geasDT2.Rows
                geasaDataGrid.Rows.Item(i).Cells(0).ToolTipText = geasDT2.Rows.Item(i).Item(1)
                geasaDataGrid.Rows.Item(i).Cells(1).ToolTipText = geasDT2.Rows.Item(i).Item(1)
                i = i + 1
            Next
        End If
    End Sub

    'check active skills by type and add those that are allowed by the creator's book restrictions
    Public Sub checkBooks(ByVal book As String)

        ' The answer is returned through skipItemFromDisallowedBook rather than a return value. It
        ' is cleared first, so each call reflects only the book passed in.
        Dim i As Integer = 0
        skipItemFromDisallowedBook = False
        'Iterate through the books, if a skill has that book and the restriction is in place skip adding it.
        For i = 0 To 500
            ' Each of the four prefixes is tested only when its allow flag in menuOne is False.
            If menuOne.allowMitS = False Then
                If book = "MitS." & i.ToString Then
                    skipItemFromDisallowedBook = True
                End If
            End If
            If menuOne.allowSC = False Then
                If book = "SC." & i.ToString Then
                    skipItemFromDisallowedBook = True
                End If
            End If
            If menuOne.allowMM = False Then
                If book = "MM." & i.ToString Then
                    skipItemFromDisallowedBook = True
                End If
            End If
            If menuOne.allowCC = False Then
                If book = "CC." & i.ToString Then
                    skipItemFromDisallowedBook = True
                End If
            End If
        Next

    End Sub

    'used to populate skill boxes, boolean all (false shows by catagory, true shows all)
    Public Sub populateSkills(ByVal catagory As String, ByVal all As Boolean)
        'zero out active skill boxes, depending on use pop by catagory
        If all = False Then 'Then populate by catagory.

            ' In category mode, only the combo box for the requested category is cleared and
            ' refilled, so the other two keep their items. A category other than the three named
            ' leaves every box untouched.
            If catagory = "Active" Then 'populate all the active skills
                aSkillsComBox.Items.Clear()
                For Each skillsDR In skillsDT.Rows
                    ' Item(1) holds the skill category and Item(0) the name that is added.
                    If skillsDR.Item(1) = "Active" Then
                        ' checkBooks must run before the flag is read on the next line, because
                        ' the flag still holds the previous row's result until it does.
                        checkBooks(skillsDR.Item("book"))
                        If skipItemFromDisallowedBook = False Then
                            aSkillsComBox.Items.Add(skillsDR.Item(0)) 'active skills
                        End If
                    End If
                Next
            End If

            ' This uses the same filter as the active branch, applied to Knowledge rows and
            ' kSkillsComBox.
            If catagory = "Knowledge" Then 'populate all the knowledge skills
                kSkillsComBox.Items.Clear()
                For Each skillsDR In skillsDT.Rows
                    If skillsDR.Item(1) = "Knowledge" Then
                        checkBooks(skillsDR.Item("book"))
                        If skipItemFromDisallowedBook = False Then
                            kSkillsComBox.Items.Add(skillsDR.Item(0)) 'knowled now
                        End If
                    End If
                Next
            End If

            ' This uses the same filter, applied to Language rows and lSkillscomBox.
            If catagory = "Language" Then 'populate all the language skills
                lSkillscomBox.Items.Clear()
                For Each skillsDR In skillsDT.Rows
                    If skillsDR.Item(1) = "Language" Then
                        checkBooks(skillsDR.Item("book"))
                        If skipItemFromDisallowedBook = False Then
                            lSkillscomBox.Items.Add(skillsDR.Item(0))
                        End If
                    End If
                Next
            End If

        Else 'populate all skills regardless of catagory
            ' In all mode, the three boxes are cleared and then filled in one pass over skillsDT.
            ' Each row lands in the box for its category, and rows of any other category are
            ' dropped.
            aSkillsComBox.Items.Clear()
            kSkillsComBox.Items.Clear()
            lSkillscomBox.Items.Clear()

            For Each skillsDR In skillsDT.Rows
                ' Here the book check runs for every row, before the category is known. The
                ' category branches below therefore only see rows that passed the book check.
                checkBooks(skillsDR.Item("book"))
                If skipItemFromDisallowedBook = False Then
                    If skillsDR.Item(1) = "Active" Then
                        aSkillsComBox.Items.Add(skillsDR.Item(0))
                    End If
                    If skillsDR.Item(1) = "Knowledge" Then
                        kSkillsComBox.Items.Add(skillsDR.Item(0))
                    End If
                    If skillsDR.Item(1) = "Language" Then
                        lSkillscomBox.Items.Add(skillsDR.Item(0))
                    End If
                End If
            Next
        End If

        'reset 
        skipItemFromDisallowedBook = False
    End Sub

    'used to populate spirt for bind command.
    Public Sub populateSpirits(ByVal catagory As String)

        ' Clearing first keeps repeated calls from piling up entries. An unrecognized category
        ' leaves the box empty.
        spiritsComBox.Items.Clear()
        If catagory = "Elementals" Then
            spiritsComBox.Items.Add("Air Elemental")
            spiritsComBox.Items.Add("Earth Elemental")
            spiritsComBox.Items.Add("Fire Elemental")
            spiritsComBox.Items.Add("Water Elemental")
        End If
        ' Nature lists the Man, Land, Air and Water spirits combined, in that same order.
        If catagory = "Nature" Then
            spiritsComBox.Items.Add("City Spirit")
            spiritsComBox.Items.Add("Field Spirit")
            spiritsComBox.Items.Add("Hearth Spirit")
            spiritsComBox.Items.Add("Desert Spirit")
            spiritsComBox.Items.Add("Forest Spirit")
            spiritsComBox.Items.Add("Mountain Spirit")
            spiritsComBox.Items.Add("Prairie Spirit")
            spiritsComBox.Items.Add("Mist Spirit")
            spiritsComBox.Items.Add("Storm Spirit")
            spiritsComBox.Items.Add("Wind Spirit")
            spiritsComBox.Items.Add("Lake Spirit")
            spiritsComBox.Items.Add("River Spirit")
            spiritsComBox.Items.Add("Sea Spirit")
            spiritsComBox.Items.Add("Swamp Spirit")
        End If
        ' The Man, Land, Air and Water categories each add their subset of the Nature list.
        If catagory = "Man" Then
            spiritsComBox.Items.Add("City Spirit")
            spiritsComBox.Items.Add("Field Spirit")
            spiritsComBox.Items.Add("Hearth Spirit")
        End If
        If catagory = "Land" Then
            spiritsComBox.Items.Add("Desert Spirit")
            spiritsComBox.Items.Add("Forest Spirit")
            spiritsComBox.Items.Add("Mountain Spirit")
            spiritsComBox.Items.Add("Prairie Spirit")
        End If

        If catagory = "Air" Then
            spiritsComBox.Items.Add("Mist Spirit")
            spiritsComBox.Items.Add("Storm Spirit")
            spiritsComBox.Items.Add("Wind Spirit")
        End If
        If catagory = "Water" Then
            spiritsComBox.Items.Add("Lake Spirit")
            spiritsComBox.Items.Add("River Spirit")
            spiritsComBox.Items.Add("Sea Spirit")
            spiritsComBox.Items.Add("Swamp Spirit")
        End If

    End Sub

End Class
