''' <summary>
''' Closes the form when Button1 is clicked and holds no other logic.
''' </summary>
Public Class about

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
