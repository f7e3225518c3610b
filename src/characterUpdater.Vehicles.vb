Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes only the first row of menuOne.gearDT2 whose column 0 equals the argument, and does
    ''' nothing if no row matches. i counts the misses from -1, so a match at index 2 leaves i at 1
    ''' and gives foundNum 2.
    ''' </summary>
    Sub removeArmorRow4Cyberware(ByVal equals As String)
        Dim i As Integer = -1
        Dim foundNum As Integer = -1
        ' The loop variable is the shared field menuOne.gearDR, so after the loop it still refers
        ' to the last row visited.
        For Each menuOne.gearDR In menuOne.gearDT2.Rows

            If menuOne.gearDR(0) = equals Then ''bonded 13/0/1
                foundNum = i + 1
                Exit For
            Else
                i = i + 1
            End If


        Next
        ' The row is removed only after the loop ends, so the rows collection is not changed while
        ' it is being enumerated.
        If foundNum > -1 Then
            menuOne.gearDT2.Rows.Remove(menuOne.gearDT2.Rows(foundNum))
        End If


    End Sub


    ''' <summary>
    ''' Each category combo box follows this pattern on SelectionChangeCommitted: it buys the
    ''' committed item first, then refreshes the tooltips.
    ''' </summary>
    Private Sub vehiclesComBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles carsComBox.SelectionChangeCommitted
        buyVehicle(carsComBox.SelectedItem)
        vehicleToolTips()
    End Sub
    Private Sub trucksComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trucksComBox.SelectionChangeCommitted
        buyVehicle(trucksComBox.SelectedItem)
        vehicleToolTips()
    End Sub

    Private Sub dronesComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dronesComBox.SelectionChangeCommitted
        buyVehicle(dronesComBox.SelectedItem)
        vehicleToolTips()
    End Sub

    Private Sub bikesComBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles bikesComBox.SelectionChangeCommitted
        buyVehicle(bikesComBox.SelectedItem)
        vehicleToolTips()
    End Sub

    Private Sub aircraftComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aircraftComBox.SelectionChangeCommitted
        buyVehicle(aircraftComBox.SelectedItem)
        vehicleToolTips()
    End Sub

    Private Sub watercraftComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles watercraftComBox.SelectionChangeCommitted
        buyVehicle(watercraftComBox.SelectedItem)
        vehicleToolTips()
    End Sub

    Private Sub removeVehicle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles removeVehicle.Click
        Dim vehicleRowNumber As Integer
        Dim vehiclesCount As Int32
        vehiclesCount = vehiclesDataGrid.SelectedCells.Count
        ' This warning covers a grid with no selected cells, and the one below covers a selected
        ' row whose first cell is empty.
        If vehiclesCount.Equals(0) = False Then
            If vehiclesDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then

                vehicleRowNumber = vehiclesDataGrid.SelectedCells(0).RowIndex
                ' Cells 12 and 13 must be read from the grid row before the table row is deleted.
                spendNuyen(0, vehiclesDataGrid.Rows(vehicleRowNumber).Cells(12).Value, vehiclesDataGrid.Rows(vehicleRowNumber).Cells(13).Value, "No", 0)
                ' This assumes the grid rows stay in the same order as the vehiclesDT2 rows.
                vehiclesDT2.Rows.Remove(vehiclesDT2.Rows(vehicleRowNumber))
                ' Reselects a neighbouring row. If 3 rows remain and index 2 was removed, row 1 is
                ' selected; otherwise the row that moved up takes the removed index.
                If vehiclesDataGrid.Rows.Count > 1 Then
                    If vehicleRowNumber = vehiclesDataGrid.Rows.Count - 1 Then
                        vehiclesDataGrid.Rows(vehicleRowNumber - 1).Cells(0).Selected = True
                    Else
                        vehiclesDataGrid.Rows(vehicleRowNumber).Cells(0).Selected = True
                    End If
                End If

            Else
                MsgBox("There is no vehicle/drone currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")

            End If
        Else
            MsgBox("There is no vehicle/drone currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
        End If
        ' boughtFree is reset on every click, including the warning paths.
        boughtFree = False
    End Sub
End Class
