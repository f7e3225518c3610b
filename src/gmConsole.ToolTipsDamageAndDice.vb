' Lays out the character sheet's data grids whenever the user changes tab, fills cell tool tips
' from hidden table columns, reads edge and flaw flags, mirrors damage onto checkbox tracks and
' rolls six-sided dice. On a tab change with a character selected, the handler sizes and hides
' columns on that tab's grids and then calls the tool tip routines, which copy text from
' DataTables such as vehiclesDT and geasDT2 onto the matching grid rows. The tool tip routines
' index grid rows by the same position as their table rows, so each grid must already be bound and
' in table order. Shared form state includes the DataTables, the flags willToLive,
' highPainTolerance and lowPainTolerance, the row index PCNPCnum, and the d6Random generator that
' backs every dice routine.
Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives all 18 visible and hidden cells of each vehicle row the same tool tip, taken from
    ''' column 17 of the matching vehiclesDT row; that column is hidden when tab 4 is laid out, so
    ''' its text is seen only on hover.
    ''' </summary>
    Public Sub vehicleToolTips()
        Dim howmany As Integer = vehiclesDT.Rows.Count
        ' An empty table skips the loop, so an unbound or cleared grid is never indexed.
        If howmany.Equals(0) = False Then
            Dim i As Integer = 0
            ' The loop variable is not read; i walks grid row i and table row i together, so the
            ' grid needs at least as many rows as vehiclesDT.
            For Each vehiclesDR In vehiclesDT.Rows
                vehiclesDataGrid.Rows(i).Cells(0).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(1).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(2).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(3).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(4).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(5).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(6).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(7).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(8).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(9).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(10).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(11).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(12).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(13).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(14).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(15).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(16).ToolTipText = vehiclesDT.Rows(i).Item(17)
                vehiclesDataGrid.Rows(i).Cells(17).ToolTipText = vehiclesDT.Rows(i).Item(17)
                i = i + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Puts the text of geasDT2 column 1 on both cells of each geasa row; column 1 is hidden on tab
    ''' 2, leaving the first column to show the name while the hover shows the full text.
    ''' </summary>
    Public Sub geasaToolTips()
        Dim howmany As Integer = geasDT2.Rows.Count
        If howmany.Equals(0) = False Then
            Dim i As Integer = 0
            For Each geasaDR In geasDT2.Rows
                geasaDataGrid.Rows(i).Cells(0).ToolTipText = geasDT2.Rows(i).Item(1)
                geasaDataGrid.Rows(i).Cells(1).ToolTipText = geasDT2.Rows(i).Item(1)
                i = i + 1
            Next
        End If
    End Sub
    ''' <summary>
    ''' Runs only while at least one character is selected in PCNPCListView; otherwise no grid is
    ''' touched. Each branch sets widths and hides columns by position, then fills tool tips, so a
    ''' grid with fewer columns than indexed here would throw. Tab 0 matches no branch and changes
    ''' nothing.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim i As Integer
        Dim howmany As Integer = PCNPCListView.SelectedItems.Count
        If howmany.Equals(0) = False Then
            i = 0
            If TabControl1.SelectedIndex = 1 Then
                WeaponsDataGrid.Columns(0).Width = 127
                WeaponsDataGrid.Columns(1).Width = 53
                WeaponsDataGrid.Columns(2).Visible = False
                WeaponsDataGrid.Columns(3).Width = 45
                WeaponsDataGrid.Columns(4).Width = 60
                WeaponsDataGrid.Columns(5).Width = 64
                WeaponsDataGrid.Columns(6).Width = 55
                WeaponsDataGrid.Columns(7).Width = 70
                WeaponsDataGrid.Columns(8).Width = 30
                WeaponsDataGrid.Columns(9).Width = 180
                WeaponsDataGrid.Columns(10).Visible = False
                WeaponsDataGrid.Columns(11).Visible = False
                WeaponsDataGrid.Columns(12).Visible = False
                WeaponsDataGrid.Columns(13).Visible = False
                WeaponsDataGrid.Columns(14).Visible = False
                WeaponsDataGrid.Columns(15).Visible = False
                ' Tool tips are filled after the layout, once the tab's grid is in view.
                weaponToolTips()
            End If
            If TabControl1.SelectedIndex = 2 Then
                spellsDataGrid.Columns(0).Width = 131
                spellsDataGrid.Columns(1).Width = 40
                spellsDataGrid.Columns(2).Width = 41
                spellsDataGrid.Columns(3).Width = 63
                spellsDataGrid.Columns(4).Width = 50
                spellsDataGrid.Columns(5).Width = 70
                spellsDataGrid.Columns(6).Visible = False
                spellsDataGrid.Columns(7).Visible = False
                powersDataGrid.Columns(0).Width = 133
                powersDataGrid.Columns(1).Width = 40
                powersDataGrid.Columns(2).Visible = False
                powersDataGrid.Columns(3).Visible = False
                powersDataGrid.Columns(4).Visible = False
                spiritsDataGrid.Columns(0).Width = 100
                spiritsDataGrid.Columns(1).Width = 67
                spiritsDataGrid.Columns(2).Width = 40
                spiritsDataGrid.Columns(3).Width = 50
                geasaDataGrid.Columns(0).Width = 236
                geasaDataGrid.Columns(1).Visible = False
                ' Three grids on this tab each get their own tool tip pass; the spirits grid gets
                ' widths only.
                spellToolTips()
                powerToolTips()
                geasaToolTips()
            End If
            If TabControl1.SelectedIndex = 3 Then
                gearDataGrid.Columns(0).Width = 102
                gearDataGrid.Columns(1).Width = 47
                gearDataGrid.Columns(2).Width = 40
                gearDataGrid.Columns(3).Width = 25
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
            If TabControl1.SelectedIndex = 4 Then
                cyberdeckDataGrid.Columns(0).Width = 150
                cyberdeckDataGrid.Columns(1).Width = 40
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
                vehiclesDataGrid.Columns(0).Width = 130
                vehiclesDataGrid.Columns(1).Width = 45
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
                ' The cyberdeck and vehicle grids share tab 4; vehicle column 17, hidden above, is
                ' the source of vehicleToolTips.
                deckToolTips()
                vehicleToolTips()
            End If
            If TabControl1.SelectedIndex = 5 Then
                ' The contacts grid is laid out only when showContacts is set; the edges, flaws
                ' and credstick grids are laid out on every visit to tab 5.
                If showContacts = True Then
                    contactsDataGrid.Columns(0).Width = 100
                    contactsDataGrid.Columns(1).Width = 40
                    contactsDataGrid.Columns(2).Visible = False
                    contactsDataGrid.Columns(3).Width = 152
                End If
                edgesFlawsDataGrid.Columns(0).Width = 150
                edgesFlawsDataGrid.Columns(1).Width = 40
                edgesFlawsDataGrid.Columns(2).Visible = False
                edgesFlawsDataGrid.Columns(3).Visible = False
                efToolTips()
                credstickDataGrid.Columns(0).Width = 113
                credstickDataGrid.Columns(1).Width = 113
                credstickDataGrid.Columns(2).Width = 113
                credstickDataGrid.Columns(3).Width = 114
            End If
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the three flags from scratch by matching column 0 of every edgesFlawsDT row against
    ''' fixed names. The flags are reset first, so removing an edge and calling this again clears
    ''' its effect.
    ''' </summary>
    Public Sub checkEdgesAndFlaws()
        willToLive = 0
        highPainTolerance = 0
        lowPainTolerance = False
        For Each edgesFlawsDR In edgesFlawsDT.Rows
            ' If several Will to Live rows exist, the last one read sets the level, so Will to
            ' Live 3 followed by Will to Live 1 leaves 1.
            If edgesFlawsDR(0) = "Will to Live 1" Then willToLive = 1
            If edgesFlawsDR(0) = "Will to Live 2" Then willToLive = 2
            If edgesFlawsDR(0) = "Will to Live 3" Then willToLive = 3
            ' Counts rather than sets, so two High Pain Tolerance rows give 2.
            If edgesFlawsDR(0) = "High Pain Tolerance" Then highPainTolerance += 1
            If edgesFlawsDR(0) = "Low Pain Tolerance" Then lowPainTolerance = True
        Next
    End Sub
    ''' <summary>
    ''' Shows physBox physical and stunBox stun boxes as ticked, counted from the first box, and
    ''' clears the rest. The counts should be 0 to 10. The track is ticked only when the selected
    ''' character's matching column in charactersDT is above zero. If that column is 0, all ten
    ''' boxes are cleared whatever count is passed.
    ''' </summary>
    Public Sub checkDamageBoxes(ByVal physBox As Integer, ByVal stunBox As Integer)
        Dim i As Integer = 0
        Dim s As Integer
        Dim p As Integer
        ' Arrays declared with upper bound 10 have eleven slots; only slots 0 to 9 hold
        ' checkboxes.
        Dim physBoxes(10) As CheckBox
        Dim stunBoxes(10) As CheckBox
        physBoxes(0) = Physical1
        physBoxes(1) = Physical2
        physBoxes(2) = Physical3
        physBoxes(3) = Physical4
        physBoxes(4) = Physical5
        physBoxes(5) = Physical6
        physBoxes(6) = Physical7
        physBoxes(7) = Physical8
        physBoxes(8) = Physical9
        physBoxes(9) = Physical10
        stunBoxes(0) = Stun1
        stunBoxes(1) = Stun2
        stunBoxes(2) = Stun3
        stunBoxes(3) = Stun4
        stunBoxes(4) = Stun5
        stunBoxes(5) = Stun6
        stunBoxes(6) = Stun7
        stunBoxes(7) = Stun8
        stunBoxes(8) = Stun9
        stunBoxes(9) = Stun10
        If charactersDT.Rows(PCNPCnum).Item("stun") > 0 Then
            ' With stunBox 3, boxes 1 to 3 are ticked here and boxes 4 to 10 are cleared by the
            ' next loop; with stunBox 0 this loop does not run and all ten are cleared.
            For i = 0 To stunBox - 1
                stunBoxes(i).CheckState = System.Windows.Forms.CheckState.Checked
            Next
            For i = stunBox To 9
                stunBoxes(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            Next
        Else
            For i = 0 To 9
                stunBoxes(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            Next
        End If
        If charactersDT.Rows(PCNPCnum).Item("physical") > 0 Then
            For i = 0 To physBox - 1
                physBoxes(i).CheckState = System.Windows.Forms.CheckState.Checked
            Next
            For i = physBox To 9
                physBoxes(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            Next
        Else
            For i = 0 To 9
                physBoxes(i).CheckState = System.Windows.Forms.CheckState.Unchecked
            Next
        End If
    End Sub
    ''' <summary>
    ''' Spins in a counting loop and does not sleep or yield. Each pass adds 0.5 in the body plus
    ''' the loop's step of 1, so wait(9) makes seven passes with counter at 0, 1.5, 3, 4.5, 6, 7.5
    ''' and 9.
    ''' </summary>
    Public Sub wait(ByVal num As Integer)
        Dim counter As Double = 0
        For counter = 0 To num
            counter = counter + 0.5
        Next
    End Sub
    ''' <summary>
    ''' Random.Next excludes its upper bound, so this returns 1 to 6 inclusive from the shared
    ''' d6Random.
    ''' </summary>
    Public Function getRandomNumber() As Integer
        Return d6Random.Next(1, 7)
    End Function
    ''' <summary>
    ''' Returns 1 or 2 with equal odds, from the same generator as the dice.
    ''' </summary>
    Public Function chooseBetween2() As Integer
        Return d6Random.Next(1, 3)
    End Function
    ''' <summary>
    ''' Returns an array of number + 1 integers. Only the first number slots are rolled, and the
    ''' last slot keeps its default of 0. With onOff set, a six is rerolled and each reroll is added
    ''' until a non-six comes up: rolls of 6, 6 and then 3 store 15. Without onOff, each slot holds
    ''' a plain 1 to 6.
    ''' </summary>
    Private Function rollD6(ByVal number As Integer, ByVal onOff As Boolean) As Array
        Dim roll(number) As Integer
        Dim i As Integer = 0
        Dim rolled As Integer
        For i = 0 To number - 1
            roll(i) = getRandomNumber()
            If onOff = True Then
                If roll(i) = 6 Then 'there are two sixes rule for assensing shadowrun
                    rolled = roll(i)
                    ' A reroll of 6 keeps the loop going, so a slot can grow past 12 with no upper
                    ' limit.
                    Do While rolled = 6
                        rolled = getRandomNumber()
                        roll(i) = roll(i) + rolled
                    Loop
                End If
            End If
        Next
        Return roll
    End Function
End Class
