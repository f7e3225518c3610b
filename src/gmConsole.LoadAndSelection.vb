' On load, sets the default target number and roll options, then reads the character and spirit
' files from the application folder with inferred schemas. createCharactersDS empties earlier
' character data, numbers each row with an id equal to its position, and fills the list view with
' one checked item per character, keeping that id in the last column. Selecting an item reads the
' id back as a row index to fill the sheet and damage boxes. charactersDT, PCNPCnum and the
' counters are shared with other members of the class.
Partial Public Class gmConsole
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Roll settings are set before the characters load, because loading also selects a character
    ''' and so fills the sheet during startup.
    ''' </summary>
    Private Sub gmConsole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        campaignNotesTextBox.Visible = False
        TN.Value = 4
        openTestRoll.CheckState = CheckState.Checked
        bRollAug.CheckState = CheckState.Checked
        sRollAug.CheckState = CheckState.Checked
        qRollAug.CheckState = CheckState.Checked
        iRollAug.CheckState = CheckState.Checked
        wRollAug.CheckState = CheckState.Checked
        cRollAug.CheckState = CheckState.Checked
        rRollAug.CheckState = CheckState.Checked
        createCharactersDS()
        spiritsDS.ReadXml(System.AppDomain.CurrentDomain.BaseDirectory + "Jackpoint Files\DBs\Spirits.jpf", XmlReadMode.InferSchema)
        spiritsDT = spiritsDS.Tables("spirit")

    End Sub

    Sub createCharactersDS()
        Dim charactersDS1 As DataSet
        Dim PCListViewItem As ListViewItem
        charactersDS1 = New DataSet
        ' Nothing compared with an Integer counts as 0, so clearing only happens once an earlier
        ' load has left tables in the set.
        If charactersDS.Tables.Count <> Nothing Then 'Fixes a bug
            charactersDS.Clear()  'In case of life changes - start fresh, update pc/npc list. 
            charactersDT.Clear()  'Was causing an error when a character was reloaded in the campaign.
        End If
        PCNPCListView.Items.Clear()
        PCNPCListView.Sorting = SortOrder.None
        charactersDS1.ReadXml(System.AppDomain.CurrentDomain.BaseDirectory + "Jackpoint Files\Characters\Characters.jpf", XmlReadMode.InferSchema)
        charactersDS = charactersDS1.Copy
        charactersDT = charactersDS.Tables("character")
        charIdCount = 0  ' the counter for the id column.
        ' The display number counts down to 1 from the top, the id up from 0; of three rows the
        ' third shows 1 and stores id 2.
        PCcount = 1
        If charactersDS.Tables.Count <> Nothing Then
            For Each charactersDR In charactersDT.Rows
                ' The id is overwritten with the row's position, so it equals the row index that
                ' the selection handler looks up.
                charactersDR("id") = charIdCount
                PCListViewItem = New ListViewItem
                PCListViewItem.Checked = True
                PCListViewItem.SubItems.Add(CStr(charactersDT.Rows.Count + 1 - PCcount))
                PCListViewItem.SubItems.Add(charactersDR.Item("name"))
                PCListViewItem.SubItems.Add(charactersDR.Item("currentInit"))
                ' The item text is subitem 0 and this is the fourth subitem added, so the id sits
                ' at index 4.
                PCListViewItem.SubItems.Add(CStr(charIdCount))
                PCNPCListView.Items.Add(PCListViewItem)
                PCcount = PCcount + 1
                charIdCount = charIdCount + 1
            Next
            ' characterToSelect must be below the item count, and selecting raises
            ' SelectedIndexChanged.
            PCNPCListView.Items(characterToSelect).Selected = True
        End If
    End Sub

    Private Sub PCNPClistView_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PCNPCListView.SelectedIndexChanged
        If PCNPCListView.Items.Count > 0 Then
            If PCNPCListView.SelectedItems.Count > 0 Then
                PCNPCnum = PCNPCListView.SelectedItems(0).SubItems(4).Text
                PopulateSheet(PCNPCnum)
                checkDamageBoxes(charactersDT.Rows.Item(PCNPCnum).Item("physical"), charactersDT.Rows.Item(PCNPCnum).Item("stun"))
                skillsDataGrid.Rows(0).Cells(1).Selected = True
            End If
            If PCNPCListView.SelectedItems.Count.Equals(Nothing) Then
                PopulateSheet(0)
                checkDamageBoxes(0, 0)
            End If
        Else
            ' With an empty list, PopulateSheet gets index 0 and checkDamageBoxes gets zero
            ' physical and stun.
            PopulateSheet(0)
            checkDamageBoxes(0, 0)
        End If

    End Sub

End Class
