''' <summary>
''' Dialog for picking a grade: only one of two combo boxes is shown, chosen by
''' menuOne.tempGradeHolder, and its first entry is preselected.
''' </summary>
Public Class bioGrade

    Private Sub bioGrade_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        cyberGradeComBox.Visible = False
        bioGradeComBox.Visible = False

        ' Any value other than "cyber" falls through to the bio list.
        If menuOne.tempGradeHolder = "cyber" Then
            cyberGradeComBox.Visible = True
            cyberGradeComBox.SelectedIndex = 0
        Else
            bioGradeComBox.Visible = True
            bioGradeComBox.SelectedIndex = 0
        End If

    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
