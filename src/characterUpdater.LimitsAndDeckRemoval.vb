' Handles the limits toggle and deck removal. The toggle updates its label and the shared flags
' limitsIsChecked, wereLimitsTurnedOff and howManyTimesLimitsTurnedOff only when autoChanged is
' false, then calls setMax. Removal passes the selected row's cells 7 and 8 to spendNuyen, deletes
' the matching deckDT2 row and reselects a row; calculate and clearing boughtFree happen in every
' case.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    'This part contains various global variables needed to maintain the state of
    'the form

#Region "checkboxes and radioboxes"
    Private Sub limitsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles limitsCheckBox.CheckedChanged
        'Tracks whether aug limits check box is checked.
        If limitsCheckBox.Checked Then

            ' When autoChanged is set, neither the label nor the flags change, but setMax still
            ' runs.
            If Not autoChanged Then
                limitsCheckBox.Text = "Limits: ON"
                limitsIsChecked = True
            End If

        Else
            If Not autoChanged Then
                limitsCheckBox.Text = "Limits: OFF"
                wereLimitsTurnedOff = "Yes"
                ' Counts every switch to off; switching back on never lowers it.
                howManyTimesLimitsTurnedOff = howManyTimesLimitsTurnedOff + 1
                limitsIsChecked = False
            End If

        End If
        setMax()

    End Sub

#End Region
#Region "deck removal"

    Private Sub removeDeck_Click(sender As System.Object, e As System.EventArgs) Handles removeDeck.Click
        Dim foo As Integer = cyberdeckDataGrid.SelectedCells.Count
        Dim currentSelected As Integer

        If Not foo.Equals(0) Then
            If cyberdeckDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                currentSelected = cyberdeckDataGrid.SelectedCells(0).RowIndex

                spendNuyen(0, cyberdeckDataGrid.Rows(currentSelected).Cells(7).Value, cyberdeckDataGrid.Rows(currentSelected).Cells(8).Value, "No", 0)

                ' Removes by the grid's row index, so grid rows and deckDT2 rows must share order.
                deckDT2.Rows.Remove(deckDT2.Rows(currentSelected))

                If cyberdeckDataGrid.Rows.Count > 1 Then
                    ' After removal, with three rows left and index 2 removed, 2 equals Rows.Count
                    ' - 1, so index 1 is selected.
                    If Not currentSelected = CInt(cyberdeckDataGrid.Rows.Count - 1) Then
                        cyberdeckDataGrid.Rows(currentSelected).Cells(0).Selected = True
                    Else
                        cyberdeckDataGrid.Rows(currentSelected - 1).Cells(0).Selected = True
                    End If
                End If

            Else
                MsgBox("There is no deck currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else
            MsgBox("There is no deck currently selected for removal.", MsgBoxStyle.Exclamation, "Warning")
        End If
        calculate()
        boughtFree = False
    End Sub

#End Region


End Class
