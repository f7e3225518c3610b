''' <summary>
''' Edits the two tables of Settings.jpf in grids and pushes accepted values into menuOne. Each show
''' reads the file into a fresh DataSet, locks the name column of the "book" and "componentCost"
''' tables, and binds them to bookGrid and costGrid. OK commits pending cell edits, checks that
''' every book value is a Boolean and every cost value an Integer, then writes the file and copies
''' the values into menuOne by row position. A failed check shows a warning, writes nothing and
''' leaves the window open. The copy relies on book rows 0 to 3 and cost rows 0 to 20 staying in the
''' order listed.
''' </summary>
Public Class settingsWindow

    ''' <summary>
    ''' Shared by the show handler, which replaces it, and OK_Click, which validates and writes it.
    ''' </summary>
    Dim settingsDS As New DataSet
    ''' <summary>
    ''' Reused as the loop variable by both validation loops in OK_Click.
    ''' </summary>
    Dim settingsDR As DataRow

    ''' <summary>
    ''' Rereads Settings.jpf every time the window is shown, so edits left by a Cancel are dropped.
    ''' Column 0 only names the setting; column 1 holds the value menuOne_Load reads by position.
    ''' </summary>
    Private Sub settingsWindow_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            ' A new DataSet takes the file's rows alone, rather than adding them to the tables of
            ' the previous read.
            settingsDS = New DataSet
            settingsDS.ReadXml(System.AppDomain.CurrentDomain.BaseDirectory() & "Jackpoint Files\DBs\" & "Settings.jpf", XmlReadMode.InferSchema)
            ' Only the value column stays editable, so the names used in the warnings and the row
            ' order cannot be changed from the grid.
            settingsDS.Tables.Item("book").Columns.Item(0).ReadOnly = True
            settingsDS.Tables.Item("componentCost").Columns.Item(0).ReadOnly = True
            bookGrid.DataSource = settingsDS.Tables.Item("book")
            costGrid.DataSource = settingsDS.Tables.Item("componentCost")
        End If
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Commits a cell still being edited to its table; without this, the last value typed would
        ' be missed by both the checks and the write.
        bookGrid.EndEdit()
        costGrid.EndEdit()
        settingsDS.AcceptChanges()
        For Each settingsDR In settingsDS.Tables.Item("book").Rows
            ' Only success matters, so the parsed value is thrown away. "True" or "false" in any
            ' case passes; "1" or "yes" fails.
            If Not Boolean.TryParse(settingsDR.Item(1).ToString, Nothing) Then
                MsgBox(settingsDR.Item(0).ToString & " must be True or False.", MsgBoxStyle.Exclamation, "Warning")
                ' Returns before anything is written, so the file and menuOne stay as they were,
                ' and the grid keeps the bad value for the user to correct.
                Exit Sub
            End If
        Next
        For Each settingsDR In settingsDS.Tables.Item("componentCost").Rows
            ' "12" passes; "12.5", an empty cell or a number too large for Integer fails.
            If Not Integer.TryParse(settingsDR.Item(1).ToString, Nothing) Then
                MsgBox(settingsDR.Item(0).ToString & " must be a whole number.", MsgBoxStyle.Exclamation, "Warning")
                Exit Sub
            End If
        Next
        ' Reached only after every row of both tables has passed its check.
        settingsDS.WriteXml(System.AppDomain.CurrentDomain.BaseDirectory() & "Jackpoint Files\DBs\" & "Settings.jpf")
        ' menuOne reads the file only when it loads, so the running program gets the new values here.
        Dim bookRows As DataRowCollection = settingsDS.Tables.Item("book").Rows
        Dim costRows As DataRowCollection = settingsDS.Tables.Item("componentCost").Rows
        ' The Object cell values are converted on assignment; book row 0 feeds allowMitS and row 3
        ' feeds allowCC.
        menuOne.allowMitS = bookRows.Item(0).Item(1)
        menuOne.allowMM = bookRows.Item(1).Item(1)
        menuOne.allowSC = bookRows.Item(2).Item(1)
        menuOne.allowCC = bookRows.Item(3).Item(1)
        ' The componentCost table must hold at least 21 rows. Row 0 is the human race cost and row
        ' 20 the availability number.
        menuOne.raceCostHuman = costRows.Item(0).Item(1)
        menuOne.raceCostDwarfOrk = costRows.Item(1).Item(1)
        menuOne.raceCostElfTroll = costRows.Item(2).Item(1)
        menuOne.raceCostMeta = costRows.Item(3).Item(1)
        menuOne.raceCostGhoul = costRows.Item(4).Item(1)
        menuOne.raceCostOtaku = costRows.Item(5).Item(1)
        menuOne.raceCostShapeshifter = costRows.Item(6).Item(1)
        menuOne.magicCostFull = costRows.Item(7).Item(1)
        menuOne.magicCostAspected = costRows.Item(8).Item(1)
        menuOne.attributeCost = costRows.Item(9).Item(1)
        menuOne.skillCostUnderLA = costRows.Item(10).Item(1)
        menuOne.skillCostAboveLA = costRows.Item(11).Item(1)
        menuOne.resourceCost500 = costRows.Item(12).Item(1)
        menuOne.resourceCost5000 = costRows.Item(13).Item(1)
        menuOne.resourceCost20000 = costRows.Item(14).Item(1)
        menuOne.resourceCost90000 = costRows.Item(15).Item(1)
        menuOne.resourceCost200000 = costRows.Item(16).Item(1)
        menuOne.resourceCost400000 = costRows.Item(17).Item(1)
        menuOne.resourceCost650000 = costRows.Item(18).Item(1)
        menuOne.resourceCost1000000 = costRows.Item(19).Item(1)
        menuOne.availabilityNumber = costRows.Item(20).Item(1)
        ' Only a completed save returns OK to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
