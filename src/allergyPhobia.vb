''' <summary>
''' Starts both combo boxes on their first entry when loaded, and on OK returns DialogResult.OK to a
''' ShowDialog caller before closing.
''' </summary>
Public Class allergyPhobia

    Private Sub allergyPhobia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Index 0 needs each box to hold at least one item, or setting it throws.
        commonComBox.SelectedIndex = 0
        severeComBox.SelectedIndex = 0
    End Sub
    
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Setting DialogResult lets the caller tell OK apart from other ways of closing.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
