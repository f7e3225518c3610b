Public Class pickASpirit

    ''' <summary>
    ''' The GM console uses this one default instance for both modes, so the list is emptied and
    ''' filled again on every show. "New" lists each spirit type of Spirits.jpf once, in file
    ''' order; any other value lists the names of the selected character's own spirits.
    ''' </summary>
    Private Sub pickASpirit_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible = True Then
            Dim spiritsDS As New DataSet
            ComboBox1.Items.Clear()
            If menuOne.newOrOldSpirit = "New" Then
                Label1.Text = "Choose the type of spirit to put into play:"
                spiritsDS.ReadXml(System.AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Spirits.jpf", XmlReadMode.InferSchema)
                For Each spiritsDR As DataRow In spiritsDS.Tables("spirit").Rows
                    If ComboBox1.Items.Contains(spiritsDR("type")) = False Then
                        ComboBox1.Items.Add(spiritsDR("type"))
                    End If
                Next
            Else
                Label1.Text = "Choose which of " & gmConsole.PCNPCListView.SelectedItems(0).SubItems(2).Text & "'s spirits to put into play:"
                spiritsDS.ReadXml(System.AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\Characters\" & gmConsole.PCNPCListView.SelectedItems(0).SubItems(2).Text & ".jpf", XmlReadMode.InferSchema)
                ' A character file without a spirit table leaves the list empty.
                If spiritsDS.Tables.Contains("spirit") Then
                    For Each spiritsDR As DataRow In spiritsDS.Tables("spirit").Rows
                        ComboBox1.Items.Add(spiritsDR("name"))
                    Next
                End If
            End If
            If ComboBox1.Items.Count > 0 Then
                ComboBox1.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty list has nothing to pick, so OK then returns Cancel.
        If ComboBox1.SelectedItem Is Nothing Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        Else
            DialogResult = Windows.Forms.DialogResult.OK
        End If
        Me.Close()
    End Sub

End Class
