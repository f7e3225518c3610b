Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each change event charges or refunds exactly one attributeCost, decided only by whether the
    ''' new value is above or below willPts, the last accepted value; it does not scale with how far
    ''' the value moved.
    ''' </summary>
    Private Sub willNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles willNat.ValueChanged
        ' When autoChanged is True no karma moves, but the new value is still accepted below
        ' unless stopHere is already set.
        If autoChanged = False Then
            If willNat.Value > willPts Then
                For Each skillsDR In skillsDT2.Rows
                    ' Only Willpower-linked skills are repriced, and column 2 is checked against
                    ' the new willpower.
                    If skillsDR.Item(3) = "Willpower" Then
                        ' Raising willpower from 3 to 4 charges the cost difference once for each
                        ' such skill whose column 2 value is 4 or more.
                        If willNat.Value <= skillsDR.Item(2) Then
                            spendKarmaOne(0, menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, "none", 0)
                        End If
                    End If
                Next
                spendKarmaTwo(menuOne.attributeCost, "will")
            Else
                ' Lowering refunds the attribute before the skills, the reverse of raising, where
                ' skills are charged first and the attribute last.
                spendKarmaTwo(-menuOne.attributeCost, "will")
                For Each skillsDR In skillsDT2.Rows
                    If skillsDR.Item(3) = "Willpower" Then
                        ' This test is strict, so lowering from 4 to 3 refunds only skills above
                        ' 3.
                        If willNat.Value < skillsDR.Item(2) Then
                            spendKarmaOne(menuOne.skillCostAboveLA - menuOne.skillCostUnderLA, 0, "none", 0)
                        End If
                    End If
                Next
            End If
        End If
        ' If stopHere was set during the spending calls, willPts keeps its old value, so the next
        ' change is still compared against the last accepted willpower.
        If stopHere = False Then
            willPts = willNat.Value
            calculate()
        End If
        ' Clearing the flag means it blocks only this one change.
        stopHere = False
    End Sub

    ''' <summary>
    ''' Follows the same pattern as willNat without skill repricing; only the tag passed to
    ''' spendKarmaTwo and the tracked Pts field differ.
    ''' </summary>
    Private Sub animalBodyNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles animalBodyNat.ValueChanged
        If autoChanged = False Then
            If animalBodyNat.Value > animalBodyPts Then
                spendKarmaTwo(menuOne.attributeCost, "aBody")
            Else
                spendKarmaTwo(-menuOne.attributeCost, "aBody")
            End If
        End If
        If stopHere = False Then
            animalBodyPts = animalBodyNat.Value
            calculate()
        End If
        stopHere = False
    End Sub

    ''' <summary>
    ''' Same flow as animalBodyNat, with animalQuickPts as the last accepted value.
    ''' </summary>
    Private Sub animalQuickNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles animalQuickNat.ValueChanged
        If autoChanged = False Then
            If animalQuickNat.Value > animalQuickPts Then
                spendKarmaTwo(menuOne.attributeCost, "aQuick")
            Else
                spendKarmaTwo(-menuOne.attributeCost, "aQuick")
            End If
        End If
        If stopHere = False Then
            animalQuickPts = animalQuickNat.Value
            calculate()
        End If
        stopHere = False
    End Sub

    ''' <summary>
    ''' Same flow as animalBodyNat, with animalStrPts as the last accepted value.
    ''' </summary>
    Private Sub animalStrNat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles animalStrNat.ValueChanged
        If autoChanged = False Then
            If animalStrNat.Value > animalStrPts Then
                spendKarmaTwo(menuOne.attributeCost, "aStr")
            Else
                spendKarmaTwo(-menuOne.attributeCost, "aStr")
            End If
        End If
        If stopHere = False Then
            animalStrPts = animalStrNat.Value
            calculate()
        End If
        stopHere = False
    End Sub
End Class
