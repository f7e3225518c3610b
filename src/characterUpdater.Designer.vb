Partial Class characterUpdater
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle52 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle53 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label86 = New System.Windows.Forms.Label
        Me.miscWeaponsComBox = New System.Windows.Forms.ComboBox
        Me.addWeapon = New System.Windows.Forms.Button
        Me.removeWeapon = New System.Windows.Forms.Button
        Me.WAComBox = New System.Windows.Forms.ComboBox
        Me.Label74 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.MGWComBox = New System.Windows.Forms.ComboBox
        Me.pistolWComBox = New System.Windows.Forms.ComboBox
        Me.shotgunWComBox = New System.Windows.Forms.ComboBox
        Me.CLWComBox = New System.Windows.Forms.ComboBox
        Me.personalWComBox = New System.Windows.Forms.ComboBox
        Me.rifleWComBox = New System.Windows.Forms.ComboBox
        Me.explosiveWComBox = New System.Windows.Forms.ComboBox
        Me.WeaponsDataGrid = New System.Windows.Forms.DataGridView
        Me.removeSpell = New System.Windows.Forms.Button
        Me.powersComBox = New System.Windows.Forms.ComboBox
        Me.spiritsComBox = New System.Windows.Forms.ComboBox
        Me.powerslabel = New System.Windows.Forms.Label
        Me.spiritslabel = New System.Windows.Forms.Label
        Me.spellslabel = New System.Windows.Forms.Label
        Me.spellsComBox = New System.Windows.Forms.ComboBox
        Me.irrevers = New System.Windows.Forms.Label
        Me.buySpellPt = New System.Windows.Forms.Button
        Me.SPtsLabel = New System.Windows.Forms.Label
        Me.spellPoints = New System.Windows.Forms.TextBox
        Me.cyberDataGrid = New System.Windows.Forms.DataGridView
        Me.gearDataGrid = New System.Windows.Forms.DataGridView
        Me.riggingComBox = New System.Windows.Forms.ComboBox
        Me.Label101 = New System.Windows.Forms.Label
        Me.Label78 = New System.Windows.Forms.Label
        Me.CyberComBox = New System.Windows.Forms.ComboBox
        Me.addGear = New System.Windows.Forms.Button
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.addCyberware = New System.Windows.Forms.Button
        Me.removeCyberware = New System.Windows.Forms.Button
        Me.Label87 = New System.Windows.Forms.Label
        Me.miscGearComBox = New System.Windows.Forms.ComboBox
        Me.removeGear = New System.Windows.Forms.Button
        Me.magicGearComBox = New System.Windows.Forms.ComboBox
        Me.EPerComComBox = New System.Windows.Forms.ComboBox
        Me.ChemComBox = New System.Windows.Forms.ComboBox
        Me.armorComBox = New System.Windows.Forms.ComboBox
        Me.survivalToolsComBox = New System.Windows.Forms.ComboBox
        Me.ESuSeComBox = New System.Windows.Forms.ComboBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label82 = New System.Windows.Forms.Label
        Me.Label81 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.f = New System.Windows.Forms.Label
        Me.Label9722 = New System.Windows.Forms.Label
        Me.GhoulCheckBox = New System.Windows.Forms.CheckBox
        Me.Label103 = New System.Windows.Forms.Label
        Me.cyberdeckDataGrid = New System.Windows.Forms.DataGridView
        Me.Label85 = New System.Windows.Forms.Label
        Me.addDeck = New System.Windows.Forms.Button
        Me.removeDeck = New System.Windows.Forms.Button
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Label108 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.credstickDataGrid = New System.Windows.Forms.DataGridView
        Me.contactsDataGrid = New System.Windows.Forms.DataGridView
        Me.removeContact = New System.Windows.Forms.Button
        Me.contactsComBox = New System.Windows.Forms.ComboBox
        Me.Label98 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.notesTextBox = New System.Windows.Forms.TextBox
        Me.carsComBox = New System.Windows.Forms.ComboBox
        Me.removeVehicle = New System.Windows.Forms.Button
        Me.addVehicle = New System.Windows.Forms.Button
        Me.deckingComBox = New System.Windows.Forms.ComboBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.vehiclesDataGrid = New System.Windows.Forms.DataGridView
        Me.watercraftComBox = New System.Windows.Forms.ComboBox
        Me.aircraftComBox = New System.Windows.Forms.ComboBox
        Me.bikesComBox = New System.Windows.Forms.ComboBox
        Me.dronesComBox = New System.Windows.Forms.ComboBox
        Me.trucksComBox = New System.Windows.Forms.ComboBox
        Me.Label107 = New System.Windows.Forms.Label
        Me.Label106 = New System.Windows.Forms.Label
        Me.Label105 = New System.Windows.Forms.Label
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.Label104 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.edgesFlawsDataGrid = New System.Windows.Forms.DataGridView
        Me.addEdgeFlaw = New System.Windows.Forms.Button
        Me.removeEdgeFlaw = New System.Windows.Forms.Button
        Me.Label96 = New System.Windows.Forms.Label
        Me.Label95 = New System.Windows.Forms.Label
        Me.Label94 = New System.Windows.Forms.Label
        Me.Label93 = New System.Windows.Forms.Label
        Me.Label92 = New System.Windows.Forms.Label
        Me.Label91 = New System.Windows.Forms.Label
        Me.Label90 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.EFMentalComBox = New System.Windows.Forms.ComboBox
        Me.EFPhysicalComBox = New System.Windows.Forms.ComboBox
        Me.EFSkillsComBox = New System.Windows.Forms.ComboBox
        Me.EFAttribComBox = New System.Windows.Forms.ComboBox
        Me.EFMiscComBox = New System.Windows.Forms.ComboBox
        Me.EFSocialComBox = New System.Windows.Forms.ComboBox
        Me.EFMatrixComBox = New System.Windows.Forms.ComboBox
        Me.EFMagicalComBox = New System.Windows.Forms.ComboBox
        Me.spiritsDataGrid = New System.Windows.Forms.DataGridView
        Me.powersDataGrid = New System.Windows.Forms.DataGridView
        Me.spellsDataGrid = New System.Windows.Forms.DataGridView
        Me.addSpell = New System.Windows.Forms.Button
        Me.addPower = New System.Windows.Forms.Button
        Me.PPtsLabel = New System.Windows.Forms.Label
        Me.PowerPoints = New System.Windows.Forms.TextBox
        Me.changePowerLevel = New System.Windows.Forms.Button
        Me.removePower = New System.Windows.Forms.Button
        Me.totemsComBox = New System.Windows.Forms.ComboBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.nuyenTextBox = New System.Windows.Forms.TextBox
        Me.Label102 = New System.Windows.Forms.Label
        Me.magicTypeTextBox = New System.Windows.Forms.TextBox
        Me.raceTextBox = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.AgeTextBox = New System.Windows.Forms.TextBox
        Me.GenderTextBox = New System.Windows.Forms.TextBox
        Me.descriptTextBox = New System.Windows.Forms.TextBox
        Me.characterName = New System.Windows.Forms.TextBox
        Me.playerName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.availCheckBox = New System.Windows.Forms.CheckBox
        Me.limitsCheckBox = New System.Windows.Forms.CheckBox
        Me.SICheckBox = New System.Windows.Forms.CheckBox
        Me.spendingCheckBox = New System.Windows.Forms.CheckBox
        Me.loadCharacter = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.bodyNat2 = New System.Windows.Forms.NumericUpDown
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.TextBox19 = New System.Windows.Forms.TextBox
        Me.TextBox20 = New System.Windows.Forms.TextBox
        Me.TextBox21 = New System.Windows.Forms.TextBox
        Me.TextBox22 = New System.Windows.Forms.TextBox
        Me.TextBox23 = New System.Windows.Forms.TextBox
        Me.TextBox24 = New System.Windows.Forms.TextBox
        Me.TextBox25 = New System.Windows.Forms.TextBox
        Me.TextBox26 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label97 = New System.Windows.Forms.Label
        Me.Label113 = New System.Windows.Forms.Label
        Me.totalKarma = New System.Windows.Forms.TextBox
        Me.goodKarma = New System.Windows.Forms.NumericUpDown
        Me.Label109 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.TextBox29 = New System.Windows.Forms.TextBox
        Me.TextBox30 = New System.Windows.Forms.TextBox
        Me.TextBox31 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox32 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TextBox33 = New System.Windows.Forms.TextBox
        Me.TextBox34 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label99 = New System.Windows.Forms.Label
        Me.Label100 = New System.Windows.Forms.Label
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.removeGeas = New System.Windows.Forms.Button
        Me.buyGeasPowerCheckBox = New System.Windows.Forms.CheckBox
        Me.buyGeasaBtn = New System.Windows.Forms.Button
        Me.geasaDataGrid = New System.Windows.Forms.DataGridView
        Me.Label112 = New System.Windows.Forms.Label
        Me.initiateGrade = New System.Windows.Forms.TextBox
        Me.Label111 = New System.Windows.Forms.Label
        Me.initiateBtn = New System.Windows.Forms.Button
        Me.changeSpiritForce = New System.Windows.Forms.Button
        Me.removeSpirit = New System.Windows.Forms.Button
        Me.totemsLabel = New System.Windows.Forms.Label
        Me.changeSpellForce = New System.Windows.Forms.Button
        Me.saveCharacter = New System.Windows.Forms.Button
        Me.adeptMagic = New System.Windows.Forms.TextBox
        Me.Label110 = New System.Windows.Forms.Label
        Me.essIndex = New System.Windows.Forms.TextBox
        Me.Label76 = New System.Windows.Forms.Label
        Me.bioIndex = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.raceOtherNameText = New System.Windows.Forms.TextBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.otakuCheckBox = New System.Windows.Forms.CheckBox
        Me.buyKSkillPt = New System.Windows.Forms.Button
        Me.Label77 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.addNewSkillBtn = New System.Windows.Forms.Button
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.Label67 = New System.Windows.Forms.Label
        Me.changeLevel = New System.Windows.Forms.Button
        Me.removeSkill = New System.Windows.Forms.Button
        Me.Label61 = New System.Windows.Forms.Label
        Me.kTolDump = New System.Windows.Forms.Button
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.lSkillPts = New System.Windows.Forms.TextBox
        Me.kSkillPts = New System.Windows.Forms.TextBox
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.skillsDataGrid = New System.Windows.Forms.DataGridView
        Me.aSkillsComBox = New System.Windows.Forms.ComboBox
        Me.lSkillscomBox = New System.Windows.Forms.ComboBox
        Me.kSkillsComBox = New System.Windows.Forms.ComboBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.animalStrLimit = New System.Windows.Forms.TextBox
        Me.animalQuickLimit = New System.Windows.Forms.TextBox
        Me.animalBodyLimit = New System.Windows.Forms.TextBox
        Me.animalCombatP = New System.Windows.Forms.TextBox
        Me.animalLabel7 = New System.Windows.Forms.Label
        Me.animalReactNat = New System.Windows.Forms.TextBox
        Me.animalLabel6 = New System.Windows.Forms.Label
        Me.animalStrNat = New System.Windows.Forms.NumericUpDown
        Me.animalQuickNat = New System.Windows.Forms.NumericUpDown
        Me.animalBodyNat = New System.Windows.Forms.NumericUpDown
        Me.animalLabel2 = New System.Windows.Forms.Label
        Me.animalLabel5 = New System.Windows.Forms.Label
        Me.animalLabel4 = New System.Windows.Forms.Label
        Me.animalLabel3 = New System.Windows.Forms.Label
        Me.animalLabel1 = New System.Windows.Forms.Label
        Me.SSTypeComBox = New System.Windows.Forms.ComboBox
        Me.WillAug = New System.Windows.Forms.TextBox
        Me.IntelAug = New System.Windows.Forms.TextBox
        Me.CharAug = New System.Windows.Forms.TextBox
        Me.StrAug = New System.Windows.Forms.TextBox
        Me.QuickAug = New System.Windows.Forms.TextBox
        Me.BodAug = New System.Windows.Forms.TextBox
        Me.aspectedComBox = New System.Windows.Forms.ComboBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.resourceComBox = New System.Windows.Forms.ComboBox
        Me.willNat = New System.Windows.Forms.NumericUpDown
        Me.intelNat = New System.Windows.Forms.NumericUpDown
        Me.charNat = New System.Windows.Forms.NumericUpDown
        Me.strNat = New System.Windows.Forms.NumericUpDown
        Me.quickNat = New System.Windows.Forms.NumericUpDown
        Me.bodyNat = New System.Windows.Forms.NumericUpDown
        Me.willLimit = New System.Windows.Forms.TextBox
        Me.intelLimit = New System.Windows.Forms.TextBox
        Me.charLimit = New System.Windows.Forms.TextBox
        Me.strLimit = New System.Windows.Forms.TextBox
        Me.quickLimit = New System.Windows.Forms.TextBox
        Me.bodLimit = New System.Windows.Forms.TextBox
        Me.magic = New System.Windows.Forms.TextBox
        Me.essence = New System.Windows.Forms.TextBox
        Me.InitAug = New System.Windows.Forms.TextBox
        Me.ReactAug = New System.Windows.Forms.TextBox
        Me.InitNat = New System.Windows.Forms.TextBox
        Me.ReactNat = New System.Windows.Forms.TextBox
        Me.ControlP = New System.Windows.Forms.TextBox
        Me.TaskP = New System.Windows.Forms.TextBox
        Me.DeckingP = New System.Windows.Forms.TextBox
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.AstralP = New System.Windows.Forms.TextBox
        Me.AstralPlabel = New System.Windows.Forms.Label
        Me.SpellP = New System.Windows.Forms.TextBox
        Me.CombatP = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.magicComBox = New System.Windows.Forms.ComboBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.raceComBox = New System.Windows.Forms.ComboBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.removeCredstick = New System.Windows.Forms.Button
        Me.TabPage5.SuspendLayout()
        CType(Me.WeaponsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cyberDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gearDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        CType(Me.cyberdeckDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage7.SuspendLayout()
        CType(Me.credstickDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.contactsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.vehiclesDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage8.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.edgesFlawsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spiritsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.powersDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spellsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bodyNat2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.goodKarma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.geasaDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.skillsDataGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.animalStrNat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.animalQuickNat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.animalBodyNat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.willNat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.intelNat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.charNat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.strNat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.quickNat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bodyNat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(242, 114)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(82, 15)
        Me.Label86.TabIndex = 299
        Me.Label86.Text = "Miscellaneous"
        '
        'miscWeaponsComBox
        '
        Me.miscWeaponsComBox.FormattingEnabled = True
        Me.miscWeaponsComBox.Location = New System.Drawing.Point(241, 130)
        Me.miscWeaponsComBox.Name = "miscWeaponsComBox"
        Me.miscWeaponsComBox.Size = New System.Drawing.Size(225, 23)
        Me.miscWeaponsComBox.Sorted = True
        Me.miscWeaponsComBox.TabIndex = 5
        '
        'addWeapon
        '
        Me.addWeapon.Location = New System.Drawing.Point(492, 137)
        Me.addWeapon.Name = "addWeapon"
        Me.addWeapon.Size = New System.Drawing.Size(144, 23)
        Me.addWeapon.TabIndex = 10
        Me.addWeapon.Text = "New Weapon/Accessory"
        '
        'removeWeapon
        '
        Me.removeWeapon.Location = New System.Drawing.Point(116, 137)
        Me.removeWeapon.Name = "removeWeapon"
        Me.removeWeapon.Size = New System.Drawing.Size(104, 23)
        Me.removeWeapon.TabIndex = 9
        Me.removeWeapon.Text = "Remove Weapon"
        '
        'WAComBox
        '
        Me.WAComBox.FormattingEnabled = True
        Me.WAComBox.Location = New System.Drawing.Point(474, 108)
        Me.WAComBox.Name = "WAComBox"
        Me.WAComBox.Size = New System.Drawing.Size(229, 23)
        Me.WAComBox.Sorted = True
        Me.WAComBox.TabIndex = 8
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(475, 92)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(120, 15)
        Me.Label74.TabIndex = 294
        Me.Label74.Text = "Weapon Accessories:"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(474, 51)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(120, 15)
        Me.Label73.TabIndex = 293
        Me.Label73.Text = "Cannons/Launchers:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(241, 30)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(39, 15)
        Me.Label72.TabIndex = 292
        Me.Label72.Text = "Rifles:"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(4, 92)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(67, 15)
        Me.Label71.TabIndex = 291
        Me.Label71.Text = "Explosives:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(240, 73)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(85, 15)
        Me.Label70.TabIndex = 290
        Me.Label70.Text = "Machine Guns:"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(474, 8)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(45, 15)
        Me.Label69.TabIndex = 289
        Me.Label69.Text = "Pistols:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Label86)
        Me.TabPage5.Controls.Add(Me.miscWeaponsComBox)
        Me.TabPage5.Controls.Add(Me.addWeapon)
        Me.TabPage5.Controls.Add(Me.removeWeapon)
        Me.TabPage5.Controls.Add(Me.WAComBox)
        Me.TabPage5.Controls.Add(Me.Label74)
        Me.TabPage5.Controls.Add(Me.Label73)
        Me.TabPage5.Controls.Add(Me.Label72)
        Me.TabPage5.Controls.Add(Me.Label71)
        Me.TabPage5.Controls.Add(Me.Label70)
        Me.TabPage5.Controls.Add(Me.Label69)
        Me.TabPage5.Controls.Add(Me.Label68)
        Me.TabPage5.Controls.Add(Me.Label55)
        Me.TabPage5.Controls.Add(Me.MGWComBox)
        Me.TabPage5.Controls.Add(Me.pistolWComBox)
        Me.TabPage5.Controls.Add(Me.shotgunWComBox)
        Me.TabPage5.Controls.Add(Me.CLWComBox)
        Me.TabPage5.Controls.Add(Me.personalWComBox)
        Me.TabPage5.Controls.Add(Me.rifleWComBox)
        Me.TabPage5.Controls.Add(Me.explosiveWComBox)
        Me.TabPage5.Controls.Add(Me.WeaponsDataGrid)
        Me.TabPage5.Location = New System.Drawing.Point(4, 27)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(706, 478)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Weapons"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(4, 50)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(61, 15)
        Me.Label68.TabIndex = 288
        Me.Label68.Text = "Shotguns:"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(3, 7)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(95, 15)
        Me.Label55.TabIndex = 287
        Me.Label55.Text = "Melee/Projectile:"
        '
        'MGWComBox
        '
        Me.MGWComBox.FormattingEnabled = True
        Me.MGWComBox.Location = New System.Drawing.Point(241, 89)
        Me.MGWComBox.Name = "MGWComBox"
        Me.MGWComBox.Size = New System.Drawing.Size(225, 23)
        Me.MGWComBox.Sorted = True
        Me.MGWComBox.TabIndex = 4
        '
        'pistolWComBox
        '
        Me.pistolWComBox.FormattingEnabled = True
        Me.pistolWComBox.Location = New System.Drawing.Point(474, 25)
        Me.pistolWComBox.Name = "pistolWComBox"
        Me.pistolWComBox.Size = New System.Drawing.Size(229, 23)
        Me.pistolWComBox.Sorted = True
        Me.pistolWComBox.TabIndex = 6
        '
        'shotgunWComBox
        '
        Me.shotgunWComBox.FormattingEnabled = True
        Me.shotgunWComBox.Location = New System.Drawing.Point(4, 67)
        Me.shotgunWComBox.Name = "shotgunWComBox"
        Me.shotgunWComBox.Size = New System.Drawing.Size(229, 23)
        Me.shotgunWComBox.Sorted = True
        Me.shotgunWComBox.TabIndex = 1
        '
        'CLWComBox
        '
        Me.CLWComBox.FormattingEnabled = True
        Me.CLWComBox.Location = New System.Drawing.Point(474, 67)
        Me.CLWComBox.Name = "CLWComBox"
        Me.CLWComBox.Size = New System.Drawing.Size(229, 23)
        Me.CLWComBox.Sorted = True
        Me.CLWComBox.TabIndex = 7
        '
        'personalWComBox
        '
        Me.personalWComBox.FormattingEnabled = True
        Me.personalWComBox.Location = New System.Drawing.Point(4, 25)
        Me.personalWComBox.Name = "personalWComBox"
        Me.personalWComBox.Size = New System.Drawing.Size(229, 23)
        Me.personalWComBox.Sorted = True
        Me.personalWComBox.TabIndex = 0
        '
        'rifleWComBox
        '
        Me.rifleWComBox.FormattingEnabled = True
        Me.rifleWComBox.Location = New System.Drawing.Point(241, 47)
        Me.rifleWComBox.Name = "rifleWComBox"
        Me.rifleWComBox.Size = New System.Drawing.Size(225, 23)
        Me.rifleWComBox.Sorted = True
        Me.rifleWComBox.TabIndex = 3
        '
        'explosiveWComBox
        '
        Me.explosiveWComBox.FormattingEnabled = True
        Me.explosiveWComBox.Location = New System.Drawing.Point(4, 108)
        Me.explosiveWComBox.Name = "explosiveWComBox"
        Me.explosiveWComBox.Size = New System.Drawing.Size(229, 23)
        Me.explosiveWComBox.Sorted = True
        Me.explosiveWComBox.TabIndex = 2
        '
        'WeaponsDataGrid
        '
        Me.WeaponsDataGrid.AllowUserToResizeColumns = False
        Me.WeaponsDataGrid.AllowUserToResizeRows = False
        Me.WeaponsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.WeaponsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WeaponsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.WeaponsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.WeaponsDataGrid.DefaultCellStyle = DataGridViewCellStyle18
        Me.WeaponsDataGrid.EnableHeadersVisualStyles = False
        Me.WeaponsDataGrid.Location = New System.Drawing.Point(1, 167)
        Me.WeaponsDataGrid.MultiSelect = False
        Me.WeaponsDataGrid.Name = "WeaponsDataGrid"
        Me.WeaponsDataGrid.RowHeadersVisible = False
        Me.WeaponsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.WeaponsDataGrid.Size = New System.Drawing.Size(704, 313)
        Me.WeaponsDataGrid.TabIndex = 11
        '
        'removeSpell
        '
        Me.removeSpell.Location = New System.Drawing.Point(6, 195)
        Me.removeSpell.Name = "removeSpell"
        Me.removeSpell.Size = New System.Drawing.Size(91, 23)
        Me.removeSpell.TabIndex = 7
        Me.removeSpell.Text = "Remove Spell"
        '
        'powersComBox
        '
        Me.powersComBox.FormattingEnabled = True
        Me.powersComBox.Location = New System.Drawing.Point(5, 150)
        Me.powersComBox.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.powersComBox.Name = "powersComBox"
        Me.powersComBox.Size = New System.Drawing.Size(229, 23)
        Me.powersComBox.Sorted = True
        Me.powersComBox.TabIndex = 3
        '
        'spiritsComBox
        '
        Me.spiritsComBox.FormattingEnabled = True
        Me.spiritsComBox.Items.AddRange(New Object() {"Air Elemental", "City Spirit", "Desert Spirit", "Earth Elemental", "Field Spirit", "Fire Elemental", "Forest Spirit", "Hearth Spirit", "Lake Spirit", "Mist Spirit", "Mountain Spirit", "Prairie Spirit", "River Spirit", "Sea Spirit", "Storm Spirit", "Swamp Spirit", "Water Elemental", "Wind Spirit"})
        Me.spiritsComBox.Location = New System.Drawing.Point(5, 108)
        Me.spiritsComBox.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.spiritsComBox.Name = "spiritsComBox"
        Me.spiritsComBox.Size = New System.Drawing.Size(229, 23)
        Me.spiritsComBox.Sorted = True
        Me.spiritsComBox.TabIndex = 2
        '
        'powerslabel
        '
        Me.powerslabel.AutoSize = True
        Me.powerslabel.BackColor = System.Drawing.Color.Transparent
        Me.powerslabel.Location = New System.Drawing.Point(5, 132)
        Me.powerslabel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.powerslabel.Name = "powerslabel"
        Me.powerslabel.Size = New System.Drawing.Size(45, 15)
        Me.powerslabel.TabIndex = 278
        Me.powerslabel.Text = "Powers"
        '
        'spiritslabel
        '
        Me.spiritslabel.AutoSize = True
        Me.spiritslabel.BackColor = System.Drawing.Color.Transparent
        Me.spiritslabel.Location = New System.Drawing.Point(6, 90)
        Me.spiritslabel.Name = "spiritslabel"
        Me.spiritslabel.Size = New System.Drawing.Size(41, 15)
        Me.spiritslabel.TabIndex = 277
        Me.spiritslabel.Text = "Spirits"
        '
        'spellslabel
        '
        Me.spellslabel.AutoSize = True
        Me.spellslabel.BackColor = System.Drawing.Color.Transparent
        Me.spellslabel.Location = New System.Drawing.Point(6, 46)
        Me.spellslabel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.spellslabel.Name = "spellslabel"
        Me.spellslabel.Size = New System.Drawing.Size(38, 15)
        Me.spellslabel.TabIndex = 276
        Me.spellslabel.Text = "Spells"
        '
        'spellsComBox
        '
        Me.spellsComBox.FormattingEnabled = True
        Me.spellsComBox.Location = New System.Drawing.Point(5, 65)
        Me.spellsComBox.Name = "spellsComBox"
        Me.spellsComBox.Size = New System.Drawing.Size(229, 23)
        Me.spellsComBox.Sorted = True
        Me.spellsComBox.TabIndex = 1
        '
        'irrevers
        '
        Me.irrevers.AutoSize = True
        Me.irrevers.BackColor = System.Drawing.Color.Transparent
        Me.irrevers.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.irrevers.Location = New System.Drawing.Point(265, 69)
        Me.irrevers.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.irrevers.Name = "irrevers"
        Me.irrevers.Size = New System.Drawing.Size(69, 14)
        Me.irrevers.TabIndex = 273
        Me.irrevers.Text = "(irreversible)"
        '
        'buySpellPt
        '
        Me.buySpellPt.Location = New System.Drawing.Point(244, 46)
        Me.buySpellPt.Name = "buySpellPt"
        Me.buySpellPt.Size = New System.Drawing.Size(104, 23)
        Me.buySpellPt.TabIndex = 4
        Me.buySpellPt.Text = "Buy a Spell Point"
        '
        'SPtsLabel
        '
        Me.SPtsLabel.AutoSize = True
        Me.SPtsLabel.BackColor = System.Drawing.Color.Transparent
        Me.SPtsLabel.Location = New System.Drawing.Point(597, 10)
        Me.SPtsLabel.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.SPtsLabel.Name = "SPtsLabel"
        Me.SPtsLabel.Size = New System.Drawing.Size(71, 15)
        Me.SPtsLabel.TabIndex = 1
        Me.SPtsLabel.Text = "Spell Points:"
        '
        'spellPoints
        '
        Me.spellPoints.Location = New System.Drawing.Point(668, 6)
        Me.spellPoints.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.spellPoints.Name = "spellPoints"
        Me.spellPoints.ReadOnly = True
        Me.spellPoints.Size = New System.Drawing.Size(34, 24)
        Me.spellPoints.TabIndex = 0
        Me.spellPoints.TabStop = False
        Me.spellPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cyberDataGrid
        '
        Me.cyberDataGrid.AllowUserToResizeColumns = False
        Me.cyberDataGrid.AllowUserToResizeRows = False
        Me.cyberDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.cyberDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cyberDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle39
        Me.cyberDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle48.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle48.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cyberDataGrid.DefaultCellStyle = DataGridViewCellStyle48
        Me.cyberDataGrid.EnableHeadersVisualStyles = False
        Me.cyberDataGrid.Location = New System.Drawing.Point(360, 167)
        Me.cyberDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.cyberDataGrid.MultiSelect = False
        Me.cyberDataGrid.Name = "cyberDataGrid"
        Me.cyberDataGrid.RowHeadersVisible = False
        Me.cyberDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.cyberDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle50
        Me.cyberDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.cyberDataGrid.Size = New System.Drawing.Size(345, 313)
        Me.cyberDataGrid.TabIndex = 17
        '
        'gearDataGrid
        '
        Me.gearDataGrid.AllowUserToResizeColumns = False
        Me.gearDataGrid.AllowUserToResizeRows = False
        Me.gearDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.gearDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gearDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle51
        Me.gearDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle52.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle52.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle52.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle52.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle52.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle52.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle52.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gearDataGrid.DefaultCellStyle = DataGridViewCellStyle52
        Me.gearDataGrid.EnableHeadersVisualStyles = False
        Me.gearDataGrid.Location = New System.Drawing.Point(1, 167)
        Me.gearDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.gearDataGrid.MultiSelect = False
        Me.gearDataGrid.Name = "gearDataGrid"
        Me.gearDataGrid.RowHeadersVisible = False
        Me.gearDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle53.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle53.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.gearDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle53
        Me.gearDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gearDataGrid.Size = New System.Drawing.Size(353, 313)
        Me.gearDataGrid.TabIndex = 16
        '
        'riggingComBox
        '
        Me.riggingComBox.FormattingEnabled = True
        Me.riggingComBox.Location = New System.Drawing.Point(242, 89)
        Me.riggingComBox.Name = "riggingComBox"
        Me.riggingComBox.Size = New System.Drawing.Size(224, 23)
        Me.riggingComBox.Sorted = True
        Me.riggingComBox.TabIndex = 313
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(243, 73)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(134, 15)
        Me.Label101.TabIndex = 312
        Me.Label101.Text = "Decking/Rigging/Chips"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(241, 114)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(173, 15)
        Me.Label78.TabIndex = 311
        Me.Label78.Text = "Cyberware/Bioware/Nanoware:"
        '
        'CyberComBox
        '
        Me.CyberComBox.FormattingEnabled = True
        Me.CyberComBox.Location = New System.Drawing.Point(241, 130)
        Me.CyberComBox.Name = "CyberComBox"
        Me.CyberComBox.Size = New System.Drawing.Size(225, 23)
        Me.CyberComBox.Sorted = True
        Me.CyberComBox.TabIndex = 310
        '
        'addGear
        '
        Me.addGear.Location = New System.Drawing.Point(160, 137)
        Me.addGear.Name = "addGear"
        Me.addGear.Size = New System.Drawing.Size(75, 23)
        Me.addGear.TabIndex = 12
        Me.addGear.Text = "New Gear"
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.cyberDataGrid)
        Me.TabPage6.Controls.Add(Me.gearDataGrid)
        Me.TabPage6.Controls.Add(Me.riggingComBox)
        Me.TabPage6.Controls.Add(Me.Label101)
        Me.TabPage6.Controls.Add(Me.Label78)
        Me.TabPage6.Controls.Add(Me.CyberComBox)
        Me.TabPage6.Controls.Add(Me.addGear)
        Me.TabPage6.Controls.Add(Me.addCyberware)
        Me.TabPage6.Controls.Add(Me.removeCyberware)
        Me.TabPage6.Controls.Add(Me.Label87)
        Me.TabPage6.Controls.Add(Me.miscGearComBox)
        Me.TabPage6.Controls.Add(Me.removeGear)
        Me.TabPage6.Controls.Add(Me.magicGearComBox)
        Me.TabPage6.Controls.Add(Me.EPerComComBox)
        Me.TabPage6.Controls.Add(Me.ChemComBox)
        Me.TabPage6.Controls.Add(Me.armorComBox)
        Me.TabPage6.Controls.Add(Me.survivalToolsComBox)
        Me.TabPage6.Controls.Add(Me.ESuSeComBox)
        Me.TabPage6.Controls.Add(Me.Label83)
        Me.TabPage6.Controls.Add(Me.Label82)
        Me.TabPage6.Controls.Add(Me.Label81)
        Me.TabPage6.Controls.Add(Me.Label80)
        Me.TabPage6.Controls.Add(Me.Label79)
        Me.TabPage6.Controls.Add(Me.f)
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(706, 478)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Gear I"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'addCyberware
        '
        Me.addCyberware.Location = New System.Drawing.Point(474, 137)
        Me.addCyberware.Name = "addCyberware"
        Me.addCyberware.Size = New System.Drawing.Size(75, 23)
        Me.addCyberware.TabIndex = 13
        Me.addCyberware.Text = "New 'ware"
        '
        'removeCyberware
        '
        Me.removeCyberware.Location = New System.Drawing.Point(555, 137)
        Me.removeCyberware.Name = "removeCyberware"
        Me.removeCyberware.Size = New System.Drawing.Size(92, 23)
        Me.removeCyberware.TabIndex = 10
        Me.removeCyberware.Text = "Remove 'ware"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(475, 92)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(85, 15)
        Me.Label87.TabIndex = 309
        Me.Label87.Text = "Miscellaneous:"
        '
        'miscGearComBox
        '
        Me.miscGearComBox.FormattingEnabled = True
        Me.miscGearComBox.Location = New System.Drawing.Point(474, 108)
        Me.miscGearComBox.Name = "miscGearComBox"
        Me.miscGearComBox.Size = New System.Drawing.Size(229, 23)
        Me.miscGearComBox.Sorted = True
        Me.miscGearComBox.TabIndex = 3
        '
        'removeGear
        '
        Me.removeGear.Location = New System.Drawing.Point(68, 137)
        Me.removeGear.Name = "removeGear"
        Me.removeGear.Size = New System.Drawing.Size(86, 23)
        Me.removeGear.TabIndex = 11
        Me.removeGear.Text = "Remove Gear"
        '
        'magicGearComBox
        '
        Me.magicGearComBox.FormattingEnabled = True
        Me.magicGearComBox.Location = New System.Drawing.Point(241, 47)
        Me.magicGearComBox.Name = "magicGearComBox"
        Me.magicGearComBox.Size = New System.Drawing.Size(225, 23)
        Me.magicGearComBox.Sorted = True
        Me.magicGearComBox.TabIndex = 4
        '
        'EPerComComBox
        '
        Me.EPerComComBox.FormattingEnabled = True
        Me.EPerComComBox.Location = New System.Drawing.Point(4, 25)
        Me.EPerComComBox.Name = "EPerComComBox"
        Me.EPerComComBox.Size = New System.Drawing.Size(229, 23)
        Me.EPerComComBox.Sorted = True
        Me.EPerComComBox.TabIndex = 0
        '
        'ChemComBox
        '
        Me.ChemComBox.FormattingEnabled = True
        Me.ChemComBox.Location = New System.Drawing.Point(474, 67)
        Me.ChemComBox.Name = "ChemComBox"
        Me.ChemComBox.Size = New System.Drawing.Size(229, 23)
        Me.ChemComBox.Sorted = True
        Me.ChemComBox.TabIndex = 8
        '
        'armorComBox
        '
        Me.armorComBox.FormattingEnabled = True
        Me.armorComBox.Location = New System.Drawing.Point(474, 25)
        Me.armorComBox.Name = "armorComBox"
        Me.armorComBox.Size = New System.Drawing.Size(229, 23)
        Me.armorComBox.Sorted = True
        Me.armorComBox.TabIndex = 7
        '
        'survivalToolsComBox
        '
        Me.survivalToolsComBox.FormattingEnabled = True
        Me.survivalToolsComBox.Location = New System.Drawing.Point(4, 108)
        Me.survivalToolsComBox.Name = "survivalToolsComBox"
        Me.survivalToolsComBox.Size = New System.Drawing.Size(229, 23)
        Me.survivalToolsComBox.Sorted = True
        Me.survivalToolsComBox.TabIndex = 2
        '
        'ESuSeComBox
        '
        Me.ESuSeComBox.FormattingEnabled = True
        Me.ESuSeComBox.Location = New System.Drawing.Point(4, 67)
        Me.ESuSeComBox.Name = "ESuSeComBox"
        Me.ESuSeComBox.Size = New System.Drawing.Size(229, 23)
        Me.ESuSeComBox.Sorted = True
        Me.ESuSeComBox.TabIndex = 1
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(5, 91)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(116, 15)
        Me.Label83.TabIndex = 286
        Me.Label83.Text = "Survival Gear/Tools:"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(241, 31)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(50, 15)
        Me.Label82.TabIndex = 285
        Me.Label82.Text = "Magical:"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(474, 49)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(178, 15)
        Me.Label81.TabIndex = 284
        Me.Label81.Text = "Chemicals/Compounds/Drugs:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(4, 50)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(194, 15)
        Me.Label80.TabIndex = 283
        Me.Label80.Text = "Electronics - Surveillance/Security:"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(474, 7)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(98, 15)
        Me.Label79.TabIndex = 282
        Me.Label79.Text = "Clothing/Armor:"
        '
        'f
        '
        Me.f.AutoSize = True
        Me.f.Location = New System.Drawing.Point(4, 7)
        Me.f.Name = "f"
        Me.f.Size = New System.Drawing.Size(220, 15)
        Me.f.TabIndex = 281
        Me.f.Text = "Electronics - Personal/Communication:"
        '
        'Label9722
        '
        Me.Label9722.AutoSize = True
        Me.Label9722.BackColor = System.Drawing.Color.Transparent
        Me.Label9722.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9722.Location = New System.Drawing.Point(277, 454)
        Me.Label9722.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label9722.Name = "Label9722"
        Me.Label9722.Size = New System.Drawing.Size(69, 14)
        Me.Label9722.TabIndex = 291
        Me.Label9722.Text = "(irreversible)"
        '
        'GhoulCheckBox
        '
        Me.GhoulCheckBox.AutoSize = True
        Me.GhoulCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.GhoulCheckBox.Location = New System.Drawing.Point(257, 439)
        Me.GhoulCheckBox.Margin = New System.Windows.Forms.Padding(3, 0, 1, 3)
        Me.GhoulCheckBox.Name = "GhoulCheckBox"
        Me.GhoulCheckBox.Size = New System.Drawing.Size(112, 19)
        Me.GhoulCheckBox.TabIndex = 118
        Me.GhoulCheckBox.Text = "Become a Ghoul"
        Me.GhoulCheckBox.UseVisualStyleBackColor = False
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(240, 75)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(110, 15)
        Me.Label103.TabIndex = 316
        Me.Label103.Text = "Trucks/Suvs/Vans:"
        '
        'cyberdeckDataGrid
        '
        Me.cyberdeckDataGrid.AllowUserToResizeColumns = False
        Me.cyberdeckDataGrid.AllowUserToResizeRows = False
        Me.cyberdeckDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.cyberdeckDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
