''' <summary>
''' Dialog that asks for amounts, showing only the inputs that suit the mode in
''' menuOne.whatNeedsARating and closing with OK when confirmed.
''' </summary>
Public Class amounts


    Private Sub amounts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' In mode "0" only rating is used, and it starts at 1; any mode other than "0", "1" or "2"
        ' leaves every control shown and unchanged.
        If menuOne.whatNeedsARating = "0" Then
            Label5.Visible = False
            Label6.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            maxTotal.Visible = False
            maxRating.Visible = False
            rating.Value = 1
        End If

        If menuOne.whatNeedsARating = "1" Then
            Label3.Visible = False
            Label7.Visible = False
            Label8.Visible = False
            rating.Visible = False
            maxTotal.Value = 1
            maxRating.Value = 1
        End If

        ' Modes "1" and "2" both use maxTotal and maxRating, but each shows a different pair of
        ' labels.
        If menuOne.whatNeedsARating = "2" Then
            Label3.Visible = False
            Label5.Visible = False
            Label6.Visible = False
            rating.Visible = False
            maxTotal.Value = 1
            maxRating.Value = 1
        End If

        ' Selects the first five characters of each control's text so that typing replaces the
        ' preset value.
        rating.Select(0, 5)
        maxTotal.Select(0, 5)
        maxRating.Select(0, 5)

    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
