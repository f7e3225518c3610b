''' <summary>
''' Offers a maneuver list for the martial art currently held in menuOne.whichMartialArt and lets
''' the user confirm one of them. On load the combo box is emptied and then filled with the nine
''' maneuver names for that style, and the first entry is preselected so a choice always exists.
''' Button1 ends the dialog with OK, while Button2 closes it without setting a result. A caller that
''' opens the form modally would check for OK and then read ComboBox1's selection.
''' </summary>
Public Class pickAManeuver

    Private Sub pickAManeuver_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Clearing first makes the list hold only the names added below, with nothing left from
        ' the designer or an earlier fill.
        ComboBox1.Items.Clear()
        ' Each style gets its own independent If rather than an ElseIf chain. The twelve style
        ' names are distinct, so at most one block runs and at most nine names are added. A name
        ' that matches none of them adds nothing at all.
        If menuOne.whichMartialArt = "Aikido" Then
            ComboBox1.Items.Add("Close Combat")
            ComboBox1.Items.Add("Disorient")
            ComboBox1.Items.Add("Evasion")
            ComboBox1.Items.Add("Focus Will")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Herding")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Throw")
            ComboBox1.Items.Add("Whirling")
        End If
        ' Every style block adds exactly nine names, drawn from a shared pool. For example, Sweep
        ' appears under Aikido, Arnis De Mano and others, so the same maneuver text can be offered
        ' for several arts.
        If menuOne.whichMartialArt = "Arnis De Mano" Then
            ComboBox1.Items.Add("Close Combat")
            ComboBox1.Items.Add("Focus Strength")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Kip-Up")
            ComboBox1.Items.Add("Multi-Strike")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Throw")
            ComboBox1.Items.Add("Zoning")
        End If
        If menuOne.whichMartialArt = "Brawling" Then
            ComboBox1.Items.Add("Close Combat")
            ComboBox1.Items.Add("Disorient")
            ComboBox1.Items.Add("Evasion")
            ComboBox1.Items.Add("Full Offense")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Herding")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Vicious Blow")
            ComboBox1.Items.Add("Zoning")
        End If
        If menuOne.whichMartialArt = "Capoeira" Then
            ComboBox1.Items.Add("Disorient")
            ComboBox1.Items.Add("Evasion")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Herding")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Kip-Up")
            ComboBox1.Items.Add("Multi-Strike")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Whirling")
        End If
        If menuOne.whichMartialArt = "Karate" Then
            ComboBox1.Items.Add("Blind Fighting")
            ComboBox1.Items.Add("Focus Strength")
            ComboBox1.Items.Add("Focus Will")
            ComboBox1.Items.Add("Full Offense")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Vicious Blow")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Throw")
            ComboBox1.Items.Add("Whirling")
        End If
        If menuOne.whichMartialArt = "Kung Fu" Then
            ComboBox1.Items.Add("Blind Fighting")
            ComboBox1.Items.Add("Focus Strength")
            ComboBox1.Items.Add("Full Offense")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Kip-Up")
            ComboBox1.Items.Add("Multi-Strike")
            ComboBox1.Items.Add("Vicious Blow")
            ComboBox1.Items.Add("Whirling")
        End If
        If menuOne.whichMartialArt = "Muay Thai" Then
            ComboBox1.Items.Add("Close Combat")
            ComboBox1.Items.Add("Focus Strength")
            ComboBox1.Items.Add("Full Offense")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Herding")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Kip-Up")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Zoning")
        End If
        If menuOne.whichMartialArt = "Ninjutsu" Then
            ComboBox1.Items.Add("Blind Fighting")
            ComboBox1.Items.Add("Close Combat")
            ComboBox1.Items.Add("Disorient")
            ComboBox1.Items.Add("Evasion")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Herding")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Zoning")
        End If
        If menuOne.whichMartialArt = "Pentjak-Silat" Then
            ComboBox1.Items.Add("Blind Fighting")
            ComboBox1.Items.Add("Close Combat")
            ComboBox1.Items.Add("Evasion")
            ComboBox1.Items.Add("Focus Will")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Multi-Strike")
            ComboBox1.Items.Add("Vicious Blow")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Whirling")
        End If
        If menuOne.whichMartialArt = "Tae Kwon Do" Then
            ComboBox1.Items.Add("Focus Strength")
            ComboBox1.Items.Add("Full Offense")
            ComboBox1.Items.Add("Herding")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Kip-Up")
            ComboBox1.Items.Add("Multi-Strike")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Throw")
            ComboBox1.Items.Add("Whirling")
        End If
        ' The stored style must match this text exactly, including the apostrophe, or the block is
        ' skipped.
        If menuOne.whichMartialArt = "Tai Chi Ch'uan" Then
            ComboBox1.Items.Add("Blind Fighting")
            ComboBox1.Items.Add("Evasion")
            ComboBox1.Items.Add("Focus Strength")
            ComboBox1.Items.Add("Focus Will")
            ComboBox1.Items.Add("Kip-Up")
            ComboBox1.Items.Add("Herding")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Throw")
            ComboBox1.Items.Add("Whirling")
        End If
        If menuOne.whichMartialArt = "Wildcat" Then
            ComboBox1.Items.Add("Blind Fighting")
            ComboBox1.Items.Add("Close Combat")
            ComboBox1.Items.Add("Full Offense")
            ComboBox1.Items.Add("Ground Fighting")
            ComboBox1.Items.Add("Kick Attack")
            ComboBox1.Items.Add("Multi-Strike")
            ComboBox1.Items.Add("Sweep")
            ComboBox1.Items.Add("Vicious Blow")
            ComboBox1.Items.Add("Zoning")
        End If
        ' This line assumes whichMartialArt named one of the twelve styles above. Index 0 is only
        ' valid when at least one name was added, so an unmatched style leaves no entry for it to
        ' select.
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Setting DialogResult to OK is what tells the caller the pick was confirmed. The
        ' selection stays on ComboBox1 for the caller to read after the dialog closes.
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' No DialogResult is set here, so the caller will not see OK and should treat the dialog
        ' as dismissed.
        Me.Close()
    End Sub


End Class
