''' <summary>
''' Offers a choice of alternate attribute in the altAttribute list, based on the mode held in
''' menuOne.charOrIntel and the natural values on characterUpdater. On load, four labels are hidden,
''' then populateAltAttrib clears the flag of each attribute below that mode's threshold, shows the
''' labels for the mode and lists the attributes still flagged. If none is left, the form closes
''' with DialogResult Abort; otherwise the first is selected, and OK closes with DialogResult OK.
''' </summary>
Public Class ghoul
    ''' <summary>
    ''' These flags start True and are only ever set to False, so a flag cleared by one call of
    ''' populateAltAttrib stays cleared in later calls.
    ''' </summary>
    Private body As Boolean = True
    Private str As Boolean = True
    Private quick As Boolean = True
    Private intel As Boolean = True
    Private charisma As Boolean = True
    Private will As Boolean = True

    Private Sub ghoul_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hidden first so that populateAltAttrib shows only the labels for the current mode.
        Label1.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label8.Visible = False
        populateAltAttrib()
    End Sub
    Public Sub populateAltAttrib()
        ' The "1" modes need at least 3 in Body, Strength, Quickness and Willpower.
        If menuOne.charOrIntel = "char1" Or menuOne.charOrIntel = "intel1" Then
            If characterUpdater.bodyNat.Value < 3 Then : body = False : End If
            If characterUpdater.strNat.Value < 3 Then : str = False : End If
            If characterUpdater.quickNat.Value < 3 Then : quick = False : End If
            If characterUpdater.willNat.Value < 3 Then : will = False : End If
            If menuOne.charOrIntel = "char1" Then
                Label1.Visible = True
                Label4.Visible = True
                ' For example, in "char1" an intelNat of 4 is below 5, so Intelligence is dropped;
                ' Charisma is dropped in every "char" mode.
                If characterUpdater.intelNat.Value < 5 Then : intel = False : End If
                charisma = False
            End If

            If menuOne.charOrIntel = "intel1" Then
                Label1.Visible = True
                Label3.Visible = True
                If characterUpdater.charNat.Value < 5 Then : charisma = False : End If
                intel = False
            End If
        End If

        ' The "2" modes lower the thresholds to 2 for the four attributes and to 3 for the mental
        ' one.
        If menuOne.charOrIntel = "char2" Or menuOne.charOrIntel = "intel2" Then
            If characterUpdater.bodyNat.Value < 2 Then : body = False : End If
            If characterUpdater.strNat.Value < 2 Then : str = False : End If
            If characterUpdater.quickNat.Value < 2 Then : quick = False : End If
            If characterUpdater.willNat.Value < 2 Then : will = False : End If

            If menuOne.charOrIntel = "char2" Then
                Label1.Visible = True
                Label4.Visible = True
                If characterUpdater.intelNat.Value < 3 Then : intel = False : End If
                charisma = False
            End If

            If menuOne.charOrIntel = "intel2" Then
                Label1.Visible = True
                Label3.Visible = True
                If characterUpdater.charNat.Value < 3 Then : charisma = False : End If
                intel = False
            End If
        End If

        ' Plain "char" needs 2 in five attributes and shows Label8 in place of Label1.
        If menuOne.charOrIntel = "char" Then
            Label8.Visible = True
            Label4.Visible = True
            If characterUpdater.bodyNat.Value < 2 Then : body = False : End If
            If characterUpdater.strNat.Value < 2 Then : str = False : End If
            If characterUpdater.quickNat.Value < 2 Then : quick = False : End If
            If characterUpdater.willNat.Value < 2 Then : will = False : End If
            If characterUpdater.intelNat.Value < 2 Then : intel = False : End If
            charisma = False
        End If

        altAttribute.ResetText()
        ' Clearing before adding keeps entries from a previous call from being listed twice.
        altAttribute.Items.Clear()
        If body = True Then : altAttribute.Items.Add("Body") : End If
        If str = True Then : altAttribute.Items.Add("Strength") : End If
        If quick = True Then : altAttribute.Items.Add("Quickness") : End If
        If intel = True Then : altAttribute.Items.Add("Intelligence") : End If
        If charisma = True Then : altAttribute.Items.Add("Charisma") : End If
        If will = True Then : altAttribute.Items.Add("Willpower") : End If

        ' With no attribute left there is nothing to choose, so the form closes with Abort.
        If body = False And str = False And quick = False And charisma = False And intel = False And will = False Then
            Me.DialogResult = System.Windows.Forms.DialogResult.Abort
            Me.Close()
        Else
            ' Index 0 is the first attribute still listed, in the fixed order Body, Strength,
            ' Quickness, Intelligence, Charisma, Willpower.
            altAttribute.SelectedIndex = 0
        End If

    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
