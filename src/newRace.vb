''' <summary>
''' Dialog for entering a new race: loading floors each numeric input except essence at 1 and starts
''' essence and the six limits at 6, and only the OK button reports success to the caller.
''' </summary>
Public Class newRace
    Private Sub newRace_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set minimum numeric values
        cost.Minimum = 1
        bodyLimit.Minimum = 1
        quickLimit.Minimum = 1
        strLimit.Minimum = 1
        charLimit.Minimum = 1
        intelLimit.Minimum = 1
        willLimit.Minimum = 1

        'set initial values of essence and each limit to 6
        bodyLimit.Value = 6
        quickLimit.Value = 6
        strLimit.Value = 6
        charLimit.Value = 6
        intelLimit.Value = 6
        willLimit.Value = 6
        essence.Value = 6
    End Sub

    Private Sub ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ok.Click
        ' Setting the result before closing lets a ShowDialog caller tell OK from cancel.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cancle.Click
        ' No result is set, so ShowDialog returns Cancel.
        Me.Close()
    End Sub
End Class
