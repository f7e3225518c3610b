Partial Class gmConsole
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(gmConsole))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Stun9 = New System.Windows.Forms.CheckBox
        Me.Stun8 = New System.Windows.Forms.CheckBox
        Me.Stun7 = New System.Windows.Forms.CheckBox
        Me.Stun6 = New System.Windows.Forms.CheckBox
        Me.Stun5 = New System.Windows.Forms.CheckBox
        Me.Stun4 = New System.Windows.Forms.CheckBox
        Me.Stun3 = New System.Windows.Forms.CheckBox
        Me.Stun2 = New System.Windows.Forms.CheckBox
        Me.Stun1 = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.KarmaPUsed = New System.Windows.Forms.NumericUpDown
        Me.InitAug = New System.Windows.Forms.TextBox
        Me.ReactAug = New System.Windows.Forms.TextBox
        Me.KPool = New System.Windows.Forms.TextBox
        Me.GKarma = New System.Windows.Forms.TextBox
        Me.Magic = New System.Windows.Forms.TextBox
        Me.Essence = New System.Windows.Forms.TextBox
        Me.InitNat = New System.Windows.Forms.TextBox
        Me.ReactNat = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.numOfSPool = New System.Windows.Forms.NumericUpDown
        Me.Label43 = New System.Windows.Forms.Label
        Me.numOfAPool = New System.Windows.Forms.NumericUpDown
        Me.poolByItself = New System.Windows.Forms.CheckBox
        Me.remainTask = New System.Windows.Forms.Button
        Me.remainControl = New System.Windows.Forms.Button
        Me.remainDecking = New System.Windows.Forms.Button
        Me.remainSpell = New System.Windows.Forms.Button
        Me.rRollAug = New System.Windows.Forms.CheckBox
        Me.cRollAug = New System.Windows.Forms.CheckBox
        Me.wRollAug = New System.Windows.Forms.CheckBox
        Me.iRollAug = New System.Windows.Forms.CheckBox
        Me.qRollAug = New System.Windows.Forms.CheckBox
        Me.sRollAug = New System.Windows.Forms.CheckBox
        Me.bRollAug = New System.Windows.Forms.CheckBox
        Me.remainAstral = New System.Windows.Forms.Button
        Me.rollReaction = New System.Windows.Forms.Button
        Me.rollCharisma = New System.Windows.Forms.Button
        Me.openTestRoll = New System.Windows.Forms.CheckBox
        Me.rerollDice = New System.Windows.Forms.Button
        Me.poolLastRoll = New System.Windows.Forms.TextBox
        Me.poolThisRoll = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.numOfCPool = New System.Windows.Forms.NumericUpDown
        Me.rollBody = New System.Windows.Forms.Button
        Me.rollWillpower = New System.Windows.Forms.Button
        Me.rollStrength = New System.Windows.Forms.Button
        Me.rollQuickness = New System.Windows.Forms.Button
        Me.RemainCombat = New System.Windows.Forms.Button
        Me.rollIntelligence = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.Roll = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.lastRoll = New System.Windows.Forms.TextBox
        Me.thisRoll = New System.Windows.Forms.TextBox
        Me.numOfDice = New System.Windows.Forms.NumericUpDown
        Me.Label33 = New System.Windows.Forms.Label
        Me.successes = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.OverFlowBox = New System.Windows.Forms.NumericUpDown
        Me.RemoveNPC = New System.Windows.Forms.Button
        Me.intelCheck = New System.Windows.Forms.CheckBox
        Me.willCheck = New System.Windows.Forms.CheckBox
        Me.charCheck = New System.Windows.Forms.CheckBox
        Me.strCheck = New System.Windows.Forms.CheckBox
        Me.quickCheck = New System.Windows.Forms.CheckBox
        Me.bodyCheck = New System.Windows.Forms.CheckBox
        Me.initCheck = New System.Windows.Forms.CheckBox
        Me.reactCheck = New System.Windows.Forms.CheckBox
        Me.AddNPC = New System.Windows.Forms.Button
        Me.AstralPUsed = New System.Windows.Forms.NumericUpDown
        Me.AstralP = New System.Windows.Forms.TextBox
        Me.AstralPlabel = New System.Windows.Forms.Label
        Me.TaskPUsed = New System.Windows.Forms.NumericUpDown
        Me.Label49 = New System.Windows.Forms.Label
        Me.rigging = New System.Windows.Forms.CheckBox
        Me.jackedIn = New System.Windows.Forms.CheckBox
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.journalNameLabel = New System.Windows.Forms.Label
        Me.saveJournal = New System.Windows.Forms.Button
        Me.newJournal = New System.Windows.Forms.Button
        Me.openJournal = New System.Windows.Forms.Button
        Me.campaignNotesTextBox = New System.Windows.Forms.TextBox
        Me.TN = New System.Windows.Forms.NumericUpDown
        Me.projecting = New System.Windows.Forms.CheckBox
        Me.groupPerception = New System.Windows.Forms.Button
        Me.rollSkill = New System.Windows.Forms.Button
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.magicalGroupBtn = New System.Windows.Forms.Button
        Me.securitySystemGenerator = New System.Windows.Forms.Button
        Me.randomPersonBtn = New System.Windows.Forms.Button
        Me.ControlPUsed = New System.Windows.Forms.NumericUpDown
        Me.DeckingPUsed = New System.Windows.Forms.NumericUpDown
        Me.SpellPUsed = New System.Windows.Forms.NumericUpDown
        Me.CombatPUsed = New System.Windows.Forms.NumericUpDown
        Me.ControlP = New System.Windows.Forms.TextBox
        Me.TaskP = New System.Windows.Forms.TextBox
        Me.DeckingP = New System.Windows.Forms.TextBox
        Me.SpellP = New System.Windows.Forms.TextBox
        Me.CombatP = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Stun10 = New System.Windows.Forms.CheckBox
        Me.Physical10 = New System.Windows.Forms.CheckBox
        Me.Physical9 = New System.Windows.Forms.CheckBox
        Me.Physical8 = New System.Windows.Forms.CheckBox
        Me.Physical7 = New System.Windows.Forms.CheckBox
        Me.Physical6 = New System.Windows.Forms.CheckBox
        Me.Physical5 = New System.Windows.Forms.CheckBox
        Me.Physical4 = New System.Windows.Forms.CheckBox
        Me.Physical3 = New System.Windows.Forms.CheckBox
        Me.Physical2 = New System.Windows.Forms.CheckBox
        Me.Physical1 = New System.Windows.Forms.CheckBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.highestRoll = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.numOfDPool = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.WillAug = New System.Windows.Forms.TextBox
        Me.IntelAug = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CharAug = New System.Windows.Forms.TextBox
        Me.StrAug = New System.Windows.Forms.TextBox
        Me.QuickAug = New System.Windows.Forms.TextBox
        Me.BodAug = New System.Windows.Forms.TextBox
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.numOfTPool = New System.Windows.Forms.NumericUpDown
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.adeptMagic = New System.Windows.Forms.TextBox
        Me.idiot = New System.Windows.Forms.CheckBox
        Me.adrenalinCheckBox = New System.Windows.Forms.CheckBox
        Me.editingPainCheckBox = New System.Windows.Forms.CheckBox
        Me.addSpiritToPlay = New System.Windows.Forms.Button
        Me.addCritterToPlay = New System.Windows.Forms.Button
        Me.refreshCharacters = New System.Windows.Forms.Button
        Me.skillsDataGrid = New System.Windows.Forms.DataGridView
        Me.saveCharacters = New System.Windows.Forms.Button
        Me.clone = New System.Windows.Forms.Button
        Me.Label54 = New System.Windows.Forms.Label
        Me.totalKarma = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.bioIndex = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.essIndex = New System.Windows.Forms.TextBox
        Me.anAnimal = New System.Windows.Forms.CheckBox
        Me.listViewDown = New System.Windows.Forms.PictureBox
        Me.listViewUp = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.WillNat = New System.Windows.Forms.TextBox
        Me.IntelNat = New System.Windows.Forms.TextBox
        Me.CharNat = New System.Windows.Forms.TextBox
        Me.StrNat = New System.Windows.Forms.TextBox
        Me.QuickNat = New System.Windows.Forms.TextBox
        Me.BodNat = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PCNPCListView = New System.Windows.Forms.ListView
        Me.nil = New System.Windows.Forms.ColumnHeader
        Me.PCNum = New System.Windows.Forms.ColumnHeader
        Me.PCName = New System.Windows.Forms.ColumnHeader
        Me.Initiative = New System.Windows.Forms.ColumnHeader
        Me.InitButton = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.WeaponsDataGrid = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label112 = New System.Windows.Forms.Label
        Me.initiateGrade = New System.Windows.Forms.TextBox
        Me.geasaDataGrid = New System.Windows.Forms.DataGridView
        Me.spiritsDataGrid = New System.Windows.Forms.DataGridView
        Me.powersDataGrid = New System.Windows.Forms.DataGridView
        Me.spellsDataGrid = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.cyberDataGrid = New System.Windows.Forms.DataGridView
        Me.gearDataGrid = New System.Windows.Forms.DataGridView
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.vehiclesDataGrid = New System.Windows.Forms.DataGridView
        Me.cyberdeckDataGrid = New System.Windows.Forms.DataGridView
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.credstickDataGrid = New System.Windows.Forms.DataGridView
        Me.contactsDataGrid = New System.Windows.Forms.DataGridView
        Me.edgesFlawsDataGrid = New System.Windows.Forms.DataGridView
        Me.notesTextBox = New System.Windows.Forms.TextBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.DescriptTextBox = New System.Windows.Forms.TextBox
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.numOfConPool = New System.Windows.Forms.NumericUpDown
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.magicTypeTextBox = New System.Windows.Forms.TextBox
        Me.characterName = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.AgeTextBox = New System.Windows.Forms.TextBox
        Me.playerName = New System.Windows.Forms.TextBox
        Me.GenderTextBox = New System.Windows.Forms.TextBox
        Me.RaceTextBox = New System.Windows.Forms.TextBox
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.KarmaPUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOfSPool, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOfAPool, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOfCPool, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOfDice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OverFlowBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AstralPUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaskPUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        CType(Me.TN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage9.SuspendLayout()
        CType(Me.ControlPUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeckingPUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpellPUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CombatPUsed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOfDPool, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOfTPool, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.skillsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listViewDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.listViewUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.WeaponsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.geasaDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spiritsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.powersDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spellsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.cyberDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gearDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        CType(Me.vehiclesDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cyberdeckDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.credstickDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.contactsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.edgesFlawsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.numOfConPool, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Stun9
        '
        Me.Stun9.AutoSize = True
        Me.Stun9.BackColor = System.Drawing.Color.Transparent
        Me.Stun9.Location = New System.Drawing.Point(607, 36)
        Me.Stun9.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Stun9.Name = "Stun9"
        Me.Stun9.Size = New System.Drawing.Size(15, 14)
        Me.Stun9.TabIndex = 143
        Me.Stun9.UseVisualStyleBackColor = False
        '
        'Stun8
        '
        Me.Stun8.AutoSize = True
        Me.Stun8.BackColor = System.Drawing.Color.Transparent
        Me.Stun8.Location = New System.Drawing.Point(595, 36)
        Me.Stun8.Name = "Stun8"
        Me.Stun8.Size = New System.Drawing.Size(15, 14)
        Me.Stun8.TabIndex = 142
        Me.Stun8.UseVisualStyleBackColor = False
        '
        'Stun7
        '
        Me.Stun7.AutoSize = True
        Me.Stun7.BackColor = System.Drawing.Color.Transparent
        Me.Stun7.Location = New System.Drawing.Point(583, 36)
        Me.Stun7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Stun7.Name = "Stun7"
        Me.Stun7.Size = New System.Drawing.Size(15, 14)
        Me.Stun7.TabIndex = 141
        Me.Stun7.UseVisualStyleBackColor = False
        '
        'Stun6
        '
        Me.Stun6.AutoSize = True
        Me.Stun6.BackColor = System.Drawing.Color.Transparent
        Me.Stun6.Location = New System.Drawing.Point(571, 36)
        Me.Stun6.Name = "Stun6"
        Me.Stun6.Size = New System.Drawing.Size(15, 14)
        Me.Stun6.TabIndex = 140
        Me.Stun6.UseVisualStyleBackColor = False
        '
        'Stun5
        '
        Me.Stun5.AutoSize = True
        Me.Stun5.BackColor = System.Drawing.Color.Transparent
        Me.Stun5.Location = New System.Drawing.Point(559, 36)
        Me.Stun5.Name = "Stun5"
        Me.Stun5.Size = New System.Drawing.Size(15, 14)
        Me.Stun5.TabIndex = 139
        Me.Stun5.UseVisualStyleBackColor = False
        '
        'Stun4
        '
        Me.Stun4.AutoSize = True
        Me.Stun4.BackColor = System.Drawing.Color.Transparent
        Me.Stun4.Location = New System.Drawing.Point(547, 36)
        Me.Stun4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Stun4.Name = "Stun4"
        Me.Stun4.Size = New System.Drawing.Size(15, 14)
        Me.Stun4.TabIndex = 138
        Me.Stun4.UseVisualStyleBackColor = False
        '
        'Stun3
        '
        Me.Stun3.AutoSize = True
        Me.Stun3.BackColor = System.Drawing.Color.Transparent
        Me.Stun3.Location = New System.Drawing.Point(535, 36)
        Me.Stun3.Name = "Stun3"
        Me.Stun3.Size = New System.Drawing.Size(15, 14)
        Me.Stun3.TabIndex = 137
        Me.Stun3.UseVisualStyleBackColor = False
        '
        'Stun2
        '
        Me.Stun2.AutoSize = True
        Me.Stun2.BackColor = System.Drawing.Color.Transparent
        Me.Stun2.Location = New System.Drawing.Point(523, 36)
        Me.Stun2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Stun2.Name = "Stun2"
        Me.Stun2.Size = New System.Drawing.Size(15, 14)
        Me.Stun2.TabIndex = 136
        Me.Stun2.UseVisualStyleBackColor = False
        '
        'Stun1
        '
        Me.Stun1.AutoSize = True
        Me.Stun1.BackColor = System.Drawing.Color.Transparent
        Me.Stun1.Location = New System.Drawing.Point(511, 36)
        Me.Stun1.Name = "Stun1"
        Me.Stun1.Size = New System.Drawing.Size(15, 14)
        Me.Stun1.TabIndex = 135
        Me.Stun1.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(459, 54)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 15)
        Me.Label17.TabIndex = 134
        Me.Label17.Text = "Physical"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(478, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(31, 15)
        Me.Label16.TabIndex = 133
        Me.Label16.Text = "Stun"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(533, 1)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(105, 15)
        Me.Label15.TabIndex = 132
        Me.Label15.Text = "Condition Monitor"
        '
        'KarmaPUsed
        '
        Me.KarmaPUsed.Location = New System.Drawing.Point(397, 365)
        Me.KarmaPUsed.Margin = New System.Windows.Forms.Padding(3, 1, 2, 3)
        Me.KarmaPUsed.Name = "KarmaPUsed"
        Me.KarmaPUsed.Size = New System.Drawing.Size(36, 24)
        Me.KarmaPUsed.TabIndex = 131
        '
        'InitAug
        '
        Me.InitAug.Location = New System.Drawing.Point(273, 214)
        Me.InitAug.Margin = New System.Windows.Forms.Padding(1)
        Me.InitAug.Name = "InitAug"
        Me.InitAug.ReadOnly = True
        Me.InitAug.Size = New System.Drawing.Size(22, 24)
        Me.InitAug.TabIndex = 130
        '
        'ReactAug
        '
        Me.ReactAug.Location = New System.Drawing.Point(273, 188)
        Me.ReactAug.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.ReactAug.Name = "ReactAug"
        Me.ReactAug.ReadOnly = True
        Me.ReactAug.Size = New System.Drawing.Size(22, 24)
        Me.ReactAug.TabIndex = 129
        '
        'KPool
        '
        Me.KPool.Location = New System.Drawing.Point(373, 365)
        Me.KPool.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.KPool.Name = "KPool"
        Me.KPool.ReadOnly = True
        Me.KPool.Size = New System.Drawing.Size(22, 24)
        Me.KPool.TabIndex = 128
        '
        'GKarma
        '
        Me.GKarma.Location = New System.Drawing.Point(396, 136)
        Me.GKarma.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.GKarma.Name = "GKarma"
        Me.GKarma.ReadOnly = True
        Me.GKarma.Size = New System.Drawing.Size(22, 24)
        Me.GKarma.TabIndex = 127
        '
        'Magic
        '
        Me.Magic.Location = New System.Drawing.Point(396, 32)
        Me.Magic.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Magic.Name = "Magic"
        Me.Magic.ReadOnly = True
        Me.Magic.Size = New System.Drawing.Size(22, 24)
        Me.Magic.TabIndex = 126
        '
        'Essence
        '
        Me.Essence.Location = New System.Drawing.Point(396, 58)
        Me.Essence.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.Essence.Name = "Essence"
        Me.Essence.ReadOnly = True
        Me.Essence.Size = New System.Drawing.Size(36, 24)
        Me.Essence.TabIndex = 125
        '
        'InitNat
        '
        Me.InitNat.Location = New System.Drawing.Point(249, 214)
        Me.InitNat.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.InitNat.Name = "InitNat"
        Me.InitNat.ReadOnly = True
        Me.InitNat.Size = New System.Drawing.Size(22, 24)
        Me.InitNat.TabIndex = 124
        '
        'ReactNat
        '
        Me.ReactNat.Location = New System.Drawing.Point(249, 188)
        Me.ReactNat.Margin = New System.Windows.Forms.Padding(3, 3, 1, 1)
        Me.ReactNat.Name = "ReactNat"
        Me.ReactNat.ReadOnly = True
        Me.ReactNat.Size = New System.Drawing.Size(22, 24)
        Me.ReactNat.TabIndex = 123
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(319, 140)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(74, 15)
        Me.Label14.TabIndex = 122
        Me.Label14.Text = "Good Karma"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(326, 368)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 15)
        Me.Label13.TabIndex = 121
        Me.Label13.Text = "Karma"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(169, 219)
        Me.Label12.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 15)
        Me.Label12.TabIndex = 120
        Me.Label12.Text = "Initiative Dice"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(194, 193)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 15)
        Me.Label11.TabIndex = 119
        Me.Label11.Text = "Reaction"
        '
        'numOfSPool
        '
        Me.numOfSPool.Location = New System.Drawing.Point(325, 153)
        Me.numOfSPool.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.numOfSPool.Name = "numOfSPool"
        Me.numOfSPool.Size = New System.Drawing.Size(37, 24)
        Me.numOfSPool.TabIndex = 78
        Me.numOfSPool.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(235, 131)
        Me.Label43.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(89, 15)
        Me.Label43.TabIndex = 77
        Me.Label43.Text = "# of Astral Pool"
        '
        'numOfAPool
        '
        Me.numOfAPool.Location = New System.Drawing.Point(325, 127)
        Me.numOfAPool.Margin = New System.Windows.Forms.Padding(2, 1, 3, 1)
        Me.numOfAPool.Name = "numOfAPool"
        Me.numOfAPool.Size = New System.Drawing.Size(37, 24)
        Me.numOfAPool.TabIndex = 76
        Me.numOfAPool.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'poolByItself
        '
        Me.poolByItself.AutoSize = True
        Me.poolByItself.BackColor = System.Drawing.Color.Transparent
        Me.poolByItself.Location = New System.Drawing.Point(12, 177)
        Me.poolByItself.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.poolByItself.Name = "poolByItself"
        Me.poolByItself.Size = New System.Drawing.Size(158, 19)
        Me.poolByItself.TabIndex = 75
        Me.poolByItself.Text = "Roll Remaining Pool Dice"
        Me.poolByItself.UseVisualStyleBackColor = False
        '
        'remainTask
        '
        Me.remainTask.Location = New System.Drawing.Point(9, 153)
        Me.remainTask.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.remainTask.Name = "remainTask"
        Me.remainTask.Size = New System.Drawing.Size(144, 23)
        Me.remainTask.TabIndex = 74
        Me.remainTask.Text = "Remaining Task Pool"
        '
        'remainControl
        '
        Me.remainControl.Location = New System.Drawing.Point(9, 128)
        Me.remainControl.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.remainControl.Name = "remainControl"
        Me.remainControl.Size = New System.Drawing.Size(144, 23)
        Me.remainControl.TabIndex = 73
        Me.remainControl.Text = "Remaining Control Pool"
        '
        'remainDecking
        '
        Me.remainDecking.Location = New System.Drawing.Point(9, 103)
        Me.remainDecking.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.remainDecking.Name = "remainDecking"
        Me.remainDecking.Size = New System.Drawing.Size(144, 23)
        Me.remainDecking.TabIndex = 72
        Me.remainDecking.Text = "Remaining Decking Pool"
        '
        'remainSpell
        '
        Me.remainSpell.Location = New System.Drawing.Point(9, 78)
        Me.remainSpell.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.remainSpell.Name = "remainSpell"
        Me.remainSpell.Size = New System.Drawing.Size(144, 23)
        Me.remainSpell.TabIndex = 71
        Me.remainSpell.Text = "Remaining Spell Pool"
        '
        'rRollAug
        '
        Me.rRollAug.AutoSize = True
        Me.rRollAug.BackColor = System.Drawing.Color.Transparent
        Me.rRollAug.Location = New System.Drawing.Point(86, 358)
        Me.rRollAug.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.rRollAug.Name = "rRollAug"
        Me.rRollAug.Size = New System.Drawing.Size(89, 19)
        Me.rRollAug.TabIndex = 70
        Me.rRollAug.Text = "Augmented"
        Me.rRollAug.UseVisualStyleBackColor = False
        '
        'cRollAug
        '
        Me.cRollAug.AutoSize = True
        Me.cRollAug.BackColor = System.Drawing.Color.Transparent
        Me.cRollAug.Location = New System.Drawing.Point(86, 335)
        Me.cRollAug.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.cRollAug.Name = "cRollAug"
        Me.cRollAug.Size = New System.Drawing.Size(89, 19)
        Me.cRollAug.TabIndex = 69
        Me.cRollAug.Text = "Augmented"
        Me.cRollAug.UseVisualStyleBackColor = False
        '
        'wRollAug
        '
        Me.wRollAug.AutoSize = True
        Me.wRollAug.BackColor = System.Drawing.Color.Transparent
        Me.wRollAug.Location = New System.Drawing.Point(86, 311)
        Me.wRollAug.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.wRollAug.Name = "wRollAug"
        Me.wRollAug.Size = New System.Drawing.Size(89, 19)
        Me.wRollAug.TabIndex = 68
        Me.wRollAug.Text = "Augmented"
        Me.wRollAug.UseVisualStyleBackColor = False
        '
        'iRollAug
        '
        Me.iRollAug.AutoSize = True
        Me.iRollAug.BackColor = System.Drawing.Color.Transparent
        Me.iRollAug.Location = New System.Drawing.Point(86, 287)
        Me.iRollAug.Margin = New System.Windows.Forms.Padding(1, 2, 3, 3)
        Me.iRollAug.Name = "iRollAug"
        Me.iRollAug.Size = New System.Drawing.Size(89, 19)
        Me.iRollAug.TabIndex = 67
        Me.iRollAug.Text = "Augmented"
        Me.iRollAug.UseVisualStyleBackColor = False
        '
        'qRollAug
        '
        Me.qRollAug.AutoSize = True
        Me.qRollAug.BackColor = System.Drawing.Color.Transparent
        Me.qRollAug.Location = New System.Drawing.Point(86, 262)
        Me.qRollAug.Margin = New System.Windows.Forms.Padding(1, 2, 3, 2)
        Me.qRollAug.Name = "qRollAug"
        Me.qRollAug.Size = New System.Drawing.Size(89, 19)
        Me.qRollAug.TabIndex = 66
        Me.qRollAug.Text = "Augmented"
        Me.qRollAug.UseVisualStyleBackColor = False
        '
        'sRollAug
        '
        Me.sRollAug.AutoSize = True
        Me.sRollAug.BackColor = System.Drawing.Color.Transparent
        Me.sRollAug.Location = New System.Drawing.Point(86, 238)
        Me.sRollAug.Margin = New System.Windows.Forms.Padding(1, 0, 3, 3)
        Me.sRollAug.Name = "sRollAug"
        Me.sRollAug.Size = New System.Drawing.Size(89, 19)
        Me.sRollAug.TabIndex = 65
        Me.sRollAug.Text = "Augmented"
        Me.sRollAug.UseVisualStyleBackColor = False
        '
        'bRollAug
        '
        Me.bRollAug.AutoSize = True
        Me.bRollAug.BackColor = System.Drawing.Color.Transparent
        Me.bRollAug.Location = New System.Drawing.Point(86, 214)
        Me.bRollAug.Margin = New System.Windows.Forms.Padding(1, 2, 3, 3)
        Me.bRollAug.Name = "bRollAug"
        Me.bRollAug.Size = New System.Drawing.Size(89, 19)
        Me.bRollAug.TabIndex = 64
        Me.bRollAug.Text = "Augmented"
        Me.bRollAug.UseVisualStyleBackColor = False
        '
        'remainAstral
        '
        Me.remainAstral.Location = New System.Drawing.Point(9, 53)
        Me.remainAstral.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.remainAstral.Name = "remainAstral"
        Me.remainAstral.Size = New System.Drawing.Size(144, 23)
        Me.remainAstral.TabIndex = 63
        Me.remainAstral.Text = "Remaining Astral Pool"
        '
        'rollReaction
        '
        Me.rollReaction.Location = New System.Drawing.Point(9, 355)
        Me.rollReaction.Margin = New System.Windows.Forms.Padding(3, 0, 1, 3)
        Me.rollReaction.Name = "rollReaction"
        Me.rollReaction.Size = New System.Drawing.Size(75, 25)
        Me.rollReaction.TabIndex = 62
        Me.rollReaction.Text = "Reaction"
        '
        'rollCharisma
        '
        Me.rollCharisma.Location = New System.Drawing.Point(9, 331)
        Me.rollCharisma.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.rollCharisma.Name = "rollCharisma"
        Me.rollCharisma.Size = New System.Drawing.Size(75, 25)
        Me.rollCharisma.TabIndex = 61
        Me.rollCharisma.Text = "Charisma"
        '
        'openTestRoll
        '
        Me.openTestRoll.AutoSize = True
        Me.openTestRoll.BackColor = System.Drawing.Color.Transparent
        Me.openTestRoll.Location = New System.Drawing.Point(258, 358)
        Me.openTestRoll.Name = "openTestRoll"
        Me.openTestRoll.Size = New System.Drawing.Size(104, 19)
        Me.openTestRoll.TabIndex = 60
        Me.openTestRoll.Text = "Rule of Six: On"
        Me.openTestRoll.UseVisualStyleBackColor = False
        '
        'rerollDice
        '
        Me.rerollDice.Location = New System.Drawing.Point(584, 188)
        Me.rerollDice.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.rerollDice.Name = "rerollDice"
        Me.rerollDice.Size = New System.Drawing.Size(76, 23)
        Me.rerollDice.TabIndex = 58
        Me.rerollDice.Text = "Reroll Failed"
        '
        'poolLastRoll
        '
        Me.poolLastRoll.Location = New System.Drawing.Point(459, 348)
        Me.poolLastRoll.Margin = New System.Windows.Forms.Padding(0, 1, 3, 3)
        Me.poolLastRoll.Multiline = True
        Me.poolLastRoll.Name = "poolLastRoll"
        Me.poolLastRoll.Size = New System.Drawing.Size(243, 36)
        Me.poolLastRoll.TabIndex = 57
        '
        'poolThisRoll
        '
        Me.poolThisRoll.Location = New System.Drawing.Point(459, 146)
        Me.poolThisRoll.Margin = New System.Windows.Forms.Padding(0, 3, 3, 1)
        Me.poolThisRoll.Multiline = True
        Me.poolThisRoll.Name = "poolThisRoll"
        Me.poolThisRoll.Size = New System.Drawing.Size(243, 36)
        Me.poolThisRoll.TabIndex = 56
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(403, 347)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 15)
        Me.Label39.TabIndex = 55
        Me.Label39.Text = "Dice Pool"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(403, 145)
        Me.Label38.Margin = New System.Windows.Forms.Padding(3, 0, 1, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(56, 15)
        Me.Label38.TabIndex = 54
        Me.Label38.Text = "Dice Pool"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(224, 104)
        Me.Label37.Margin = New System.Windows.Forms.Padding(3, 3, 0, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(100, 15)
        Me.Label37.TabIndex = 53
        Me.Label37.Text = "# of Combat Pool"
        '
        'numOfCPool
        '
        Me.numOfCPool.Location = New System.Drawing.Point(325, 101)
        Me.numOfCPool.Margin = New System.Windows.Forms.Padding(1, 0, 3, 1)
        Me.numOfCPool.Name = "numOfCPool"
        Me.numOfCPool.Size = New System.Drawing.Size(37, 24)
        Me.numOfCPool.TabIndex = 52
        Me.numOfCPool.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rollBody
        '
        Me.rollBody.Location = New System.Drawing.Point(9, 210)
        Me.rollBody.Margin = New System.Windows.Forms.Padding(3, 1, 1, 0)
        Me.rollBody.Name = "rollBody"
        Me.rollBody.Size = New System.Drawing.Size(75, 25)
        Me.rollBody.TabIndex = 51
        Me.rollBody.Text = "Body"
        '
        'rollWillpower
        '
        Me.rollWillpower.Location = New System.Drawing.Point(9, 307)
        Me.rollWillpower.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.rollWillpower.Name = "rollWillpower"
        Me.rollWillpower.Size = New System.Drawing.Size(75, 25)
        Me.rollWillpower.TabIndex = 50
        Me.rollWillpower.Text = "Willpower"
        '
        'rollStrength
        '
        Me.rollStrength.Location = New System.Drawing.Point(9, 234)
        Me.rollStrength.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.rollStrength.Name = "rollStrength"
        Me.rollStrength.Size = New System.Drawing.Size(75, 25)
        Me.rollStrength.TabIndex = 49
        Me.rollStrength.Text = "Strength"
        '
        'rollQuickness
        '
        Me.rollQuickness.Location = New System.Drawing.Point(9, 259)
        Me.rollQuickness.Margin = New System.Windows.Forms.Padding(3, 1, 1, 0)
        Me.rollQuickness.Name = "rollQuickness"
        Me.rollQuickness.Size = New System.Drawing.Size(75, 25)
        Me.rollQuickness.TabIndex = 48
        Me.rollQuickness.Text = "Quickness"
        '
        'RemainCombat
        '
        Me.RemainCombat.Location = New System.Drawing.Point(9, 28)
        Me.RemainCombat.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.RemainCombat.Name = "RemainCombat"
        Me.RemainCombat.Size = New System.Drawing.Size(144, 23)
        Me.RemainCombat.TabIndex = 47
        Me.RemainCombat.Text = "Remaining Combat Pool"
        '
        'rollIntelligence
        '
        Me.rollIntelligence.Location = New System.Drawing.Point(9, 283)
        Me.rollIntelligence.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.rollIntelligence.Name = "rollIntelligence"
        Me.rollIntelligence.Size = New System.Drawing.Size(75, 25)
        Me.rollIntelligence.TabIndex = 46
        Me.rollIntelligence.Text = "Intelligence"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(23, 10)
        Me.Label36.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(119, 15)
        Me.Label36.TabIndex = 45
        Me.Label36.Text = "Selected Character's:"
        '
        'Roll
        '
        Me.Roll.Location = New System.Drawing.Point(504, 188)
        Me.Roll.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Roll.Name = "Roll"
        Me.Roll.Size = New System.Drawing.Size(75, 23)
        Me.Roll.TabIndex = 44
        Me.Roll.Text = "Roll"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(407, 215)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(52, 15)
        Me.Label35.TabIndex = 43
        Me.Label35.Text = "Last Roll"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(406, 12)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 15)
        Me.Label34.TabIndex = 42
        Me.Label34.Text = "This Roll"
        '
        'lastRoll
        '
        Me.lastRoll.Location = New System.Drawing.Point(459, 216)
        Me.lastRoll.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.lastRoll.Multiline = True
        Me.lastRoll.Name = "lastRoll"
        Me.lastRoll.Size = New System.Drawing.Size(243, 129)
        Me.lastRoll.TabIndex = 41
        '
        'thisRoll
        '
        Me.thisRoll.Location = New System.Drawing.Point(459, 14)
        Me.thisRoll.Margin = New System.Windows.Forms.Padding(1, 3, 3, 1)
        Me.thisRoll.Multiline = True
        Me.thisRoll.Name = "thisRoll"
        Me.thisRoll.Size = New System.Drawing.Size(243, 129)
        Me.thisRoll.TabIndex = 40
        '
        'numOfDice
        '
        Me.numOfDice.Location = New System.Drawing.Point(325, 75)
        Me.numOfDice.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.numOfDice.Name = "numOfDice"
        Me.numOfDice.Size = New System.Drawing.Size(37, 24)
        Me.numOfDice.TabIndex = 39
        Me.numOfDice.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(232, 78)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(91, 15)
        Me.Label33.TabIndex = 38
        Me.Label33.Text = "# of Dice to Roll"
        '
        'successes
        '
        Me.successes.Location = New System.Drawing.Point(325, 297)
        Me.successes.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.successes.Name = "successes"
        Me.successes.Size = New System.Drawing.Size(37, 24)
        Me.successes.TabIndex = 37
        Me.successes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(239, 301)
        Me.Label32.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(86, 15)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "# of Successes"
        '
        'OverFlowBox
        '
        Me.OverFlowBox.Location = New System.Drawing.Point(649, 42)
        Me.OverFlowBox.Name = "OverFlowBox"
        Me.OverFlowBox.Size = New System.Drawing.Size(36, 24)
        Me.OverFlowBox.TabIndex = 194
        '
        'RemoveNPC
        '
        Me.RemoveNPC.Location = New System.Drawing.Point(87, 298)
        Me.RemoveNPC.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.RemoveNPC.Name = "RemoveNPC"
        Me.RemoveNPC.Size = New System.Drawing.Size(82, 23)
        Me.RemoveNPC.TabIndex = 191
        Me.RemoveNPC.Text = "Remove"
        '
        'intelCheck
        '
        Me.intelCheck.AutoSize = True
        Me.intelCheck.BackColor = System.Drawing.Color.Transparent
        Me.intelCheck.Location = New System.Drawing.Point(296, 141)
        Me.intelCheck.Margin = New System.Windows.Forms.Padding(0, 3, 2, 3)
        Me.intelCheck.Name = "intelCheck"
        Me.intelCheck.Size = New System.Drawing.Size(15, 14)
        Me.intelCheck.TabIndex = 189
        Me.intelCheck.UseVisualStyleBackColor = False
        '
        'willCheck
        '
        Me.willCheck.AutoSize = True
        Me.willCheck.BackColor = System.Drawing.Color.Transparent
        Me.willCheck.Location = New System.Drawing.Point(296, 168)
        Me.willCheck.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.willCheck.Name = "willCheck"
        Me.willCheck.Size = New System.Drawing.Size(15, 14)
        Me.willCheck.TabIndex = 188
        Me.willCheck.UseVisualStyleBackColor = False
        '
        'charCheck
        '
        Me.charCheck.AutoSize = True
        Me.charCheck.BackColor = System.Drawing.Color.Transparent
        Me.charCheck.Location = New System.Drawing.Point(296, 115)
        Me.charCheck.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.charCheck.Name = "charCheck"
        Me.charCheck.Size = New System.Drawing.Size(15, 14)
        Me.charCheck.TabIndex = 187
        Me.charCheck.UseVisualStyleBackColor = False
        '
        'strCheck
        '
        Me.strCheck.AutoSize = True
        Me.strCheck.BackColor = System.Drawing.Color.Transparent
        Me.strCheck.Location = New System.Drawing.Point(296, 89)
        Me.strCheck.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.strCheck.Name = "strCheck"
        Me.strCheck.Size = New System.Drawing.Size(15, 14)
        Me.strCheck.TabIndex = 186
        Me.strCheck.UseVisualStyleBackColor = False
        '
        'quickCheck
        '
        Me.quickCheck.AutoSize = True
        Me.quickCheck.BackColor = System.Drawing.Color.Transparent
        Me.quickCheck.Location = New System.Drawing.Point(296, 63)
        Me.quickCheck.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.quickCheck.Name = "quickCheck"
        Me.quickCheck.Size = New System.Drawing.Size(15, 14)
        Me.quickCheck.TabIndex = 185
        Me.quickCheck.UseVisualStyleBackColor = False
        '
        'bodyCheck
        '
        Me.bodyCheck.AutoSize = True
        Me.bodyCheck.BackColor = System.Drawing.Color.Transparent
        Me.bodyCheck.Location = New System.Drawing.Point(296, 38)
        Me.bodyCheck.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.bodyCheck.Name = "bodyCheck"
        Me.bodyCheck.Size = New System.Drawing.Size(15, 14)
        Me.bodyCheck.TabIndex = 184
        Me.bodyCheck.UseVisualStyleBackColor = False
        '
        'initCheck
        '
        Me.initCheck.AutoSize = True
        Me.initCheck.BackColor = System.Drawing.Color.Transparent
        Me.initCheck.Location = New System.Drawing.Point(296, 219)
        Me.initCheck.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.initCheck.Name = "initCheck"
        Me.initCheck.Size = New System.Drawing.Size(15, 14)
        Me.initCheck.TabIndex = 183
        Me.initCheck.UseVisualStyleBackColor = False
        '
        'reactCheck
        '
        Me.reactCheck.AutoSize = True
        Me.reactCheck.BackColor = System.Drawing.Color.Transparent
        Me.reactCheck.Location = New System.Drawing.Point(296, 194)
        Me.reactCheck.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.reactCheck.Name = "reactCheck"
        Me.reactCheck.Size = New System.Drawing.Size(15, 14)
        Me.reactCheck.TabIndex = 182
        Me.reactCheck.UseVisualStyleBackColor = False
        '
        'AddNPC
        '
        Me.AddNPC.Location = New System.Drawing.Point(3, 298)
        Me.AddNPC.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.AddNPC.Name = "AddNPC"
        Me.AddNPC.Size = New System.Drawing.Size(82, 23)
        Me.AddNPC.TabIndex = 181
        Me.AddNPC.Text = "Add PC/NPC"
        '
        'AstralPUsed
        '
        Me.AstralPUsed.Location = New System.Drawing.Point(397, 261)
        Me.AstralPUsed.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.AstralPUsed.Name = "AstralPUsed"
        Me.AstralPUsed.Size = New System.Drawing.Size(36, 24)
        Me.AstralPUsed.TabIndex = 180
        '
        'AstralP
        '
        Me.AstralP.Location = New System.Drawing.Point(373, 261)
        Me.AstralP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.AstralP.Name = "AstralP"
        Me.AstralP.ReadOnly = True
        Me.AstralP.Size = New System.Drawing.Size(22, 24)
        Me.AstralP.TabIndex = 179
        '
        'AstralPlabel
        '
        Me.AstralPlabel.AutoSize = True
        Me.AstralPlabel.BackColor = System.Drawing.Color.Transparent
        Me.AstralPlabel.Location = New System.Drawing.Point(331, 265)
        Me.AstralPlabel.Margin = New System.Windows.Forms.Padding(1, 2, 3, 3)
        Me.AstralPlabel.Name = "AstralPlabel"
        Me.AstralPlabel.Size = New System.Drawing.Size(39, 15)
        Me.AstralPlabel.TabIndex = 178
        Me.AstralPlabel.Text = "Astral"
        '
        'TaskPUsed
        '
        Me.TaskPUsed.Location = New System.Drawing.Point(397, 339)
        Me.TaskPUsed.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.TaskPUsed.Name = "TaskPUsed"
        Me.TaskPUsed.Size = New System.Drawing.Size(36, 24)
        Me.TaskPUsed.TabIndex = 177
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(205, 247)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(75, 15)
        Me.Label49.TabIndex = 205
        Me.Label49.Text = "Character is:"
        '
        'rigging
        '
        Me.rigging.AutoSize = True
        Me.rigging.BackColor = System.Drawing.Color.Transparent
        Me.rigging.Location = New System.Drawing.Point(199, 283)
        Me.rigging.Name = "rigging"
        Me.rigging.Size = New System.Drawing.Size(67, 19)
        Me.rigging.TabIndex = 204
        Me.rigging.Text = "Rigging"
        Me.rigging.UseVisualStyleBackColor = False
        '
        'jackedIn
        '
        Me.jackedIn.AutoSize = True
        Me.jackedIn.BackColor = System.Drawing.Color.Transparent
        Me.jackedIn.Location = New System.Drawing.Point(199, 300)
        Me.jackedIn.Name = "jackedIn"
        Me.jackedIn.Size = New System.Drawing.Size(76, 19)
        Me.jackedIn.TabIndex = 203
        Me.jackedIn.Text = "Jacked-In"
        Me.jackedIn.UseVisualStyleBackColor = False
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.journalNameLabel)
        Me.TabPage8.Controls.Add(Me.saveJournal)
        Me.TabPage8.Controls.Add(Me.newJournal)
        Me.TabPage8.Controls.Add(Me.openJournal)
        Me.TabPage8.Controls.Add(Me.campaignNotesTextBox)
        Me.TabPage8.Location = New System.Drawing.Point(4, 27)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(710, 392)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Campaign Notes"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'journalNameLabel
        '
        Me.journalNameLabel.AutoSize = True
        Me.journalNameLabel.Location = New System.Drawing.Point(5, 28)
        Me.journalNameLabel.Name = "journalNameLabel"
        Me.journalNameLabel.Size = New System.Drawing.Size(0, 15)
        Me.journalNameLabel.TabIndex = 4
        '
        'saveJournal
        '
        Me.saveJournal.Location = New System.Drawing.Point(398, 6)
        Me.saveJournal.Name = "saveJournal"
        Me.saveJournal.Size = New System.Drawing.Size(75, 23)
        Me.saveJournal.TabIndex = 3
        Me.saveJournal.Text = "Save"
        Me.saveJournal.UseVisualStyleBackColor = True
        '
        'newJournal
        '
        Me.newJournal.Location = New System.Drawing.Point(318, 6)
        Me.newJournal.Name = "newJournal"
        Me.newJournal.Size = New System.Drawing.Size(75, 23)
        Me.newJournal.TabIndex = 2
        Me.newJournal.Text = "New"
        Me.newJournal.UseVisualStyleBackColor = True
        '
        'openJournal
        '
        Me.openJournal.Location = New System.Drawing.Point(238, 6)
        Me.openJournal.Name = "openJournal"
        Me.openJournal.Size = New System.Drawing.Size(75, 23)
        Me.openJournal.TabIndex = 1
        Me.openJournal.Text = "Open"
        Me.openJournal.UseVisualStyleBackColor = True
        '
        'campaignNotesTextBox
        '
        Me.campaignNotesTextBox.Location = New System.Drawing.Point(3, 45)
        Me.campaignNotesTextBox.Multiline = True
        Me.campaignNotesTextBox.Name = "campaignNotesTextBox"
        Me.campaignNotesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.campaignNotesTextBox.Size = New System.Drawing.Size(704, 344)
        Me.campaignNotesTextBox.TabIndex = 0
        '
        'TN
        '
        Me.TN.Location = New System.Drawing.Point(325, 49)
        Me.TN.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.TN.Name = "TN"
        Me.TN.Size = New System.Drawing.Size(37, 24)
        Me.TN.TabIndex = 32
        Me.TN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'projecting
        '
        Me.projecting.AutoSize = True
        Me.projecting.BackColor = System.Drawing.Color.Transparent
        Me.projecting.Location = New System.Drawing.Point(199, 266)
        Me.projecting.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.projecting.Name = "projecting"
        Me.projecting.Size = New System.Drawing.Size(80, 19)
        Me.projecting.TabIndex = 202
        Me.projecting.Text = "Projecting"
        Me.projecting.UseVisualStyleBackColor = False
        '
        'groupPerception
        '
        Me.groupPerception.Location = New System.Drawing.Point(87, 275)
        Me.groupPerception.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.groupPerception.Name = "groupPerception"
        Me.groupPerception.Size = New System.Drawing.Size(82, 23)
        Me.groupPerception.TabIndex = 201
        Me.groupPerception.Text = "Perception"
        '
        'rollSkill
        '
        Me.rollSkill.Location = New System.Drawing.Point(632, 75)
        Me.rollSkill.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rollSkill.Name = "rollSkill"
        Me.rollSkill.Size = New System.Drawing.Size(75, 23)
        Me.rollSkill.TabIndex = 197
        Me.rollSkill.Text = "Roll Skill"
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button1)
        Me.TabPage9.Controls.Add(Me.magicalGroupBtn)
        Me.TabPage9.Controls.Add(Me.securitySystemGenerator)
        Me.TabPage9.Controls.Add(Me.randomPersonBtn)
        Me.TabPage9.Location = New System.Drawing.Point(4, 27)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(710, 392)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = " GM Tools  "
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(302, 120)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(103, 23)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Grid Map"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'magicalGroupBtn
        '
        Me.magicalGroupBtn.Location = New System.Drawing.Point(302, 158)
        Me.magicalGroupBtn.Name = "magicalGroupBtn"
        Me.magicalGroupBtn.Size = New System.Drawing.Size(103, 23)
        Me.magicalGroupBtn.TabIndex = 2
        Me.magicalGroupBtn.Text = "Magical Group"
        Me.magicalGroupBtn.UseVisualStyleBackColor = True
        '
        'securitySystemGenerator
        '
        Me.securitySystemGenerator.Location = New System.Drawing.Point(302, 195)
        Me.securitySystemGenerator.Name = "securitySystemGenerator"
        Me.securitySystemGenerator.Size = New System.Drawing.Size(103, 23)
        Me.securitySystemGenerator.TabIndex = 1
        Me.securitySystemGenerator.Text = "Security System"
        Me.securitySystemGenerator.UseVisualStyleBackColor = True
        '
        'randomPersonBtn
        '
        Me.randomPersonBtn.Location = New System.Drawing.Point(302, 232)
        Me.randomPersonBtn.Name = "randomPersonBtn"
        Me.randomPersonBtn.Size = New System.Drawing.Size(103, 23)
        Me.randomPersonBtn.TabIndex = 0
        Me.randomPersonBtn.Text = "Random Person"
        Me.randomPersonBtn.UseVisualStyleBackColor = True
        '
        'ControlPUsed
        '
        Me.ControlPUsed.Location = New System.Drawing.Point(397, 313)
        Me.ControlPUsed.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.ControlPUsed.Name = "ControlPUsed"
        Me.ControlPUsed.Size = New System.Drawing.Size(36, 24)
        Me.ControlPUsed.TabIndex = 176
        '
        'DeckingPUsed
        '
        Me.DeckingPUsed.Location = New System.Drawing.Point(397, 287)
        Me.DeckingPUsed.Margin = New System.Windows.Forms.Padding(1, 3, 3, 1)
        Me.DeckingPUsed.Name = "DeckingPUsed"
        Me.DeckingPUsed.Size = New System.Drawing.Size(36, 24)
        Me.DeckingPUsed.TabIndex = 175
        '
        'SpellPUsed
        '
        Me.SpellPUsed.Location = New System.Drawing.Point(397, 235)
        Me.SpellPUsed.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.SpellPUsed.Name = "SpellPUsed"
        Me.SpellPUsed.Size = New System.Drawing.Size(36, 24)
        Me.SpellPUsed.TabIndex = 174
        '
        'CombatPUsed
        '
        Me.CombatPUsed.Location = New System.Drawing.Point(397, 209)
        Me.CombatPUsed.Margin = New System.Windows.Forms.Padding(0, 1, 3, 1)
        Me.CombatPUsed.Name = "CombatPUsed"
        Me.CombatPUsed.Size = New System.Drawing.Size(36, 24)
        Me.CombatPUsed.TabIndex = 173
        '
        'ControlP
        '
        Me.ControlP.Location = New System.Drawing.Point(373, 313)
        Me.ControlP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.ControlP.Name = "ControlP"
        Me.ControlP.ReadOnly = True
        Me.ControlP.Size = New System.Drawing.Size(22, 24)
        Me.ControlP.TabIndex = 172
        '
        'TaskP
        '
        Me.TaskP.Location = New System.Drawing.Point(373, 339)
        Me.TaskP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.TaskP.Name = "TaskP"
        Me.TaskP.ReadOnly = True
        Me.TaskP.Size = New System.Drawing.Size(22, 24)
        Me.TaskP.TabIndex = 171
        '
        'DeckingP
        '
        Me.DeckingP.Location = New System.Drawing.Point(373, 287)
        Me.DeckingP.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.DeckingP.Name = "DeckingP"
        Me.DeckingP.ReadOnly = True
        Me.DeckingP.Size = New System.Drawing.Size(22, 24)
        Me.DeckingP.TabIndex = 170
        '
        'SpellP
        '
        Me.SpellP.Location = New System.Drawing.Point(373, 235)
        Me.SpellP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.SpellP.Name = "SpellP"
        Me.SpellP.ReadOnly = True
        Me.SpellP.Size = New System.Drawing.Size(22, 24)
        Me.SpellP.TabIndex = 169
        '
        'CombatP
        '
        Me.CombatP.Location = New System.Drawing.Point(373, 209)
        Me.CombatP.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.CombatP.Name = "CombatP"
        Me.CombatP.ReadOnly = True
        Me.CombatP.Size = New System.Drawing.Size(22, 24)
        Me.CombatP.TabIndex = 168
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(336, 341)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(32, 15)
        Me.Label29.TabIndex = 167
        Me.Label29.Text = "Task"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(321, 316)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(48, 15)
        Me.Label28.TabIndex = 166
        Me.Label28.Text = "Control"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(319, 291)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 15)
        Me.Label27.TabIndex = 165
        Me.Label27.Text = "Decking"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(337, 239)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(32, 15)
        Me.Label26.TabIndex = 164
        Me.Label26.Text = "Spell"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(319, 214)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(50, 15)
        Me.Label25.TabIndex = 163
        Me.Label25.Text = "Combat"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(359, 191)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(36, 15)
        Me.Label24.TabIndex = 162
        Me.Label24.Text = "Pools"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(652, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 15)
        Me.Label23.TabIndex = 161
        Me.Label23.Text = "Flow"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(651, 12)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 15)
        Me.Label22.TabIndex = 160
        Me.Label22.Text = "Over"
        '
        'Stun10
        '
        Me.Stun10.AutoSize = True
        Me.Stun10.BackColor = System.Drawing.Color.Transparent
        Me.Stun10.Location = New System.Drawing.Point(619, 36)
        Me.Stun10.Name = "Stun10"
        Me.Stun10.Size = New System.Drawing.Size(15, 14)
        Me.Stun10.TabIndex = 158
        Me.Stun10.UseVisualStyleBackColor = False
        '
        'Physical10
        '
        Me.Physical10.AutoSize = True
        Me.Physical10.BackColor = System.Drawing.Color.Transparent
        Me.Physical10.Location = New System.Drawing.Point(619, 55)
        Me.Physical10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical10.Name = "Physical10"
        Me.Physical10.Size = New System.Drawing.Size(15, 14)
        Me.Physical10.TabIndex = 157
        Me.Physical10.UseVisualStyleBackColor = False
        '
        'Physical9
        '
        Me.Physical9.AutoSize = True
        Me.Physical9.BackColor = System.Drawing.Color.Transparent
        Me.Physical9.Location = New System.Drawing.Point(607, 55)
        Me.Physical9.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical9.Name = "Physical9"
        Me.Physical9.Size = New System.Drawing.Size(15, 14)
        Me.Physical9.TabIndex = 156
        Me.Physical9.UseVisualStyleBackColor = False
        '
        'Physical8
        '
        Me.Physical8.AutoSize = True
        Me.Physical8.BackColor = System.Drawing.Color.Transparent
        Me.Physical8.Location = New System.Drawing.Point(595, 55)
        Me.Physical8.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical8.Name = "Physical8"
        Me.Physical8.Size = New System.Drawing.Size(15, 14)
        Me.Physical8.TabIndex = 155
        Me.Physical8.UseVisualStyleBackColor = False
        '
        'Physical7
        '
        Me.Physical7.AutoSize = True
        Me.Physical7.BackColor = System.Drawing.Color.Transparent
        Me.Physical7.Location = New System.Drawing.Point(583, 55)
        Me.Physical7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical7.Name = "Physical7"
        Me.Physical7.Size = New System.Drawing.Size(15, 14)
        Me.Physical7.TabIndex = 154
        Me.Physical7.UseVisualStyleBackColor = False
        '
        'Physical6
        '
        Me.Physical6.AutoSize = True
        Me.Physical6.BackColor = System.Drawing.Color.Transparent
        Me.Physical6.Location = New System.Drawing.Point(571, 55)
        Me.Physical6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical6.Name = "Physical6"
        Me.Physical6.Size = New System.Drawing.Size(15, 14)
        Me.Physical6.TabIndex = 153
        Me.Physical6.UseVisualStyleBackColor = False
        '
        'Physical5
        '
        Me.Physical5.AutoSize = True
        Me.Physical5.BackColor = System.Drawing.Color.Transparent
        Me.Physical5.Location = New System.Drawing.Point(559, 55)
        Me.Physical5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical5.Name = "Physical5"
        Me.Physical5.Size = New System.Drawing.Size(15, 14)
        Me.Physical5.TabIndex = 152
        Me.Physical5.UseVisualStyleBackColor = False
        '
        'Physical4
        '
        Me.Physical4.AutoSize = True
        Me.Physical4.BackColor = System.Drawing.Color.Transparent
        Me.Physical4.Location = New System.Drawing.Point(547, 55)
        Me.Physical4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical4.Name = "Physical4"
        Me.Physical4.Size = New System.Drawing.Size(15, 14)
        Me.Physical4.TabIndex = 151
        Me.Physical4.UseVisualStyleBackColor = False
        '
        'Physical3
        '
        Me.Physical3.AutoSize = True
        Me.Physical3.BackColor = System.Drawing.Color.Transparent
        Me.Physical3.Location = New System.Drawing.Point(535, 55)
        Me.Physical3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical3.Name = "Physical3"
        Me.Physical3.Size = New System.Drawing.Size(15, 14)
        Me.Physical3.TabIndex = 150
        Me.Physical3.UseVisualStyleBackColor = False
        '
        'Physical2
        '
        Me.Physical2.AutoSize = True
        Me.Physical2.BackColor = System.Drawing.Color.Transparent
        Me.Physical2.Location = New System.Drawing.Point(523, 55)
        Me.Physical2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical2.Name = "Physical2"
        Me.Physical2.Size = New System.Drawing.Size(15, 14)
        Me.Physical2.TabIndex = 149
        Me.Physical2.UseVisualStyleBackColor = False
        '
        'Physical1
        '
        Me.Physical1.AutoSize = True
        Me.Physical1.BackColor = System.Drawing.Color.Transparent
        Me.Physical1.Location = New System.Drawing.Point(511, 55)
        Me.Physical1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Physical1.Name = "Physical1"
        Me.Physical1.Size = New System.Drawing.Size(15, 14)
        Me.Physical1.TabIndex = 148
        Me.Physical1.UseVisualStyleBackColor = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(613, 16)
        Me.Label21.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 15)
        Me.Label21.TabIndex = 147
        Me.Label21.Text = "Out"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(530, 16)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 15)
        Me.Label20.TabIndex = 146
        Me.Label20.Text = "+2"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(566, 16)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 15)
        Me.Label19.TabIndex = 145
        Me.Label19.Text = "+3"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(237, 275)
        Me.Label31.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(87, 15)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "Higest # Rolled"
        '
        'highestRoll
        '
        Me.highestRoll.Location = New System.Drawing.Point(325, 271)
        Me.highestRoll.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.highestRoll.Name = "highestRoll"
        Me.highestRoll.Size = New System.Drawing.Size(37, 24)
        Me.highestRoll.TabIndex = 34
        Me.highestRoll.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(506, 16)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(23, 15)
        Me.Label18.TabIndex = 144
        Me.Label18.Text = "+1"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(271, 53)
        Me.Label30.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(52, 15)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "Target #"
        '
        'numOfDPool
        '
        Me.numOfDPool.Location = New System.Drawing.Point(325, 179)
        Me.numOfDPool.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.numOfDPool.Name = "numOfDPool"
        Me.numOfDPool.Size = New System.Drawing.Size(37, 24)
        Me.numOfDPool.TabIndex = 79
        Me.numOfDPool.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(344, 63)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 15)
        Me.Label9.TabIndex = 117
        Me.Label9.Text = "Essence"
        '
        'WillAug
        '
        Me.WillAug.Location = New System.Drawing.Point(273, 162)
        Me.WillAug.Margin = New System.Windows.Forms.Padding(1, 1, 1, 3)
        Me.WillAug.Name = "WillAug"
        Me.WillAug.ReadOnly = True
        Me.WillAug.Size = New System.Drawing.Size(22, 24)
        Me.WillAug.TabIndex = 116
        '
        'IntelAug
        '
        Me.IntelAug.Location = New System.Drawing.Point(273, 136)
        Me.IntelAug.Margin = New System.Windows.Forms.Padding(1)
        Me.IntelAug.Name = "IntelAug"
        Me.IntelAug.ReadOnly = True
        Me.IntelAug.Size = New System.Drawing.Size(22, 24)
        Me.IntelAug.TabIndex = 115
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(263, 13)
        Me.Label8.Margin = New System.Windows.Forms.Padding(1, 3, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(115, 15)
        Me.Label8.TabIndex = 114
        Me.Label8.Text = "Natural/Augmented"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(188, 166)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 15)
        Me.Label7.TabIndex = 113
        Me.Label7.Text = "Willpower"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(178, 140)
        Me.Label6.Margin = New System.Windows.Forms.Padding(0, 3, 2, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 15)
        Me.Label6.TabIndex = 112
        Me.Label6.Text = "Intelligence"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(187, 114)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 15)
        Me.Label5.TabIndex = 111
        Me.Label5.Text = "Charisma"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(193, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 15)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Strength"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(183, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 15)
        Me.Label3.TabIndex = 109
        Me.Label3.Text = "Quickness"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(212, 36)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 3, 2, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(33, 15)
        Me.Label2.TabIndex = 108
        Me.Label2.Text = "Body"
        '
        'CharAug
        '
        Me.CharAug.Location = New System.Drawing.Point(273, 110)
        Me.CharAug.Margin = New System.Windows.Forms.Padding(1)
        Me.CharAug.Name = "CharAug"
        Me.CharAug.ReadOnly = True
        Me.CharAug.Size = New System.Drawing.Size(22, 24)
        Me.CharAug.TabIndex = 107
        '
        'StrAug
        '
        Me.StrAug.Location = New System.Drawing.Point(273, 84)
        Me.StrAug.Margin = New System.Windows.Forms.Padding(1)
        Me.StrAug.Name = "StrAug"
        Me.StrAug.ReadOnly = True
        Me.StrAug.Size = New System.Drawing.Size(22, 24)
        Me.StrAug.TabIndex = 106
        '
        'QuickAug
        '
        Me.QuickAug.Location = New System.Drawing.Point(273, 58)
        Me.QuickAug.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.QuickAug.Name = "QuickAug"
        Me.QuickAug.ReadOnly = True
        Me.QuickAug.Size = New System.Drawing.Size(22, 24)
        Me.QuickAug.TabIndex = 105
        '
        'BodAug
        '
        Me.BodAug.Location = New System.Drawing.Point(273, 32)
        Me.BodAug.Margin = New System.Windows.Forms.Padding(1)
        Me.BodAug.Name = "BodAug"
        Me.BodAug.ReadOnly = True
        Me.BodAug.Size = New System.Drawing.Size(22, 24)
        Me.BodAug.TabIndex = 104
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(28, 192)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(49, 15)
        Me.Label48.TabIndex = 86
        Me.Label48.Text = "by Itself"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(242, 236)
        Me.Label47.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(82, 15)
        Me.Label47.TabIndex = 85
        Me.Label47.Text = "# of Task Pool"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(226, 210)
        Me.Label46.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(98, 15)
        Me.Label46.TabIndex = 84
        Me.Label46.Text = "# of Control Pool"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(224, 183)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(100, 15)
        Me.Label45.TabIndex = 83
        Me.Label45.Text = "# of Decking Pool"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(242, 157)
        Me.Label44.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(82, 15)
        Me.Label44.TabIndex = 82
        Me.Label44.Text = "# of Spell Pool"
        '
        'numOfTPool
        '
        Me.numOfTPool.Location = New System.Drawing.Point(325, 231)
        Me.numOfTPool.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.numOfTPool.Name = "numOfTPool"
        Me.numOfTPool.Size = New System.Drawing.Size(37, 24)
        Me.numOfTPool.TabIndex = 81
        Me.numOfTPool.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.adeptMagic)
        Me.TabPage1.Controls.Add(Me.idiot)
        Me.TabPage1.Controls.Add(Me.adrenalinCheckBox)
        Me.TabPage1.Controls.Add(Me.editingPainCheckBox)
        Me.TabPage1.Controls.Add(Me.addSpiritToPlay)
        Me.TabPage1.Controls.Add(Me.addCritterToPlay)
        Me.TabPage1.Controls.Add(Me.refreshCharacters)
        Me.TabPage1.Controls.Add(Me.skillsDataGrid)
        Me.TabPage1.Controls.Add(Me.saveCharacters)
        Me.TabPage1.Controls.Add(Me.clone)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.totalKarma)
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.TabPage1.Controls.Add(Me.bioIndex)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.essIndex)
        Me.TabPage1.Controls.Add(Me.anAnimal)
        Me.TabPage1.Controls.Add(Me.listViewDown)
        Me.TabPage1.Controls.Add(Me.listViewUp)
        Me.TabPage1.Controls.Add(Me.Label49)
        Me.TabPage1.Controls.Add(Me.rigging)
        Me.TabPage1.Controls.Add(Me.jackedIn)
        Me.TabPage1.Controls.Add(Me.projecting)
        Me.TabPage1.Controls.Add(Me.groupPerception)
        Me.TabPage1.Controls.Add(Me.rollSkill)
        Me.TabPage1.Controls.Add(Me.OverFlowBox)
        Me.TabPage1.Controls.Add(Me.RemoveNPC)
        Me.TabPage1.Controls.Add(Me.intelCheck)
        Me.TabPage1.Controls.Add(Me.willCheck)
        Me.TabPage1.Controls.Add(Me.charCheck)
        Me.TabPage1.Controls.Add(Me.strCheck)
        Me.TabPage1.Controls.Add(Me.quickCheck)
        Me.TabPage1.Controls.Add(Me.bodyCheck)
        Me.TabPage1.Controls.Add(Me.initCheck)
        Me.TabPage1.Controls.Add(Me.reactCheck)
        Me.TabPage1.Controls.Add(Me.AddNPC)
        Me.TabPage1.Controls.Add(Me.AstralPUsed)
        Me.TabPage1.Controls.Add(Me.AstralP)
        Me.TabPage1.Controls.Add(Me.AstralPlabel)
        Me.TabPage1.Controls.Add(Me.TaskPUsed)
        Me.TabPage1.Controls.Add(Me.ControlPUsed)
        Me.TabPage1.Controls.Add(Me.DeckingPUsed)
        Me.TabPage1.Controls.Add(Me.SpellPUsed)
        Me.TabPage1.Controls.Add(Me.CombatPUsed)
        Me.TabPage1.Controls.Add(Me.ControlP)
        Me.TabPage1.Controls.Add(Me.TaskP)
        Me.TabPage1.Controls.Add(Me.DeckingP)
        Me.TabPage1.Controls.Add(Me.SpellP)
        Me.TabPage1.Controls.Add(Me.CombatP)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.Label24)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.Stun10)
        Me.TabPage1.Controls.Add(Me.Physical10)
        Me.TabPage1.Controls.Add(Me.Physical9)
        Me.TabPage1.Controls.Add(Me.Physical8)
        Me.TabPage1.Controls.Add(Me.Physical7)
        Me.TabPage1.Controls.Add(Me.Physical6)
        Me.TabPage1.Controls.Add(Me.Physical5)
        Me.TabPage1.Controls.Add(Me.Physical4)
        Me.TabPage1.Controls.Add(Me.Physical3)
        Me.TabPage1.Controls.Add(Me.Physical2)
        Me.TabPage1.Controls.Add(Me.Physical1)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Stun9)
        Me.TabPage1.Controls.Add(Me.Stun8)
        Me.TabPage1.Controls.Add(Me.Stun7)
        Me.TabPage1.Controls.Add(Me.Stun6)
        Me.TabPage1.Controls.Add(Me.Stun5)
        Me.TabPage1.Controls.Add(Me.Stun4)
        Me.TabPage1.Controls.Add(Me.Stun3)
        Me.TabPage1.Controls.Add(Me.Stun2)
        Me.TabPage1.Controls.Add(Me.Stun1)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.KarmaPUsed)
        Me.TabPage1.Controls.Add(Me.InitAug)
        Me.TabPage1.Controls.Add(Me.ReactAug)
        Me.TabPage1.Controls.Add(Me.KPool)
        Me.TabPage1.Controls.Add(Me.GKarma)
        Me.TabPage1.Controls.Add(Me.Magic)
        Me.TabPage1.Controls.Add(Me.Essence)
        Me.TabPage1.Controls.Add(Me.InitNat)
        Me.TabPage1.Controls.Add(Me.ReactNat)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.WillAug)
        Me.TabPage1.Controls.Add(Me.IntelAug)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.CharAug)
        Me.TabPage1.Controls.Add(Me.StrAug)
        Me.TabPage1.Controls.Add(Me.QuickAug)
        Me.TabPage1.Controls.Add(Me.BodAug)
        Me.TabPage1.Controls.Add(Me.WillNat)
        Me.TabPage1.Controls.Add(Me.IntelNat)
        Me.TabPage1.Controls.Add(Me.CharNat)
        Me.TabPage1.Controls.Add(Me.StrNat)
        Me.TabPage1.Controls.Add(Me.QuickNat)
        Me.TabPage1.Controls.Add(Me.BodNat)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.PCNPCListView)
        Me.TabPage1.Controls.Add(Me.InitButton)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(710, 392)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Character Stats"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'adeptMagic
        '
        Me.adeptMagic.Location = New System.Drawing.Point(420, 32)
        Me.adeptMagic.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.adeptMagic.Name = "adeptMagic"
        Me.adeptMagic.ReadOnly = True
        Me.adeptMagic.Size = New System.Drawing.Size(22, 24)
        Me.adeptMagic.TabIndex = 295
        Me.adeptMagic.TabStop = False
        '
        'idiot
        '
        Me.idiot.AutoSize = True
        Me.idiot.BackColor = System.Drawing.Color.Transparent
        Me.idiot.Location = New System.Drawing.Point(199, 366)
        Me.idiot.Name = "idiot"
        Me.idiot.Size = New System.Drawing.Size(68, 19)
        Me.idiot.TabIndex = 223
        Me.idiot.Text = "An Idiot"
        Me.idiot.UseVisualStyleBackColor = False
        '
        'adrenalinCheckBox
        '
        Me.adrenalinCheckBox.AutoSize = True
        Me.adrenalinCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.adrenalinCheckBox.Location = New System.Drawing.Point(199, 350)
        Me.adrenalinCheckBox.Name = "adrenalinCheckBox"
        Me.adrenalinCheckBox.Size = New System.Drawing.Size(129, 19)
        Me.adrenalinCheckBox.TabIndex = 222
        Me.adrenalinCheckBox.Text = "Pumping Adrenalin"
        Me.adrenalinCheckBox.UseVisualStyleBackColor = False
        '
        'editingPainCheckBox
        '
        Me.editingPainCheckBox.AutoSize = True
        Me.editingPainCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.editingPainCheckBox.Location = New System.Drawing.Point(199, 334)
        Me.editingPainCheckBox.Name = "editingPainCheckBox"
        Me.editingPainCheckBox.Size = New System.Drawing.Size(88, 19)
        Me.editingPainCheckBox.TabIndex = 221
        Me.editingPainCheckBox.Text = "Editing Pain"
        Me.editingPainCheckBox.UseVisualStyleBackColor = False
        '
        'addSpiritToPlay
        '
        Me.addSpiritToPlay.Location = New System.Drawing.Point(3, 321)
        Me.addSpiritToPlay.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.addSpiritToPlay.Name = "addSpiritToPlay"
        Me.addSpiritToPlay.Size = New System.Drawing.Size(82, 23)
        Me.addSpiritToPlay.TabIndex = 220
        Me.addSpiritToPlay.Text = "Add Spirit"
        '
        'addCritterToPlay
        '
        Me.addCritterToPlay.Location = New System.Drawing.Point(3, 344)
        Me.addCritterToPlay.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.addCritterToPlay.Name = "addCritterToPlay"
        Me.addCritterToPlay.Size = New System.Drawing.Size(82, 23)
        Me.addCritterToPlay.TabIndex = 219
        Me.addCritterToPlay.Text = "Add Critter"
        '
        'refreshCharacters
        '
        Me.refreshCharacters.Location = New System.Drawing.Point(87, 344)
        Me.refreshCharacters.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.refreshCharacters.Name = "refreshCharacters"
        Me.refreshCharacters.Size = New System.Drawing.Size(82, 23)
        Me.refreshCharacters.TabIndex = 218
        Me.refreshCharacters.Text = "Refresh All"
        '
        'skillsDataGrid
        '
        Me.skillsDataGrid.AllowUserToResizeColumns = False
        Me.skillsDataGrid.AllowUserToResizeRows = False
        Me.skillsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.skillsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.skillsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.skillsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.skillsDataGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.skillsDataGrid.EnableHeadersVisualStyles = False
        Me.skillsDataGrid.Location = New System.Drawing.Point(436, 100)
        Me.skillsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.skillsDataGrid.MultiSelect = False
        Me.skillsDataGrid.Name = "skillsDataGrid"
        Me.skillsDataGrid.ReadOnly = True
        Me.skillsDataGrid.RowHeadersVisible = False
        Me.skillsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.skillsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.skillsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.skillsDataGrid.Size = New System.Drawing.Size(274, 289)
        Me.skillsDataGrid.TabIndex = 190
        '
        'saveCharacters
        '
        Me.saveCharacters.Location = New System.Drawing.Point(87, 321)
        Me.saveCharacters.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.saveCharacters.Name = "saveCharacters"
        Me.saveCharacters.Size = New System.Drawing.Size(82, 23)
        Me.saveCharacters.TabIndex = 217
        Me.saveCharacters.Text = "Save All"
        '
        'clone
        '
        Me.clone.Location = New System.Drawing.Point(45, 366)
        Me.clone.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.clone.Name = "clone"
        Me.clone.Size = New System.Drawing.Size(82, 23)
        Me.clone.TabIndex = 216
        Me.clone.Text = "Clone"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(320, 166)
        Me.Label54.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(72, 15)
        Me.Label54.TabIndex = 215
        Me.Label54.Text = "Total Karma"
        '
        'totalKarma
        '
        Me.totalKarma.Location = New System.Drawing.Point(396, 162)
        Me.totalKarma.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.totalKarma.Name = "totalKarma"
        Me.totalKarma.ReadOnly = True
        Me.totalKarma.Size = New System.Drawing.Size(22, 24)
        Me.totalKarma.TabIndex = 214
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(337, 113)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(56, 15)
        Me.Label53.TabIndex = 213
        Me.Label53.Text = "Bio Index"
        '
        'bioIndex
        '
        Me.bioIndex.Location = New System.Drawing.Point(396, 110)
        Me.bioIndex.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.bioIndex.Name = "bioIndex"
        Me.bioIndex.ReadOnly = True
        Me.bioIndex.Size = New System.Drawing.Size(36, 24)
        Me.bioIndex.TabIndex = 212
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(311, 88)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(83, 15)
        Me.Label52.TabIndex = 211
        Me.Label52.Text = "Essence Index"
        '
        'essIndex
        '
        Me.essIndex.Location = New System.Drawing.Point(396, 84)
        Me.essIndex.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.essIndex.Name = "essIndex"
        Me.essIndex.ReadOnly = True
        Me.essIndex.Size = New System.Drawing.Size(36, 24)
        Me.essIndex.TabIndex = 210
        '
        'anAnimal
        '
        Me.anAnimal.AutoSize = True
        Me.anAnimal.Location = New System.Drawing.Point(199, 317)
        Me.anAnimal.Name = "anAnimal"
        Me.anAnimal.Size = New System.Drawing.Size(109, 19)
        Me.anAnimal.TabIndex = 209
        Me.anAnimal.Text = "In Animal Form"
        Me.anAnimal.UseVisualStyleBackColor = True
        '
        'listViewDown
        '
        Me.listViewDown.Image = CType(resources.GetObject("listViewDown.Image"), System.Drawing.Image)
        Me.listViewDown.Location = New System.Drawing.Point(169, 30)
        Me.listViewDown.Name = "listViewDown"
        Me.listViewDown.Size = New System.Drawing.Size(18, 19)
        Me.listViewDown.TabIndex = 208
        Me.listViewDown.TabStop = False
        '
        'listViewUp
        '
        Me.listViewUp.Image = CType(resources.GetObject("listViewUp.Image"), System.Drawing.Image)
        Me.listViewUp.Location = New System.Drawing.Point(169, 11)
        Me.listViewUp.Name = "listViewUp"
        Me.listViewUp.Size = New System.Drawing.Size(18, 19)
        Me.listViewUp.TabIndex = 207
        Me.listViewUp.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(355, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(38, 15)
        Me.Label10.TabIndex = 118
        Me.Label10.Text = "Magic"
        '
        'WillNat
        '
        Me.WillNat.Location = New System.Drawing.Point(249, 162)
        Me.WillNat.Margin = New System.Windows.Forms.Padding(3, 1, 1, 2)
        Me.WillNat.Name = "WillNat"
        Me.WillNat.ReadOnly = True
        Me.WillNat.Size = New System.Drawing.Size(22, 24)
        Me.WillNat.TabIndex = 103
        '
        'IntelNat
        '
        Me.IntelNat.Location = New System.Drawing.Point(249, 136)
        Me.IntelNat.Margin = New System.Windows.Forms.Padding(2, 1, 1, 1)
        Me.IntelNat.Name = "IntelNat"
        Me.IntelNat.ReadOnly = True
        Me.IntelNat.Size = New System.Drawing.Size(22, 24)
        Me.IntelNat.TabIndex = 102
        '
        'CharNat
        '
        Me.CharNat.Location = New System.Drawing.Point(249, 110)
        Me.CharNat.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.CharNat.Name = "CharNat"
        Me.CharNat.ReadOnly = True
        Me.CharNat.Size = New System.Drawing.Size(22, 24)
        Me.CharNat.TabIndex = 101
        '
        'StrNat
        '
        Me.StrNat.Location = New System.Drawing.Point(249, 84)
        Me.StrNat.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.StrNat.Name = "StrNat"
        Me.StrNat.ReadOnly = True
        Me.StrNat.Size = New System.Drawing.Size(22, 24)
        Me.StrNat.TabIndex = 100
        '
        'QuickNat
        '
        Me.QuickNat.Location = New System.Drawing.Point(249, 58)
        Me.QuickNat.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.QuickNat.Name = "QuickNat"
        Me.QuickNat.ReadOnly = True
        Me.QuickNat.Size = New System.Drawing.Size(22, 24)
        Me.QuickNat.TabIndex = 99
        '
        'BodNat
        '
        Me.BodNat.Location = New System.Drawing.Point(249, 32)
        Me.BodNat.Margin = New System.Windows.Forms.Padding(3, 3, 1, 1)
        Me.BodNat.Name = "BodNat"
        Me.BodNat.ReadOnly = True
        Me.BodNat.Size = New System.Drawing.Size(22, 24)
        Me.BodNat.TabIndex = 98
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(292, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 15)
        Me.Label1.TabIndex = 97
        Me.Label1.Text = "Attributes"
        '
        'PCNPCListView
        '
        Me.PCNPCListView.CheckBoxes = True
        Me.PCNPCListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.nil, Me.PCNum, Me.PCName, Me.Initiative})
        Me.PCNPCListView.FullRowSelect = True
        Me.PCNPCListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.PCNPCListView.HideSelection = False
        Me.PCNPCListView.Location = New System.Drawing.Point(4, 3)
        Me.PCNPCListView.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.PCNPCListView.MultiSelect = False
        Me.PCNPCListView.Name = "PCNPCListView"
        Me.PCNPCListView.Size = New System.Drawing.Size(164, 271)
        Me.PCNPCListView.TabIndex = 95
        Me.PCNPCListView.UseCompatibleStateImageBehavior = False
        Me.PCNPCListView.View = System.Windows.Forms.View.Details
        '
        'nil
        '
        Me.nil.Text = ""
        Me.nil.Width = 20
        '
        'PCNum
        '
        Me.PCNum.Text = ""
        Me.PCNum.Width = 0
        '
        'PCName
        '
        Me.PCName.Text = "Name"
        Me.PCName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PCName.Width = 100
        '
        'Initiative
        '
        Me.Initiative.Text = "Init."
        Me.Initiative.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Initiative.Width = 40
        '
        'InitButton
        '
        Me.InitButton.Location = New System.Drawing.Point(3, 275)
        Me.InitButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.InitButton.Name = "InitButton"
        Me.InitButton.Size = New System.Drawing.Size(82, 23)
        Me.InitButton.TabIndex = 96
        Me.InitButton.Text = "Initiative"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Location = New System.Drawing.Point(1, 114)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(718, 423)
        Me.TabControl1.TabIndex = 27
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.WeaponsDataGrid)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(710, 392)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Weapons"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'WeaponsDataGrid
        '
        Me.WeaponsDataGrid.AllowUserToResizeColumns = False
        Me.WeaponsDataGrid.AllowUserToResizeRows = False
        Me.WeaponsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.WeaponsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WeaponsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.WeaponsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WeaponsDataGrid.DefaultCellStyle = DataGridViewCellStyle5
        Me.WeaponsDataGrid.EnableHeadersVisualStyles = False
        Me.WeaponsDataGrid.Location = New System.Drawing.Point(3, 3)
        Me.WeaponsDataGrid.MultiSelect = False
        Me.WeaponsDataGrid.Name = "WeaponsDataGrid"
        Me.WeaponsDataGrid.ReadOnly = True
        Me.WeaponsDataGrid.RowHeadersVisible = False
        Me.WeaponsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.WeaponsDataGrid.Size = New System.Drawing.Size(704, 386)
        Me.WeaponsDataGrid.TabIndex = 12
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label112)
        Me.TabPage3.Controls.Add(Me.initiateGrade)
        Me.TabPage3.Controls.Add(Me.geasaDataGrid)
        Me.TabPage3.Controls.Add(Me.spiritsDataGrid)
        Me.TabPage3.Controls.Add(Me.powersDataGrid)
        Me.TabPage3.Controls.Add(Me.spellsDataGrid)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(710, 392)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Magic"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(328, 43)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(81, 15)
        Me.Label112.TabIndex = 300
        Me.Label112.Text = "Initiate Grade:"
        '
        'initiateGrade
        '
        Me.initiateGrade.Location = New System.Drawing.Point(409, 38)
        Me.initiateGrade.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.initiateGrade.Name = "initiateGrade"
        Me.initiateGrade.ReadOnly = True
        Me.initiateGrade.Size = New System.Drawing.Size(34, 24)
        Me.initiateGrade.TabIndex = 299
        Me.initiateGrade.TabStop = False
        Me.initiateGrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'geasaDataGrid
        '
        Me.geasaDataGrid.AllowUserToResizeColumns = False
        Me.geasaDataGrid.AllowUserToResizeRows = False
        Me.geasaDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.geasaDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.geasaDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.geasaDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.geasaDataGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.geasaDataGrid.EnableHeadersVisualStyles = False
        Me.geasaDataGrid.Location = New System.Drawing.Point(4, 2)
        Me.geasaDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.geasaDataGrid.MultiSelect = False
        Me.geasaDataGrid.Name = "geasaDataGrid"
        Me.geasaDataGrid.ReadOnly = True
        Me.geasaDataGrid.RowHeadersVisible = False
        Me.geasaDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.geasaDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.geasaDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.geasaDataGrid.Size = New System.Drawing.Size(256, 100)
        Me.geasaDataGrid.TabIndex = 298
        '
        'spiritsDataGrid
        '
        Me.spiritsDataGrid.AllowUserToResizeColumns = False
        Me.spiritsDataGrid.AllowUserToResizeRows = False
        Me.spiritsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.spiritsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spiritsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.spiritsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spiritsDataGrid.DefaultCellStyle = DataGridViewCellStyle10
        Me.spiritsDataGrid.EnableHeadersVisualStyles = False
        Me.spiritsDataGrid.Location = New System.Drawing.Point(428, 176)
        Me.spiritsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.spiritsDataGrid.MultiSelect = False
        Me.spiritsDataGrid.Name = "spiritsDataGrid"
        Me.spiritsDataGrid.ReadOnly = True
        Me.spiritsDataGrid.RowHeadersVisible = False
        Me.spiritsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.spiritsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.spiritsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spiritsDataGrid.Size = New System.Drawing.Size(277, 213)
        Me.spiritsDataGrid.TabIndex = 291
        '
        'powersDataGrid
        '
        Me.powersDataGrid.AllowUserToResizeColumns = False
        Me.powersDataGrid.AllowUserToResizeRows = False
        Me.powersDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.powersDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.powersDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.powersDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.powersDataGrid.DefaultCellStyle = DataGridViewCellStyle13
        Me.powersDataGrid.EnableHeadersVisualStyles = False
        Me.powersDataGrid.Location = New System.Drawing.Point(512, 2)
        Me.powersDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.powersDataGrid.MultiSelect = False
        Me.powersDataGrid.Name = "powersDataGrid"
        Me.powersDataGrid.ReadOnly = True
        Me.powersDataGrid.RowHeadersVisible = False
        Me.powersDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.powersDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.powersDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.powersDataGrid.Size = New System.Drawing.Size(193, 169)
        Me.powersDataGrid.TabIndex = 278
        '
        'spellsDataGrid
        '
        Me.spellsDataGrid.AllowUserToResizeColumns = False
        Me.spellsDataGrid.AllowUserToResizeRows = False
        Me.spellsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.spellsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spellsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.spellsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spellsDataGrid.DefaultCellStyle = DataGridViewCellStyle16
        Me.spellsDataGrid.EnableHeadersVisualStyles = False
        Me.spellsDataGrid.Location = New System.Drawing.Point(4, 107)
        Me.spellsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.spellsDataGrid.MultiSelect = False
        Me.spellsDataGrid.Name = "spellsDataGrid"
        Me.spellsDataGrid.ReadOnly = True
        Me.spellsDataGrid.RowHeadersVisible = False
        Me.spellsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.spellsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.spellsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spellsDataGrid.Size = New System.Drawing.Size(415, 282)
        Me.spellsDataGrid.TabIndex = 277
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.cyberDataGrid)
        Me.TabPage4.Controls.Add(Me.gearDataGrid)
        Me.TabPage4.Location = New System.Drawing.Point(4, 27)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(710, 392)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Gear I"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'cyberDataGrid
        '
        Me.cyberDataGrid.AllowUserToResizeColumns = False
        Me.cyberDataGrid.AllowUserToResizeRows = False
        Me.cyberDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.cyberDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cyberDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.cyberDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cyberDataGrid.DefaultCellStyle = DataGridViewCellStyle19
        Me.cyberDataGrid.EnableHeadersVisualStyles = False
        Me.cyberDataGrid.Location = New System.Drawing.Point(365, 2)
        Me.cyberDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.cyberDataGrid.MultiSelect = False
        Me.cyberDataGrid.Name = "cyberDataGrid"
        Me.cyberDataGrid.ReadOnly = True
        Me.cyberDataGrid.RowHeadersVisible = False
        Me.cyberDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.cyberDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.cyberDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.cyberDataGrid.Size = New System.Drawing.Size(345, 387)
        Me.cyberDataGrid.TabIndex = 19
        '
        'gearDataGrid
        '
        Me.gearDataGrid.AllowUserToResizeColumns = False
        Me.gearDataGrid.AllowUserToResizeRows = False
        Me.gearDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.gearDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gearDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.gearDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gearDataGrid.DefaultCellStyle = DataGridViewCellStyle22
        Me.gearDataGrid.EnableHeadersVisualStyles = False
        Me.gearDataGrid.Location = New System.Drawing.Point(3, 2)
        Me.gearDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.gearDataGrid.MultiSelect = False
        Me.gearDataGrid.Name = "gearDataGrid"
        Me.gearDataGrid.ReadOnly = True
        Me.gearDataGrid.RowHeadersVisible = False
        Me.gearDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.gearDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.gearDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gearDataGrid.Size = New System.Drawing.Size(353, 387)
        Me.gearDataGrid.TabIndex = 18
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.vehiclesDataGrid)
        Me.TabPage5.Controls.Add(Me.cyberdeckDataGrid)
        Me.TabPage5.Location = New System.Drawing.Point(4, 27)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(710, 392)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Gear II"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'vehiclesDataGrid
        '
        Me.vehiclesDataGrid.AllowUserToResizeColumns = False
        Me.vehiclesDataGrid.AllowUserToResizeRows = False
        Me.vehiclesDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.vehiclesDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vehiclesDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.vehiclesDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle25.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vehiclesDataGrid.DefaultCellStyle = DataGridViewCellStyle25
        Me.vehiclesDataGrid.EnableHeadersVisualStyles = False
        Me.vehiclesDataGrid.Location = New System.Drawing.Point(3, 144)
        Me.vehiclesDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.vehiclesDataGrid.MultiSelect = False
        Me.vehiclesDataGrid.Name = "vehiclesDataGrid"
        Me.vehiclesDataGrid.ReadOnly = True
        Me.vehiclesDataGrid.RowHeadersVisible = False
        Me.vehiclesDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.vehiclesDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle26
        Me.vehiclesDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.vehiclesDataGrid.Size = New System.Drawing.Size(704, 248)
        Me.vehiclesDataGrid.TabIndex = 327
        '
        'cyberdeckDataGrid
        '
        Me.cyberdeckDataGrid.AllowUserToResizeColumns = False
        Me.cyberdeckDataGrid.AllowUserToResizeRows = False
        Me.cyberdeckDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.cyberdeckDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle27.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle27.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle27.FormatProvider = New System.Globalization.CultureInfo("en-US")
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cyberdeckDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle27
        Me.cyberdeckDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle28.FormatProvider = New System.Globalization.CultureInfo("en-US")
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle28.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cyberdeckDataGrid.DefaultCellStyle = DataGridViewCellStyle28
        Me.cyberdeckDataGrid.EnableHeadersVisualStyles = False
        Me.cyberdeckDataGrid.Location = New System.Drawing.Point(3, 36)
        Me.cyberdeckDataGrid.MultiSelect = False
        Me.cyberdeckDataGrid.Name = "cyberdeckDataGrid"
        Me.cyberdeckDataGrid.ReadOnly = True
        Me.cyberdeckDataGrid.RowHeadersVisible = False
        Me.cyberdeckDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.cyberdeckDataGrid.Size = New System.Drawing.Size(704, 83)
        Me.cyberdeckDataGrid.TabIndex = 313
        Me.cyberdeckDataGrid.Text = "DataGridView1"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.credstickDataGrid)
        Me.TabPage6.Controls.Add(Me.contactsDataGrid)
        Me.TabPage6.Controls.Add(Me.edgesFlawsDataGrid)
        Me.TabPage6.Controls.Add(Me.notesTextBox)
        Me.TabPage6.Controls.Add(Me.Label51)
        Me.TabPage6.Controls.Add(Me.Label50)
        Me.TabPage6.Controls.Add(Me.DescriptTextBox)
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(710, 392)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Character Notes"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'credstickDataGrid
        '
        Me.credstickDataGrid.AllowUserToResizeColumns = False
        Me.credstickDataGrid.AllowUserToResizeRows = False
        Me.credstickDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.credstickDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.credstickDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.credstickDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.credstickDataGrid.DefaultCellStyle = DataGridViewCellStyle30
        Me.credstickDataGrid.EnableHeadersVisualStyles = False
        Me.credstickDataGrid.Location = New System.Drawing.Point(236, 269)
        Me.credstickDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.credstickDataGrid.MultiSelect = False
        Me.credstickDataGrid.Name = "credstickDataGrid"
        Me.credstickDataGrid.ReadOnly = True
        Me.credstickDataGrid.RowHeadersVisible = False
        Me.credstickDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.credstickDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle31
        Me.credstickDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.credstickDataGrid.Size = New System.Drawing.Size(473, 123)
        Me.credstickDataGrid.TabIndex = 298
        '
        'contactsDataGrid
        '
        Me.contactsDataGrid.AllowUserToResizeColumns = False
        Me.contactsDataGrid.AllowUserToResizeRows = False
        Me.contactsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.contactsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle32.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.contactsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.contactsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.contactsDataGrid.DefaultCellStyle = DataGridViewCellStyle33
        Me.contactsDataGrid.EnableHeadersVisualStyles = False
        Me.contactsDataGrid.Location = New System.Drawing.Point(397, 140)
        Me.contactsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.contactsDataGrid.MultiSelect = False
        Me.contactsDataGrid.Name = "contactsDataGrid"
        Me.contactsDataGrid.ReadOnly = True
        Me.contactsDataGrid.RowHeadersVisible = False
        Me.contactsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.contactsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle34
        Me.contactsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.contactsDataGrid.Size = New System.Drawing.Size(312, 125)
        Me.contactsDataGrid.TabIndex = 297
        '
        'edgesFlawsDataGrid
        '
        Me.edgesFlawsDataGrid.AllowUserToResizeColumns = False
        Me.edgesFlawsDataGrid.AllowUserToResizeRows = False
        Me.edgesFlawsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.edgesFlawsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.edgesFlawsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.edgesFlawsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.edgesFlawsDataGrid.DefaultCellStyle = DataGridViewCellStyle36
        Me.edgesFlawsDataGrid.EnableHeadersVisualStyles = False
        Me.edgesFlawsDataGrid.Location = New System.Drawing.Point(499, 2)
        Me.edgesFlawsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.edgesFlawsDataGrid.MultiSelect = False
        Me.edgesFlawsDataGrid.Name = "edgesFlawsDataGrid"
        Me.edgesFlawsDataGrid.ReadOnly = True
        Me.edgesFlawsDataGrid.RowHeadersVisible = False
        Me.edgesFlawsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.edgesFlawsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle37
        Me.edgesFlawsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.edgesFlawsDataGrid.Size = New System.Drawing.Size(210, 134)
        Me.edgesFlawsDataGrid.TabIndex = 285
        '
        'notesTextBox
        '
        Me.notesTextBox.Location = New System.Drawing.Point(3, 137)
        Me.notesTextBox.Multiline = True
        Me.notesTextBox.Name = "notesTextBox"
        Me.notesTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.notesTextBox.Size = New System.Drawing.Size(230, 255)
        Me.notesTextBox.TabIndex = 44
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(4, 119)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(99, 15)
        Me.Label51.TabIndex = 43
        Me.Label51.Text = "Additional Notes:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(4, 1)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(128, 15)
        Me.Label50.TabIndex = 42
        Me.Label50.Text = "Character Description:"
        '
        'DescriptTextBox
        '
        Me.DescriptTextBox.Location = New System.Drawing.Point(3, 19)
        Me.DescriptTextBox.Multiline = True
        Me.DescriptTextBox.Name = "DescriptTextBox"
        Me.DescriptTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DescriptTextBox.Size = New System.Drawing.Size(492, 97)
        Me.DescriptTextBox.TabIndex = 41
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.Label48)
        Me.TabPage7.Controls.Add(Me.Label47)
        Me.TabPage7.Controls.Add(Me.Label46)
        Me.TabPage7.Controls.Add(Me.Label45)
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.TabPage7.Controls.Add(Me.numOfTPool)
        Me.TabPage7.Controls.Add(Me.numOfConPool)
        Me.TabPage7.Controls.Add(Me.numOfDPool)
        Me.TabPage7.Controls.Add(Me.numOfSPool)
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.TabPage7.Controls.Add(Me.numOfAPool)
        Me.TabPage7.Controls.Add(Me.poolByItself)
        Me.TabPage7.Controls.Add(Me.remainTask)
        Me.TabPage7.Controls.Add(Me.remainControl)
        Me.TabPage7.Controls.Add(Me.remainDecking)
        Me.TabPage7.Controls.Add(Me.remainSpell)
        Me.TabPage7.Controls.Add(Me.rRollAug)
        Me.TabPage7.Controls.Add(Me.cRollAug)
        Me.TabPage7.Controls.Add(Me.wRollAug)
        Me.TabPage7.Controls.Add(Me.iRollAug)
        Me.TabPage7.Controls.Add(Me.qRollAug)
        Me.TabPage7.Controls.Add(Me.sRollAug)
        Me.TabPage7.Controls.Add(Me.bRollAug)
        Me.TabPage7.Controls.Add(Me.remainAstral)
        Me.TabPage7.Controls.Add(Me.rollReaction)
        Me.TabPage7.Controls.Add(Me.rollCharisma)
        Me.TabPage7.Controls.Add(Me.openTestRoll)
        Me.TabPage7.Controls.Add(Me.rerollDice)
        Me.TabPage7.Controls.Add(Me.poolLastRoll)
        Me.TabPage7.Controls.Add(Me.poolThisRoll)
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.TabPage7.Controls.Add(Me.numOfCPool)
        Me.TabPage7.Controls.Add(Me.rollBody)
        Me.TabPage7.Controls.Add(Me.rollWillpower)
        Me.TabPage7.Controls.Add(Me.rollStrength)
        Me.TabPage7.Controls.Add(Me.rollQuickness)
        Me.TabPage7.Controls.Add(Me.RemainCombat)
        Me.TabPage7.Controls.Add(Me.rollIntelligence)
        Me.TabPage7.Controls.Add(Me.Label36)
        Me.TabPage7.Controls.Add(Me.Roll)
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.TabPage7.Controls.Add(Me.Label34)
        Me.TabPage7.Controls.Add(Me.lastRoll)
        Me.TabPage7.Controls.Add(Me.thisRoll)
        Me.TabPage7.Controls.Add(Me.numOfDice)
        Me.TabPage7.Controls.Add(Me.Label33)
        Me.TabPage7.Controls.Add(Me.successes)
        Me.TabPage7.Controls.Add(Me.Label32)
        Me.TabPage7.Controls.Add(Me.Label31)
        Me.TabPage7.Controls.Add(Me.highestRoll)
        Me.TabPage7.Controls.Add(Me.Label30)
        Me.TabPage7.Controls.Add(Me.TN)
        Me.TabPage7.Location = New System.Drawing.Point(4, 27)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(710, 392)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Dice Roller"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'numOfConPool
        '
        Me.numOfConPool.Location = New System.Drawing.Point(325, 205)
        Me.numOfConPool.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.numOfConPool.Name = "numOfConPool"
        Me.numOfConPool.Size = New System.Drawing.Size(37, 24)
        Me.numOfConPool.TabIndex = 80
        Me.numOfConPool.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "Character"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(717, 24)
        Me.MenuStrip1.TabIndex = 104
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem, Me.CloseToolStripMenuItem1})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(124, 22)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'CloseToolStripMenuItem1
        '
        Me.CloseToolStripMenuItem1.Name = "CloseToolStripMenuItem1"
        Me.CloseToolStripMenuItem1.Size = New System.Drawing.Size(124, 22)
        Me.CloseToolStripMenuItem1.Text = "Close"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'magicTypeTextBox
        '
        Me.magicTypeTextBox.Location = New System.Drawing.Point(395, 81)
        Me.magicTypeTextBox.Name = "magicTypeTextBox"
        Me.magicTypeTextBox.Size = New System.Drawing.Size(250, 24)
        Me.magicTypeTextBox.TabIndex = 111
        Me.magicTypeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'characterName
        '
        Me.characterName.Location = New System.Drawing.Point(523, 29)
        Me.characterName.Name = "characterName"
        Me.characterName.Size = New System.Drawing.Size(192, 24)
        Me.characterName.TabIndex = 110
        Me.characterName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(1, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(320, 90)
        Me.PictureBox1.TabIndex = 109
        Me.PictureBox1.TabStop = False
        '
        'AgeTextBox
        '
        Me.AgeTextBox.Location = New System.Drawing.Point(612, 55)
        Me.AgeTextBox.Name = "AgeTextBox"
        Me.AgeTextBox.Size = New System.Drawing.Size(33, 24)
        Me.AgeTextBox.TabIndex = 108
        Me.AgeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'playerName
        '
        Me.playerName.Location = New System.Drawing.Point(325, 29)
        Me.playerName.Name = "playerName"
        Me.playerName.Size = New System.Drawing.Size(192, 24)
        Me.playerName.TabIndex = 105
        Me.playerName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GenderTextBox
        '
        Me.GenderTextBox.Location = New System.Drawing.Point(523, 55)
        Me.GenderTextBox.Name = "GenderTextBox"
        Me.GenderTextBox.Size = New System.Drawing.Size(83, 24)
        Me.GenderTextBox.TabIndex = 107
        Me.GenderTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RaceTextBox
        '
        Me.RaceTextBox.Location = New System.Drawing.Point(395, 55)
        Me.RaceTextBox.Name = "RaceTextBox"
        Me.RaceTextBox.Size = New System.Drawing.Size(122, 24)
        Me.RaceTextBox.TabIndex = 106
        Me.RaceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'gmConsole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(717, 536)
        Me.Controls.Add(Me.magicTypeTextBox)
        Me.Controls.Add(Me.characterName)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.AgeTextBox)
        Me.Controls.Add(Me.playerName)
        Me.Controls.Add(Me.GenderTextBox)
        Me.Controls.Add(Me.RaceTextBox)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "gmConsole"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Game Master Console"
        CType(Me.KarmaPUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOfSPool, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOfAPool, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOfCPool, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOfDice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OverFlowBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AstralPUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaskPUsed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        CType(Me.TN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage9.ResumeLayout(False)
        CType(Me.ControlPUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeckingPUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpellPUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CombatPUsed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOfDPool, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOfTPool, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.skillsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listViewDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.listViewUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.WeaponsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.geasaDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spiritsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.powersDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spellsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.cyberDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gearDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        CType(Me.vehiclesDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cyberdeckDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.credstickDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.contactsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.edgesFlawsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.numOfConPool, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
