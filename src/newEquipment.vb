Public Class newEquipment
    Private Sub newEquipment_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'default combo box settings
        Me.newGearMultiRating.SelectedIndex = 0
        Me.newGearType.SelectedIndex = 0
        'default numerics
        Me.newGearSI.Value = 1
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    'This basically just turns the Rating label on or off
    Private Sub newGearMultiRating_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newGearMultiRating.SelectedIndexChanged
        ' Index 0 is "No". Label10 sits over Label3, so showing it marks Rating as required.
        If Me.newGearMultiRating.SelectedIndex = 0 Then
            Me.Label10.Visible = False
        Else
            Me.Label10.Visible = True
        End If
    End Sub

    'This turns on and off the armorRatingText box.
    Private Sub newGearType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newGearType.SelectionChangeCommitted
        ' Wired to SelectionChangeCommitted, so only user picks run this; the index 0 ("Armor")
        ' set in Load leaves the box at its designer visibility.
        If Me.newGearType.SelectedItem = "Armor" Then
            Me.armorRatingText.Visible = True
        Else
            Me.armorRatingText.Visible = False
        End If
    End Sub
End Class
