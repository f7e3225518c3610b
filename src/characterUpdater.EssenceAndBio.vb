' Tracks the character's essence, bioware index and magic points on the form, using fields shared
' across the class. checkCyberlimbs counts full and partial cyberlimbs by matching names in the
' first column of menuOne.cyberDT2 rows, and drops enhanced articulation once there is more than
' one full limb. spendEssence and spendBio charge a cost against the shared totals and set
' stopHere when the cost does not fit. Both always end by calling calculateEssAndBioAndMP, which
' reads essence back from the essence text box and refreshes the magic, point and index displays.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    Public Sub checkCyberlimbs()
        ' Both counters are reset on each call, so repeated calls recount the rows instead of
        ' adding to earlier totals.
        cyberlimbCount = 0
        partialCyberlimbCount = 0
        Dim existingRow As Boolean
        ' The loop variable is the shared menuOne.cyberDR field, so after the loop it still holds
        ' the last row visited.
        For Each menuOne.cyberDR In menuOne.cyberDT2.Rows
            'count full cyberlimbs
            existingRow = menuOne.cyberDR(0) = "Full Leg, Cyber-Synthetic, Left" _
            Or menuOne.cyberDR(0) = "Full Leg, Cyber-Synthetic, Right" _
            Or menuOne.cyberDR(0) = "Full Arm, Cyber-Synthetic, Left" _
            Or menuOne.cyberDR(0) = "Full Arm, Cyber-Synthetic, Right" _
            Or menuOne.cyberDR(0) = "Peg Leg, Full Leg" _
            Or menuOne.cyberDR(0) = "Kid Stealth Leg, Left" _
            Or menuOne.cyberDR(0) = "Kid Stealth Leg, Right" _
            Or menuOne.cyberDR(0) = "Full Leg, Cyber-Obvious, Left" _
            Or menuOne.cyberDR(0) = "Full Leg, Cyber-Obvious, Right" _
            Or menuOne.cyberDR(0) = "Full Arm, Cyber-Obvious, Left" _
            Or menuOne.cyberDR(0) = "Full Arm, Cyber-Obvious, Right"
            ' Matching is exact string equality on column 0, so a name not listed here counts
            ' toward neither total.
            If existingRow Then
                cyberlimbCount = cyberlimbCount + 1
            End If

            'count partial cyberlimbs
            existingRow = menuOne.cyberDR(0) = "Lower Leg, Cyber-Synthetic, Left" _
            Or menuOne.cyberDR(0) = "Lower Leg, Cyber-Synthetic, Right" _
            Or menuOne.cyberDR(0) = "Lower Arm, Cyber-Synthetic, Left" _
            Or menuOne.cyberDR(0) = "Lower Arm, Cyber-Synthetic, Right" _
            Or menuOne.cyberDR(0) = "Hand, Cyber-Synthetic, Left" _
            Or menuOne.cyberDR(0) = "Hand, Cyber-Synthetic, Right" _
            Or menuOne.cyberDR(0) = "Foot, Cyber-Synthetic, Left" _
            Or menuOne.cyberDR(0) = "Foot, Cyber-Synthetic, Right" _
            Or menuOne.cyberDR(0) = "Peg Leg, Lower Leg" _
            Or menuOne.cyberDR(0) = "Hook Hand" _
            Or menuOne.cyberDR(0) = "Lower Leg, Cyber-Obvious, Left" _
            Or menuOne.cyberDR(0) = "Lower Leg, Cyber-Obvious, Right" _
            Or menuOne.cyberDR(0) = "Lower Arm, Cyber-Obvious, Left" _
            Or menuOne.cyberDR(0) = "Lower Arm, Cyber-Obvious, Right" _
            Or menuOne.cyberDR(0) = "Hand, Cyber-Obvious, Left" _
            Or menuOne.cyberDR(0) = "Hand, Cyber-Obvious, Right" _
            Or menuOne.cyberDR(0) = "Foot, Cyber-Obvious, Left" _
            Or menuOne.cyberDR(0) = "Foot, Cyber-Obvious, Right"
            If existingRow Then
                partialCyberlimbCount = partialCyberlimbCount + 1
            End If
        Next

        'if more than one cyberlimb, remove enhanced articulation
        If cyberlimbCount > 1 And enhancedArticulation = True Then
            ' The flag and totalReactAugments change together, and the flag check keeps a later
            ' call from decrementing the augment count a second time.
            enhancedArticulation = False
            totalReactAugments = totalReactAugments - 1
        End If
    End Sub

    'updates relevant essence values for character sheet after each transaction
    Public Sub calculateEssAndBioAndMP()
        'determine magic points
        essenceNumber = essence.Text
        ' Characters with magicType "none" skip every point update, but the essence and bio
        ' indexes below are still refreshed.
        If magicType <> "none" Then
            ' Magic is essence rounded down; for example, essence 5.4 gives magic 5.
            magicNumber = Math.Floor(essenceNumber)
            magic.Text = magicNumber
            If magicType = "adept" Then
                ' For example, magic 5 with 3.5 power points spent shows 1.5.
                PowerPoints.Text = magicNumber - totalPowerPointsSpent
            ElseIf magicComBox.SelectedItem = "Hermetic Adept" Or magicComBox.SelectedItem = "Shamanic Adept" Or magicComBox.SelectedItem = "Aspected Magical Adept" Then
                ' Multi-path adepts take power points from magic but spell points from adeptMagic
                ' times 6; for example, adeptMagic 2 with 4 spent shows 8.
                PowerPoints.Text = magicNumber - totalPowerPointsSpent
                'for the multi path adepts have both adept and spell points
                spellPoints.Text = (adeptMagic.Text * 6) - totalMagicPointsSpent
            Else
                spellPoints.Text = magicNumber - totalMagicPointsSpent
            End If
        End If
        'determine Ess Index
        essIndex.Text = essenceNumber + 3
        'determine Bio Index
        bioIndex.Text = totalBioIndexSpent
        'determine if bioware index is above essence index
        If totalBioIndexSpent > essenceNumber + 3 Then
            ' The limit is current essence plus 3; for example, essence 4 allows 7, so 7.5 spent
            ' sets the flag.
            bioIndexAboveEssIndex = True
        Else
            bioIndexAboveEssIndex = False
        End If
    End Sub

    'subtracts points from total essence
    Public Sub spendEssence(ByVal points As Double, ByVal spendBack As Double)
        Dim tempPoints As Double = points
        Dim tempSpendBack As Double = spendBack
        ' Both the cost and the refund are doubled; for example, cost 0.5 with refund 0.2 becomes
        ' 1 and 0.4.
        If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
            'default magically enhanced cyber, spirit bonding, and sense systems require double essence
            tempPoints = points * 2
            tempSpendBack = spendBack * 2
        End If
        ' A net result of zero or less is rejected and essence is left unchanged; for example,
        ' essence 1 with cost 1 and no refund gives 0, which is refused.
        If essenceNumber + tempSpendBack - tempPoints <= 0 Then
            MsgBox("You barely resemble a human as it is...you just don't have enough Essence left.", MsgBoxStyle.Exclamation, "Warning")
            stopHere = True
        Else
            essence.Text = essenceNumber + tempSpendBack - tempPoints
            ' The running total records the net spend, so a refund lowers it.
            totalEssenceSpent = totalEssenceSpent + tempPoints - tempSpendBack
        End If
        ' The refresh runs even after a rejection, re-reading the unchanged essence text.
        calculateEssAndBioAndMP()
    End Sub

    'adds points to total bioware index spent
    Public Sub spendBio(ByVal points As Double)
        ' This limit uses starting essence; for example, starting essence 6 allows a total of
        ' exactly 9 but not 9.1.
        If totalBioIndexSpent + points > startingEssenceNumber + 3 Then
            MsgBox("Your body cannot handle that much bioware.", MsgBoxStyle.Exclamation, "Warning")
            stopHere = True
        Else
            totalBioIndexSpent = totalBioIndexSpent + points
        End If
        calculateEssAndBioAndMP()
    End Sub

    Private Sub CyberComBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CyberComBox.SelectionChangeCommitted
        ' SelectionChangeCommitted fires only when the user commits a choice, not when code sets
        ' SelectedIndex, so programmatic changes do not buy anything.
        buyCyberware(CyberComBox.SelectedItem)
        cyberToolTips()
    End Sub

    Private Sub SICheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SICheckBox.CheckedChanged
        If SICheckBox.Checked Then
            SICheckBox.Text = "Street Index: ON"
        Else
            SICheckBox.Text = "Street Index: OFF"
        End If
    End Sub
End Class
