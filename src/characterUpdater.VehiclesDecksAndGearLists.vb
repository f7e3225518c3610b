' Handles purchases for the character form. Vehicle and cyberdeck purchases copy a matching
' catalogue row into the character's own table. Gear combo boxes pass the committed choice to
' buyGear, and bone lacing or orthoskin armor is added as a gear row built in code. Purchases
' share the form-level flags availability, stopHere and boughtFree: once stopHere is set, the
' remaining purchase steps are skipped, and buyVehicle and buyDeck clear both stopHere and
' boughtFree at the end so the next purchase starts fresh. Dice helpers draw from d6Random for d3
' and d6 results, with optional reroll-and-add on sixes.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    '****BUY FUNCTIONS****'
    Public Sub buyVehicle(ByVal vehicle As String) 'vehicle buying function

        ' One new row is created before the loop and filled from the catalogue row whose column 0
        ' equals the given vehicle name.
        Dim vehiclesDR3 As DataRow = vehiclesDT2.NewRow

        For Each vehiclesDR In vehiclesDT.Rows
            If vehiclesDR(0) = vehicle Then
                If availability = True Then
                    ' With the availability rule on, a column 16 value above
                    ' menuOne.availabilityNumber blocks the buy. For example, 8 against a limit of
                    ' 6 shows the warning and sets stopHere, so the later steps are skipped.
                    If vehiclesDR(16) > menuOne.availabilityNumber Then
                        MsgBox("The availability of this item is too high for a begining character.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True

                    End If
                End If
                If stopHere = False Then

                    ' Copying the whole ItemArray relies on vehiclesDT2 having the same column
                    ' layout as vehiclesDT.
                    vehiclesDR3.ItemArray = vehiclesDR.ItemArray

                    ' Columns 12 and 13 go to spendNuyen. stopHere is tested again afterward
                    ' because it is shared form state and this call sits between the two tests.
                    spendNuyen(vehiclesDR3(12), 0, vehiclesDR3(13), "No", 0)

                    If stopHere = False Then

                        ' When boughtFree is set, column 12 is zeroed before the row is stored, so
                        ' the stored copy holds 0 there instead of the catalogue value.
                        If boughtFree = True Then vehiclesDR3(12) = 0

                        vehiclesDT2.Rows.Add(vehiclesDR3)
                        vehiclesDataGrid.ClearSelection()
                        ' Count - 2 picks the row just above the grid's last row. That is the
                        ' newly added vehicle when the grid shows a blank entry row at the end.
                        vehiclesDataGrid.Rows(vehiclesDataGrid.Rows.Count - 2).Cells(1).Selected = True
                    End If

                End If
            End If
        Next
        ' Clearing both flags here keeps a blocked or free purchase from carrying over into the
        ' next call.
        stopHere = False
        boughtFree = False

    End Sub

    Public Sub buyDeck(ByVal deck As String) 'deck buying function

        ' Works like buyVehicle, but reads availability from column 10 and passes columns 7 and 8
        ' to spendNuyen.
        Dim deckDR3 As DataRow = deckDT2.NewRow


        For Each deckDR In deckDT.Rows
            If deckDR(0) = deck Then

                If availability = True Then
                    If deckDR(10) > menuOne.availabilityNumber Then
                        MsgBox("The availability of this item is too high for a begining character.", MsgBoxStyle.Exclamation, "Warning")
                        stopHere = True

                    End If
                End If
                If stopHere = False Then


                    deckDR3.ItemArray = deckDR.ItemArray

                    spendNuyen(deckDR3(7), 0, deckDR3(8), "No", 0)

                    If stopHere = False Then
                        deckDT2.Rows.Add(deckDR3)
                        cyberdeckDataGrid.ClearSelection()
                        cyberdeckDataGrid.Rows(cyberdeckDataGrid.Rows.Count - 2).Cells(1).Selected = True
                        ' Unlike buyVehicle, column 7 is zeroed after the add, on the last row of
                        ' deckDT2, which is the row just added.
                        If boughtFree = True Then deckDT2.Rows(deckDT2.Rows.Count - 1)(7) = 0
                    End If
                End If
            End If
        Next

        stopHere = False
        boughtFree = False
        ' calculate runs after the flags are reset, including when the purchase was blocked.
        calculate()
    End Sub

    '****BUY COMBO BOXS****'

    Private Sub EPerComComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EPerComComBox.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only for choices the user commits, not for SelectedIndex
        ' changes made in code, so refilling a box buys nothing.
        buyGear(EPerComComBox.SelectedItem)
        gearToolTips()
    End Sub

    Private Sub ESuSeComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ESuSeComBox.SelectionChangeCommitted
        buyGear(ESuSeComBox.SelectedItem)
        gearToolTips()
    End Sub

    Private Sub survivalToolsComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles survivalToolsComBox.SelectionChangeCommitted
        buyGear(survivalToolsComBox.SelectedItem)
        gearToolTips()
    End Sub

    Private Sub magicGearComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles magicGearComBox.SelectionChangeCommitted
        buyGear(magicGearComBox.SelectedItem)
        gearToolTips()
    End Sub

    Private Sub ChemComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChemComBox.SelectionChangeCommitted
        buyGear(ChemComBox.SelectedItem)
        gearToolTips()
    End Sub

    Private Sub deckingComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deckingComBox.SelectionChangeCommitted
        ' The decking box is routed to buyDeck and deckToolTips instead of the gear path.
        buyDeck(deckingComBox.SelectedItem)
        deckToolTips()
    End Sub

    Private Sub miscGearComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miscGearComBox.SelectionChangeCommitted
        buyGear(miscGearComBox.SelectedItem)
        gearToolTips()
    End Sub

    Private Sub armorComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles armorComBox.SelectionChangeCommitted
        buyGear(armorComBox.SelectedItem)
        gearToolTips()
    End Sub

    Private Sub riggingComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles riggingComBox.SelectionChangeCommitted
        buyGear(riggingComBox.SelectedItem)
        gearToolTips()
    End Sub

    '****D6 ROLL FUNCTIONS****'

    Function rollD3() As Integer
        ' Random.Next excludes its upper bound, so this yields 1 to 3.
        rollD3 = d6Random.Next(1, 4)
    End Function

    Function getRandomNumber() As Integer
        ' Yields 1 to 6 for the same reason.
        getRandomNumber = d6Random.Next(1, 7)
    End Function

    Private Function rollD6(ByVal number As Integer, ByVal onOff As Boolean) As Array
        Dim i, j As Integer
        ' VB sizes arrays by upper bound, so this array has number + 1 elements. The loop fills
        ' indexes 0 to number - 1, and the last element stays 0.
        Dim results(number) As Integer
        For i = 0 To number - 1

            results(i) = getRandomNumber()

            ' With onOff set, a 6 is rerolled and each reroll is added for as long as the rerolls
            ' come up 6. For example, rolls of 6, 6 and 2 give 14.
            If onOff = True Then
                If results(i) = 6 Then
                    j = results(i)
                    Do Until j <> 6
                        j = getRandomNumber()
                        results(i) = results(i) + j
                    Loop
                End If
            End If
        Next
        Return results
    End Function

    Public Sub buyArmor4Bonelacing(ByVal whichBL As Integer)

        ' The row is built in code rather than taken from a catalogue. Columns start at fixed
        ' defaults, and whichBL then overwrites columns 2 and 3, or columns 0, 1 and 2 for
        ' orthoskin.
        Dim gearDR As DataRow = menuOne.gearDT2.NewRow


        gearDR(0) = "Bone Lacing Armor"
        gearDR(1) = ""
        gearDR(3) = ""
        gearDR(4) = 0
        gearDR(5) = 0
        gearDR(6) = "Armor"
        gearDR(7) = ""
        gearDR(8) = "No"
        gearDR(9) = 0
        gearDR(10) = ""

        ' Values 0 to 4 give bone lacing with a slash pair in column 2 and a number in column 3.
        ' For example, 4 gives "1/1" and 15.
        If whichBL = 0 Then
            gearDR(2) = "0/0"
            gearDR(3) = 5
        End If

        If whichBL = 1 Then
            gearDR(2) = "1/0"
            gearDR(3) = 10
        End If

        If whichBL = 2 Then
            gearDR(2) = "2/0"
            gearDR(3) = 15
        End If

        If whichBL = 3 Then
            gearDR(2) = "0/1"
            gearDR(3) = 5
        End If

        If whichBL = 4 Then
            gearDR(2) = "1/1"
            gearDR(3) = 15
        End If

        ' Orthoskin cases 5 to 7 leave column 3 as the empty string set above.
        If whichBL = 5 Then
            gearDR(0) = "Orthoskin Armor"
            gearDR(1) = "10"
            gearDR(2) = "1/0"
   
        End If

        If whichBL = 6 Then
            gearDR(0) = "Orthoskin Armor"
            gearDR(1) = "9"
            gearDR(2) = "1/1"
        End If

        If whichBL = 7 Then
            gearDR(0) = "Orthoskin Armor"
            gearDR(1) = "8"
            gearDR(2) = "2/1"
        End If

        ' A whichBL outside 0 to 7 still adds a row, with column 2 left unset.
        menuOne.gearDT2.Rows.Add(gearDR)

        gearDataGrid.ClearSelection()
        ' Uses the same Count - 2 selection as the purchase methods.
        gearDataGrid.Rows(gearDataGrid.Rows.Count - 2).Cells(1).Selected = True

    End Sub

End Class
