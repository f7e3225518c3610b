''' <summary>
''' A dialog that fills one list, weaponsForFocus, with names from menuOne's data tables, chosen by
''' the mode string menuOne.focusOrCyber. The modes are "focus" for melee weapons, "cyber" and "bio"
''' for cyberware or bioware rows, and "gland" or "nano" for chemistry gear. Each mode sets its own
''' caption and labels. If no matching cyber or bio rows exist, the dialog closes with Cancel, and
''' the OK button closes it with OK.
''' </summary>
Public Class multiForm

    Private Sub multiForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' All eight labels start hidden, so each mode shows only the ones it sets back to visible.
        Label1.Visible = False
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        If menuOne.focusOrCyber = "focus" Then
            Me.Text = "Weapon Focus"
            Label1.Visible = True
            Label2.Visible = True
            ' The loop variable is menuOne's shared row field, so after the loop that field still
            ' holds the last row. Column 12 picks the kind, and column 0 gives the listed name.
            For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                If menuOne.weaponsDR(12) = "Melee" Then
                    weaponsForFocus.Items.Add(menuOne.weaponsDR(0))
                End If
            Next
            ' Setting Sorted after adding reorders the existing items, so index 0 is the
            ' alphabetically first name.
            weaponsForFocus.Sorted = True
            weaponsForFocus.SelectedIndex = 0
        End If

        ' Both counts run in every mode before the mode checks. For example, 3 Cyberware rows and
        ' 0 Bioware rows make "bio" mode cancel.
        Dim howMany As Integer = 0
        Dim bioNum As Integer = 0
        For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
            If menuOne.cyberDR(7) = "Cyberware" Then
                howMany += 1
            End If
            If menuOne.cyberDR(7) = "Bioware" Then
                bioNum += 1
            End If
        Next

        If menuOne.focusOrCyber = "cyber" Then
            Me.Text = "Cyberware"
            Label3.Visible = True
            Label4.Visible = True
            If howMany > 0 Then
                For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
                    If menuOne.cyberDR(7) = "Cyberware" Then
                        weaponsForFocus.Items.Add(menuOne.cyberDR(0))
                    End If
                Next
                weaponsForFocus.Sorted = True
                weaponsForFocus.SelectedIndex = 0
            Else
                ' Closing from Load with Cancel ends the dialog before it is used, and the caller
                ' sees Cancel as the result.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        End If

        If menuOne.focusOrCyber = "bio" Then
            Me.Text = "Bioware"
            ' Label4 is shown in both the cyber and bio modes.
            Label4.Visible = True
            Label5.Visible = True
            If bioNum > 0 Then
                For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
                    If menuOne.cyberDR(7) = "Bioware" Then
                        weaponsForFocus.Items.Add(menuOne.cyberDR(0))
                    End If
                Next
                weaponsForFocus.Sorted = True
                weaponsForFocus.SelectedIndex = 0
            Else
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        End If

        ' Both modes list the same column-6 "Chemistry" gear and differ only in Label7 or Label8.
        If menuOne.focusOrCyber = "gland" Or menuOne.focusOrCyber = "nano" Then
            Me.Text = "Pick a Chemical"
            Label6.Visible = True
            If menuOne.focusOrCyber = "gland" Then
                Label7.Visible = True
            Else
                Label8.Visible = True
            End If
            For Each menuOne.gearDR In menuOne.gearDT.Rows
                If menuOne.gearDR(6) = "Chemistry" Then
                    weaponsForFocus.Items.Add(menuOne.gearDR(0))
                End If
            Next
            weaponsForFocus.Sorted = True
            weaponsForFocus.SelectedIndex = 0
        End If
    End Sub

    Private Sub ok_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ok.Click
        ' The OK result is what separates this exit from the Cancel exits in Load.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
