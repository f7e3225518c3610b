Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    'Vars controling contacts limits on free level

    Private Sub removeContact_Click(ByVal sender As Object, ByVal e As EventArgs) Handles removeContact.Click
        'This function remove selected row from contactsDataGrid
        Dim selectedRowIndex As Integer
        'check if we're selecting proper rows (after them adding new rows...)
        If contactsDataGrid.SelectedCells.Count.Equals(0) = False Then
            If contactsDataGrid.SelectedRows(0).Cells(0).Value <> Nothing Then
                selectedRowIndex = contactsDataGrid.SelectedCells(0).RowIndex
                If spendingCheckBox.Checked = True Then
                    ' Only rows typed "Contact" touch nuyen or the counter; other rows, such as
                    ' enemies, are removed with no refund.
                    If contactsDataGrid.Rows(selectedRowIndex).Cells(2).Value = "Contact" Then
                        If contactsDataGrid.Rows(selectedRowIndex).Cells(1).Value = 1 Then
                            ' Rating 1 refunds 5000 only while the count exceeds the free
                            ' allowance. For example, with 4 contacts and 3 free, it refunds and
                            ' the count drops to 3.
                            If contactsCount > freeContactsAmount Then
                                'If there is refund to be made, make it
                                spendNuyen(0, 5000, 1, "No", 1)
                            End If
                            'Update Contact limits
                            contactsCount = contactsCount - 1
                        End If
                        ' Ratings 2 and 3 always refund and never change the counter. Other
                        ' ratings refund nothing.
                        If contactsDataGrid.Rows(selectedRowIndex).Cells(1).Value = 2 Then spendNuyen(0, 10000, 1, "No", 1)
                        If contactsDataGrid.Rows(selectedRowIndex).Cells(1).Value = 3 Then spendNuyen(0, 200000, 1, "No", 1)
                    End If
                Else
                    ' The counter drops even without spending tracking, so it keeps matching the
                    ' grid.
                    If contactsDataGrid.Rows(selectedRowIndex).Cells(2).Value = "Contact" Then
                        If contactsDataGrid.Rows(selectedRowIndex).Cells(1).Value = 1 Then
                            'These deletes will dereement Contact limits
                            contactsCount = contactsCount - 1
                        End If
                    End If
                End If
                ' The table row goes, and with it the grid's (Mono's grid leaves its table untouched).
                contactsDT2.Rows.RemoveAt(selectedRowIndex)
            Else
                MsgBox("You must first select a contact/enemy to remove.", MsgBoxStyle.Exclamation, "Warning")
            End If
        Else
            MsgBox("You must first select a contact/enemy to remove.", MsgBoxStyle.Exclamation, "Warning")
        End If
        'Reset ControlVars
        stopHere = False
        ' These flags reset on every path, including the warning ones.
        boughtFree = False
    End Sub

End Class
