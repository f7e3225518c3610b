''' <summary>
''' A dialog for entering a new weapon, in which the chosen weapon type decides which groups of
''' input controls are visible. Each show/hide pair toggles one group: the gun group (mode and
''' ammo), the melee group (strength minimum and reach), or the non-accessory group (ranges and
''' damage). The type handler sets all three groups for each index it knows. OK sets DialogResult to
''' OK before closing, so a caller can tell it apart from Cancle, which closes without setting a
''' result.
''' </summary>
Public Class newWeapon

    Private Sub newWeapon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Index 0 falls in the melee branch, which hides the gun group, so hiding it here matches
        ' the type selected on the next line.
        hideGunStuff()
        Me.newWeaponTypeComBox.SelectedIndex = 0
        Me.newWeaponDamageComBox.SelectedIndex = 0
        Me.newWeaponModeComBox.SelectedIndex = 0
        Me.newWeaponAmmoComBox.SelectedIndex = 0
        Me.newWeaponSI.Value = 1
    End Sub

    Public Sub showGunStuff()
        Me.modeLabel.Show()
        Me.newWeaponModeComBox.Show()
        Me.newWeaponAmmoNum.Show()
        Me.newWeaponAmmoComBox.Show()
        Me.ammoLabel.Show()
    End Sub

    Public Sub hideGunStuff()
        Me.modeLabel.Hide()
        Me.newWeaponModeComBox.Hide()
        Me.newWeaponAmmoNum.Hide()
        Me.newWeaponAmmoComBox.Hide()
        Me.ammoLabel.Hide()
    End Sub

    Public Sub showMeleeStuff()
        Me.strMinLabel.Show()
        Me.reachLabel.Show()
        Me.newWeaponStrMin.Show()
        Me.newWeaponReach.Show()
    End Sub

    Public Sub hideMeleeStuff()
        Me.strMinLabel.Hide()
        Me.reachLabel.Hide()
        Me.newWeaponStrMin.Hide()
        Me.newWeaponReach.Hide()
    End Sub

    Public Sub hideNonAccStuff()
        Me.rangesLabel.Hide()
        Me.newWeaponRangeNum.Hide()
        Me.damageLabel.Hide()
        Me.newWeaponDamageNum.Hide()
        Me.newWeaponDamageComBox.Hide()
    End Sub

    Public Sub showNonAccStuff()
        Me.rangesLabel.Show()
        Me.newWeaponRangeNum.Show()
        Me.damageLabel.Show()
        Me.newWeaponDamageNum.Show()
        Me.newWeaponDamageComBox.Show()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancle.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only when the user commits a choice, so setting SelectedIndex
    ''' in code during Load does not run this handler.
    ''' </summary>
    Private Sub newWeaponTypeComBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newWeaponTypeComBox.SelectionChangeCommitted
        'non-melee
        If Me.newWeaponTypeComBox.SelectedIndex = 2 Or Me.newWeaponTypeComBox.SelectedIndex = 3 Or Me.newWeaponTypeComBox.SelectedIndex = 4 Or Me.newWeaponTypeComBox.SelectedIndex = 5 Or Me.newWeaponTypeComBox.SelectedIndex = 6 Then
            showGunStuff()
            hideMeleeStuff()
            showNonAccStuff()
        End If
        'melee
        If Me.newWeaponTypeComBox.SelectedIndex = 0 Or Me.newWeaponTypeComBox.SelectedIndex = 1 Then
            hideGunStuff()
            showMeleeStuff()
            showNonAccStuff()
        End If
        'Accessory
        If Me.newWeaponTypeComBox.SelectedIndex = 8 Then
            hideGunStuff()
            hideMeleeStuff()
            hideNonAccStuff()
        End If
        'Explosives
        If Me.newWeaponTypeComBox.SelectedIndex = 7 Then
            hideGunStuff()
            hideMeleeStuff()
            showNonAccStuff()
        End If
        ' Index 9 shows all three groups. An index outside 0 to 9, such as -1, matches no branch
        ' and leaves visibility as it was.
        If Me.newWeaponTypeComBox.SelectedIndex = 9 Then
            showGunStuff()
            showMeleeStuff()
            showNonAccStuff()
        End If
    End Sub
End Class
