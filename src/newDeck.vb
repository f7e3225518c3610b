''' <summary>
''' Modal dialog that resets SI to 1 each time it loads and reports OK only through the OK button.
''' </summary>
Public Class newDeck

    Private Sub newDeck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SI.Value = 1
    End Sub
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancle.Click
        ' Closing without setting DialogResult makes a ShowDialog caller receive Cancel.
        Me.Close()
    End Sub
End Class
