Public Class wildOrUrbanTotem

    ''' <summary>
    ''' Runs on every show, because the default instance is reused. The callers test for
    ''' "Wilderness"; anything else counts as urban.
    ''' </summary>
    Private Sub wildOrUrbanTotem_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            wildOrUrbanComBox.SelectedIndex = 0
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
