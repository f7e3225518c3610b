''' <summary>
''' A menu form that also holds program-wide state as public fields: point totals, race, magic,
''' attribute, skill and resource costs, character-creation choices, and DataTables for weapons,
''' cyberware and gear. On load it reads Settings.jpf from the Jackpoint Files\DBs folder under the
''' application base directory. It copies four book flags and twenty-one cost values into the
''' fields, replacing the defaults declared here. Its buttons open the GM console and character
''' updater forms non-modally, and the about and settings windows modally.
''' </summary>
Public Class menuOne

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    'Variables For All Forms and Modules
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    'Points Total
    Public pointsSetTo As Integer = 120
    'Decisions On Characters
    Public tempTypeHolder As String = Nothing
    Public albinoOrSS As String = Nothing
    ''' <summary>
    ''' The string literal is converted to the integer 0 when the form instance is created.
    ''' </summary>
    Public whatNeedsARating As Integer = "0"
    Public tempGradeHolder As String = Nothing
    Public tempChangeHolder As Integer = 0
    Public charOrIntel As String = Nothing
    Public focusOrCyber As String = ""
    Public isASpecial As Boolean = False
    'Point Cost Set Up
    Public raceCostHuman As Integer = 0
    Public raceCostDwarfOrk As Integer = 5
    Public raceCostElfTroll As Integer = 10
    Public raceCostMeta As Integer = 5
    Public raceCostGhoul As Integer = 10
    Public raceCostOtaku As Integer = 30
    Public raceCostShapeshifter As Integer = 25
    Public magicCostFull As Integer = 30
    Public magicCostAspected As Integer = 25
    Public attributeCost As Integer = 2
    Public skillCostUnderLA As Integer = 1
    Public skillCostAboveLA As Integer = 2
    ''' <summary>
    ''' The resource tiers are costed in point units. The defaults rise by 5 per tier, from -5 for
    ''' the 500 tier to 30 for the 1000000 tier, so the lowest tier carries a negative cost.
    ''' </summary>
    Public resourceCost500 As Integer = -5
    Public resourceCost5000 As Integer = 0
    Public resourceCost20000 As Integer = 5
    Public resourceCost90000 As Integer = 10
    Public resourceCost200000 As Integer = 15
    Public resourceCost400000 As Integer = 20
    Public resourceCost650000 As Integer = 25
    Public resourceCost1000000 As Integer = 30
    'Other Race
    Public raceNameOther As String = ""
    ''' <summary>
    ''' The Other Race fields start at zero or empty and are not set anywhere in this form.
    ''' </summary>
    Public raceCostOther As Integer = 0
    Public bodyOther As Integer = 0
    Public quickOther As Integer = 0
    Public strOther As Integer = 0
    Public charOther As Integer = 0
    Public intelOther As Integer = 0
    Public willOther As Integer = 0
    'Availability
    Public availabilityNumber As Integer = 8
    'Character Decisions Others
    Public whichTypeOfSkill As String = ""
    Public natOrAugIntel As String = "Augmented"
    'Form Populating Variables
    Public characterCreatorOpened As Boolean = False
    Public characterUpdaterOpened As Boolean = False
    Public falseIDOrNot As Boolean = False
    'Assembly instance
    Public exAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly
    Public myNamespace As String = exAssembly.GetName().Name.ToString()
    'Screen Updates
    Public crossPersonName As String = ""
    Public crossPersonAge As String = ""
    Public crossPersonGender As String = ""
    Public crossPersonRace As String = ""
    Public crossPersonDescript As String = ""
    Public crossPersonUsed As String = ""
    ''' <summary>
    ''' Unlike the equipment tables below, this table is declared without New, so it is Nothing
    ''' until some code assigns it.
    ''' </summary>
    Public peopleDT2 As DataTable
    'Checks to see if the Power is a Spirit or New Power
    Public newOrOldSpirit As String = ""
    'Settings Variables
    Dim settingsDS As New DataSet
    Dim settingsDR As DataRow
    Public allowMitS As Boolean = True
    Public allowMM As Boolean = True
    Public allowSC As Boolean = True
    Public allowCC As Boolean = True
    'Selected Martial Art
    Public whichMartialArt As String = ""
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    'Equipment Form Variables

    'DataTables Filled with DataSets
    Public weaponsDT As New DataTable
    ''' <summary>
    ''' These tables are created empty with the form and have no columns until some code fills them.
    ''' </summary>
    Public cyberDT As New DataTable
    Public gearDT As New DataTable
    'DataRows to Give to Equipment Form
    Public weaponsDR As DataRow
    Public cyberDR As DataRow
    Public gearDR As DataRow

    'DataTables to Send Back to Character Creator
    Public weaponsDT2 As New DataTable
    Public cyberDT2 As New DataTable
    Public gearDT2 As New DataTable

    '------------------------------------------------------------------------------------------------------------------------------------------------------
    'Menu Form Things
    '------------------------------------------------------------------------------------------------------------------------------------------------------
    Private Sub menuOne_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Read Settings Information
        settingsDS.ReadXml(System.AppDomain.CurrentDomain.BaseDirectory() & "Jackpoint Files\DBs\" & "Settings.jpf", XmlReadMode.InferSchema)
        'Fill Settings Information
        allowMitS = settingsDS.Tables.Item("book").Rows.Item(0).Item(1)
        allowMM = settingsDS.Tables.Item("book").Rows.Item(1).Item(1)
        allowSC = settingsDS.Tables.Item("book").Rows.Item(2).Item(1)
        allowCC = settingsDS.Tables.Item("book").Rows.Item(3).Item(1)
        'Fill Component Cost Information
        raceCostHuman = settingsDS.Tables.Item("componentCost").Rows.Item(0).Item(1)
        raceCostDwarfOrk = settingsDS.Tables.Item("componentCost").Rows.Item(1).Item(1)
        raceCostElfTroll = settingsDS.Tables.Item("componentCost").Rows.Item(2).Item(1)
        raceCostMeta = settingsDS.Tables.Item("componentCost").Rows.Item(3).Item(1)
        raceCostGhoul = settingsDS.Tables.Item("componentCost").Rows.Item(4).Item(1)
        raceCostOtaku = settingsDS.Tables.Item("componentCost").Rows.Item(5).Item(1)
        raceCostShapeshifter = settingsDS.Tables.Item("componentCost").Rows.Item(6).Item(1)
        magicCostFull = settingsDS.Tables.Item("componentCost").Rows.Item(7).Item(1)
        magicCostAspected = settingsDS.Tables.Item("componentCost").Rows.Item(8).Item(1)
        attributeCost = settingsDS.Tables.Item("componentCost").Rows.Item(9).Item(1)
        skillCostUnderLA = settingsDS.Tables.Item("componentCost").Rows.Item(10).Item(1)
        skillCostAboveLA = settingsDS.Tables.Item("componentCost").Rows.Item(11).Item(1)
        resourceCost500 = settingsDS.Tables.Item("componentCost").Rows.Item(12).Item(1)
        resourceCost5000 = settingsDS.Tables.Item("componentCost").Rows.Item(13).Item(1)
        resourceCost20000 = settingsDS.Tables.Item("componentCost").Rows.Item(14).Item(1)
        resourceCost90000 = settingsDS.Tables.Item("componentCost").Rows.Item(15).Item(1)
        resourceCost200000 = settingsDS.Tables.Item("componentCost").Rows.Item(16).Item(1)
        resourceCost400000 = settingsDS.Tables.Item("componentCost").Rows.Item(17).Item(1)
        resourceCost650000 = settingsDS.Tables.Item("componentCost").Rows.Item(18).Item(1)
        resourceCost1000000 = settingsDS.Tables.Item("componentCost").Rows.Item(19).Item(1)
        availabilityNumber = settingsDS.Tables.Item("componentCost").Rows.Item(20).Item(1)
        ' The dataset is disposed only after every value has been copied into the Integer and
        ' Boolean fields, which hold their own converted copies.
        settingsDS.Dispose()
    End Sub

    Private Sub gmConsoleBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gmConsoleBtn.Click
        gmConsole.Show()
    End Sub

    Private Sub characterCreatorBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles characterCreatorBtn.Click
        ' The button named characterCreatorBtn opens the characterUpdater form.
        characterUpdater.Show()
    End Sub

    Private Sub aboutBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aboutBtn.Click
        ' ShowDialog blocks this form until the about window closes.
        about.ShowDialog()
    End Sub

    Private Sub settingsBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles settingsBtn.Click
        ' The settings fields here are assigned only in menuOne_Load. Anything changed while this
        ' dialog is open therefore does not reach these fields until the form loads again.
        settingsWindow.ShowDialog()
    End Sub

End Class
