''' <summary>
''' The program's default forms as the tests reach them. The tests run inside the xunit runner, so the entry
''' assembly that menuOne names for its embedded images is the runner; Menu points it back at the program.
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
End Module
