''' <summary>
''' Dialog form that preselects the first entry of both combo boxes on load, so each box needs at
''' least one item, and closes with an OK result when OK is clicked.
''' </summary>
Public Class newEdgeFlaw

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private Sub newEdgeFlaw_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        newEFRatingComBox.SelectedIndex = 0
        newEFTypeComBox.SelectedIndex = 0
    End Sub
End Class
