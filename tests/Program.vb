''' <summary>
''' The program's default forms as the tests reach them. The tests run inside the xunit runner, so the entry
''' assembly that menuOne names for its embedded images is the runner; Menu points it back at the program.
''' Also the answers and picks that several test classes share.
''' </summary>
Friend Module Program

    Public Function Menu() As Jackpoint.menuOne
        Dim main As Jackpoint.menuOne = Jackpoint.My.MyProject.Forms.menuOne
        main.exAssembly = GetType(Jackpoint.menuOne).Assembly
        main.myNamespace = main.exAssembly.GetName().Name
        Return main
    End Function

    Public ReadOnly Property Forms As Jackpoint.My.MyProject.MyForms
        Get
            Return Jackpoint.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Picks an item from a drop-down as a user does, which commits the choice.</summary>
    Public Sub Commit(ByVal box As ComboBox, ByVal item As Object)
        box.SelectedItem = item
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
    End Sub

    ''' <summary>Sets the number in changeANumber and presses OK.</summary>
    Public Function Number(ByVal n As Integer) As Action(Of Form)
        Return Sub(f)
                   DirectCast(f, Jackpoint.changeANumber).howManyPoints.Value = n
                   DirectCast(f, Jackpoint.changeANumber).OK.PerformClick()
               End Sub
    End Function

    ''' <summary>Fills the spirit's name, force and services in getSpiritStats and presses OK.</summary>
    Public Function SpiritStats(ByVal name As String, ByVal force As Integer, ByVal services As Integer) As Action(Of Form)
        Return Sub(f)
                   Dim stats = DirectCast(f, Jackpoint.getSpiritStats)
                   stats.nameOFSpirit.Text = name
                   stats.forceOfSpirit.Value = force
                   stats.numberOfServices.Value = services
                   stats.OK.PerformClick()
               End Sub
    End Function
End Module
