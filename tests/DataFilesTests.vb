''' <summary>
''' The shipped data files load the way their readers load them (ReadXml with InferSchema, then by position),
''' and the program's own writer of the stock lists gives back what it read.
''' </summary>
Public Class DataFilesTests

    ''' <summary>
    ''' Joins the base directory of the test assembly, the "Jackpoint Files" folder and the given
    ''' parts into one path. For example, dbPath("DBs", "Stuff.jpf") ends in Jackpoint
    ''' Files\DBs\Stuff.jpf. The array is built with Concat and ToArray because Path.Combine takes a
    ''' single string array.
    ''' </summary>
    Private Shared Function dbPath(ByVal ParamArray parts() As String) As String
        Return Path.Combine({AppDomain.CurrentDomain.BaseDirectory, "Jackpoint Files"}.Concat(parts).ToArray())
    End Function

    ''' <summary>
    ''' InferSchema builds the tables and columns from the XML itself, in the order their elements
    ''' first appear. That is why the tests below can find tables and columns by position.
    ''' </summary>
    Private Shared Function readLikeTheProgram(ByVal file As String) As DataSet
        Dim read As New DataSet
        read.ReadXml(file, XmlReadMode.InferSchema)
        Return read
    End Function

    ''' <summary>
    ''' An inferred column that a row's element lacks reads back as DBNull. Failing on any such cell
    ''' makes sure every row carries every field of its table.
    ''' </summary>
    Private Shared Sub assertNoMissingCell(ByVal table As DataTable)
        For Each row As DataRow In table.Rows
            Assert.DoesNotContain(row.ItemArray, Function(cell) cell Is DBNull.Value)
        Next
    End Sub

    <Fact>
    Public Sub StuffFileHasTheSixteenTablesInTheWritersOrder()
        Dim stuff = readLikeTheProgram(dbPath("DBs", "Stuff.jpf"))
        ' The table names and column counts are flattened into one array. Entry 2*i is the name of
        ' table i and entry 2*i+1 is its column count, so i = 4 checks "weapon" with 16 columns.
        Dim expected = {"skill", 5, "spell", 8, "power", 5, "edgeFlaw", 4, "weapon", 16, "gear", 11, "deck", 12, "cyber", 15,
                        "vehicle", 18, "cyberWeapon", 16, "lock", 2, "fence", 2, "wall", 2, "camera", 2, "cameraLayout", 2, "ward", 2}
        Assert.Equal(16, stuff.Tables.Count)
        For i = 0 To 15
            Assert.Equal(expected(2 * i), stuff.Tables(i).TableName)
            Assert.Equal(expected(2 * i + 1), stuff.Tables(i).Columns.Count)
            ' The table name is passed as the failure message, so a table with fewer than two rows
            ' is named in the report.
            Assert.True(stuff.Tables(i).Rows.Count >= 2, stuff.Tables(i).TableName)
            assertNoMissingCell(stuff.Tables(i))
        Next
    End Sub

    <Fact>
    Public Sub SpiritsFileHasATemplateForEachSpiritTypeTheFormOffers()
        Dim spirits = readLikeTheProgram(dbPath("DBs", "Spirits.jpf")).Tables("spirit")
        Assert.Equal("id", spirits.Columns(0).ColumnName)
        Assert.Equal("type", spirits.Columns(1).ColumnName)
        assertNoMissingCell(spirits)
        ' CStr is used because InferSchema makes every column a string.
        Dim types = spirits.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("type"))).ToList()
        ' The form is only created to read the items of its spirits drop-down. Using disposes it
        ' without it ever being shown.
        Using form As New Jackpoint.characterUpdater
            For Each offered As String In form.spiritsComBox.Items
                Assert.Contains(offered, types)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub RandomPeopleFileHasTwelveFieldsAndAUsedFlag()
        Dim people = readLikeTheProgram(dbPath("DBs", "Random People.jpf")).Tables("person")
        Assert.Equal({"name", "gender", "age", "race", "cat1", "special1", "cat2", "special2", "cat3", "special3", "descript", "used"},
                     people.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
        Assert.True(people.Rows.Count >= 3)
        assertNoMissingCell(people)
        ' The used flag is stored as text, so only the strings "True" and "False" are accepted.
        Assert.All(people.Rows.Cast(Of DataRow)(), Sub(r) Assert.Contains(CStr(r("used")), {"True", "False"}))
    End Sub

    <Fact>
    Public Sub ConsoleOpensOnTheShippedEmptyRoster()
        ' The console is closed in Finally so that an assertion failure does not leave the form
        ' open for later tests.
        Dim console = Program.Forms.gmConsole
        Try
            console.Show()
            Assert.Equal(0, console.PCNPCListView.Items.Count)
        Finally
            console.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SavingTheStockListsWritesBackWhatWasRead()
        Dim stuffPath = dbPath("DBs", "Stuff.jpf")
        ' The raw text is kept so that the Finally block can put back the exact shipped file,
        ' however the writer formats its output.
        Dim shipped = File.ReadAllText(stuffPath)
        Dim before = readLikeTheProgram(stuffPath)
        Dim form = Program.Forms.characterUpdater
        Try
            form.Show()
            ' saveStuffJPF writes over Stuff.jpf in place, and the test then reads the file back
            ' the same way as before.
            form.saveStuffJPF()
            Dim after = readLikeTheProgram(stuffPath)
            Assert.Equal(before.Tables.Cast(Of DataTable)().Select(Function(t) t.TableName), after.Tables.Cast(Of DataTable)().Select(Function(t) t.TableName))
            For Each table As DataTable In before.Tables
                ' Each row is joined with "|" and compared in order, so any change in row order,
                ' row count or a cell's value fails the test.
                Assert.Equal(table.Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)),
                             after.Tables(table.TableName).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray)))
            Next
        Finally
            form.Close()
            File.WriteAllText(stuffPath, shipped)
        End Try
    End Sub
End Class
