Partial Class characterUpdater
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 15)
        Me.Label2.TabIndex = 302
        Me.Label2.Text = "Your Name:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(39, 36)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 15)
        Me.Label1.TabIndex = 301
        Me.Label1.Text = "Character's Name:"
        '
        'availCheckBox
        '
        Me.availCheckBox.AutoSize = True
        Me.availCheckBox.Location = New System.Drawing.Point(344, 451)
        Me.availCheckBox.Name = "availCheckBox"
        Me.availCheckBox.Size = New System.Drawing.Size(107, 19)
        Me.availCheckBox.TabIndex = 299
        Me.availCheckBox.Text = "Availability: ON"
        '
        'limitsCheckBox
        '
        Me.limitsCheckBox.AutoSize = True
        Me.limitsCheckBox.Location = New System.Drawing.Point(151, 451)
        Me.limitsCheckBox.Name = "limitsCheckBox"
        Me.limitsCheckBox.Size = New System.Drawing.Size(82, 19)
        Me.limitsCheckBox.TabIndex = 298
        Me.limitsCheckBox.Text = "Limits: ON"
        '
        'SICheckBox
        '
        Me.SICheckBox.AutoSize = True
        Me.SICheckBox.Location = New System.Drawing.Point(457, 451)
        Me.SICheckBox.Name = "SICheckBox"
        Me.SICheckBox.Size = New System.Drawing.Size(113, 19)
        Me.SICheckBox.TabIndex = 297
        Me.SICheckBox.Text = "Street Index: ON"
        '
        'spendingCheckBox
        '
        Me.spendingCheckBox.AutoSize = True
        Me.spendingCheckBox.Location = New System.Drawing.Point(239, 451)
        Me.spendingCheckBox.Name = "spendingCheckBox"
        Me.spendingCheckBox.Size = New System.Drawing.Size(99, 19)
        Me.spendingCheckBox.TabIndex = 296
        Me.spendingCheckBox.Text = "Spending: ON"
        '
        'loadCharacter
        '
        Me.loadCharacter.Location = New System.Drawing.Point(450, 72)
        Me.loadCharacter.Name = "loadCharacter"
        Me.loadCharacter.Size = New System.Drawing.Size(98, 23)
        Me.loadCharacter.TabIndex = 5
        Me.loadCharacter.Text = "Load Character"
        Me.loadCharacter.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.adeptMagic)
        Me.TabPage3.Controls.Add(Me.Label110)
        Me.TabPage3.Controls.Add(Me.essIndex)
        Me.TabPage3.Controls.Add(Me.Label76)
        Me.TabPage3.Controls.Add(Me.bioIndex)
        Me.TabPage3.Controls.Add(Me.WillAug)
        Me.TabPage3.Controls.Add(Me.IntelAug)
        Me.TabPage3.Controls.Add(Me.CharAug)
        Me.TabPage3.Controls.Add(Me.StrAug)
        Me.TabPage3.Controls.Add(Me.QuickAug)
        Me.TabPage3.Controls.Add(Me.BodAug)
        Me.TabPage3.Controls.Add(Me.willNat)
        Me.TabPage3.Controls.Add(Me.intelNat)
        Me.TabPage3.Controls.Add(Me.charNat)
        Me.TabPage3.Controls.Add(Me.strNat)
        Me.TabPage3.Controls.Add(Me.quickNat)
        Me.TabPage3.Controls.Add(Me.bodyNat)
        Me.TabPage3.Controls.Add(Me.willLimit)
        Me.TabPage3.Controls.Add(Me.intelLimit)
        Me.TabPage3.Controls.Add(Me.charLimit)
        Me.TabPage3.Controls.Add(Me.strLimit)
        Me.TabPage3.Controls.Add(Me.quickLimit)
        Me.TabPage3.Controls.Add(Me.bodLimit)
        Me.TabPage3.Controls.Add(Me.magic)
        Me.TabPage3.Controls.Add(Me.essence)
        Me.TabPage3.Controls.Add(Me.InitAug)
        Me.TabPage3.Controls.Add(Me.ReactAug)
        Me.TabPage3.Controls.Add(Me.InitNat)
        Me.TabPage3.Controls.Add(Me.ReactNat)
        Me.TabPage3.Controls.Add(Me.Label40)
        Me.TabPage3.Controls.Add(Me.Label41)
        Me.TabPage3.Controls.Add(Me.Label42)
        Me.TabPage3.Controls.Add(Me.Label43)
        Me.TabPage3.Controls.Add(Me.Label34)
        Me.TabPage3.Controls.Add(Me.Label35)
        Me.TabPage3.Controls.Add(Me.Label36)
        Me.TabPage3.Controls.Add(Me.Label37)
        Me.TabPage3.Controls.Add(Me.Label38)
        Me.TabPage3.Controls.Add(Me.Label39)
        Me.TabPage3.Controls.Add(Me.Label113)
        Me.TabPage3.Controls.Add(Me.totalKarma)
        Me.TabPage3.Controls.Add(Me.goodKarma)
        Me.TabPage3.Controls.Add(Me.Label109)
        Me.TabPage3.Controls.Add(Me.addNewSkillBtn)
        Me.TabPage3.Controls.Add(Me.Label67)
        Me.TabPage3.Controls.Add(Me.changeLevel)
        Me.TabPage3.Controls.Add(Me.removeSkill)
        Me.TabPage3.Controls.Add(Me.skillsDataGrid)
        Me.TabPage3.Controls.Add(Me.aSkillsComBox)
        Me.TabPage3.Controls.Add(Me.lSkillscomBox)
        Me.TabPage3.Controls.Add(Me.kSkillsComBox)
        Me.TabPage3.Controls.Add(Me.Label54)
        Me.TabPage3.Controls.Add(Me.Label53)
        Me.TabPage3.Controls.Add(Me.Label52)
        Me.TabPage3.Controls.Add(Me.animalStrLimit)
        Me.TabPage3.Controls.Add(Me.animalQuickLimit)
        Me.TabPage3.Controls.Add(Me.animalBodyLimit)
        Me.TabPage3.Controls.Add(Me.animalCombatP)
        Me.TabPage3.Controls.Add(Me.animalLabel7)
        Me.TabPage3.Controls.Add(Me.animalReactNat)
        Me.TabPage3.Controls.Add(Me.animalLabel6)
        Me.TabPage3.Controls.Add(Me.animalStrNat)
        Me.TabPage3.Controls.Add(Me.animalQuickNat)
        Me.TabPage3.Controls.Add(Me.animalBodyNat)
        Me.TabPage3.Controls.Add(Me.animalLabel2)
        Me.TabPage3.Controls.Add(Me.animalLabel5)
        Me.TabPage3.Controls.Add(Me.animalLabel4)
        Me.TabPage3.Controls.Add(Me.animalLabel3)
        Me.TabPage3.Controls.Add(Me.animalLabel1)
        Me.TabPage3.Controls.Add(Me.ControlP)
        Me.TabPage3.Controls.Add(Me.TaskP)
        Me.TabPage3.Controls.Add(Me.DeckingP)
        Me.TabPage3.Controls.Add(Me.Label47)
        Me.TabPage3.Controls.Add(Me.Label48)
        Me.TabPage3.Controls.Add(Me.Label49)
        Me.TabPage3.Controls.Add(Me.AstralP)
        Me.TabPage3.Controls.Add(Me.AstralPlabel)
        Me.TabPage3.Controls.Add(Me.SpellP)
        Me.TabPage3.Controls.Add(Me.CombatP)
        Me.TabPage3.Controls.Add(Me.Label45)
        Me.TabPage3.Controls.Add(Me.Label46)
        Me.TabPage3.Controls.Add(Me.Label32)
        Me.TabPage3.Controls.Add(Me.Label33)
        Me.TabPage3.Controls.Add(Me.Label31)
        Me.TabPage3.Controls.Add(Me.raceComBox)
        Me.TabPage3.Controls.Add(Me.raceOtherNameText)
        Me.TabPage3.Controls.Add(Me.SSTypeComBox)
        Me.TabPage3.Controls.Add(Me.Label44)
        Me.TabPage3.Controls.Add(Me.magicComBox)
        Me.TabPage3.Controls.Add(Me.aspectedComBox)
        Me.TabPage3.Controls.Add(Me.Label50)
        Me.TabPage3.Controls.Add(Me.resourceComBox)
        Me.TabPage3.Controls.Add(Me.otakuCheckBox)
        Me.TabPage3.Controls.Add(Me.Label56)
        Me.TabPage3.Controls.Add(Me.kSkillPts)
        Me.TabPage3.Controls.Add(Me.Label57)
        Me.TabPage3.Controls.Add(Me.lSkillPts)
        Me.TabPage3.Location = New System.Drawing.Point(4, 27)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(706, 478)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Stats!"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(111, 247)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(22, 24)
        Me.TextBox1.TabIndex = 416
        Me.TextBox1.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(3, 304)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 15)
        Me.Label8.TabIndex = 415
        Me.Label8.Text = "Essence Index"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(87, 299)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(41, 24)
        Me.TextBox2.TabIndex = 414
        Me.TextBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(29, 329)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 15)
        Me.Label9.TabIndex = 413
        Me.Label9.Text = "Bio Index"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(87, 325)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(41, 24)
        Me.TextBox3.TabIndex = 412
        Me.TextBox3.TabStop = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(125, 169)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(22, 24)
        Me.TextBox4.TabIndex = 411
        Me.TextBox4.TabStop = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(125, 143)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(22, 24)
        Me.TextBox5.TabIndex = 410
        Me.TextBox5.TabStop = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(125, 117)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(22, 24)
        Me.TextBox11.TabIndex = 409
        Me.TextBox11.TabStop = False
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(125, 91)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(22, 24)
        Me.TextBox12.TabIndex = 408
        Me.TextBox12.TabStop = False
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(125, 65)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(22, 24)
        Me.TextBox13.TabIndex = 407
        Me.TextBox13.TabStop = False
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(125, 39)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(0, 3, 1, 1)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(22, 24)
        Me.TextBox14.TabIndex = 406
        Me.TextBox14.TabStop = False
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(87, 169)
        Me.NumericUpDown4.Margin = New System.Windows.Forms.Padding(1)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.ReadOnly = True
        Me.NumericUpDown4.Size = New System.Drawing.Size(36, 24)
        Me.NumericUpDown4.TabIndex = 383
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(87, 143)
        Me.NumericUpDown5.Margin = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.ReadOnly = True
        Me.NumericUpDown5.Size = New System.Drawing.Size(36, 24)
        Me.NumericUpDown5.TabIndex = 382
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(87, 117)
        Me.NumericUpDown6.Margin = New System.Windows.Forms.Padding(3, 1, 1, 0)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.ReadOnly = True
        Me.NumericUpDown6.Size = New System.Drawing.Size(36, 24)
        Me.NumericUpDown6.TabIndex = 381
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Location = New System.Drawing.Point(87, 91)
        Me.NumericUpDown7.Margin = New System.Windows.Forms.Padding(2, 1, 1, 0)
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.ReadOnly = True
        Me.NumericUpDown7.Size = New System.Drawing.Size(36, 24)
        Me.NumericUpDown7.TabIndex = 380
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Location = New System.Drawing.Point(87, 65)
        Me.NumericUpDown8.Margin = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.ReadOnly = True
        Me.NumericUpDown8.Size = New System.Drawing.Size(36, 24)
        Me.NumericUpDown8.TabIndex = 379
        '
        'bodyNat2
        '
        Me.bodyNat2.Location = New System.Drawing.Point(87, 39)
        Me.bodyNat2.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.bodyNat2.Name = "bodyNat2"
        Me.bodyNat2.ReadOnly = True
        Me.bodyNat2.Size = New System.Drawing.Size(36, 24)
        Me.bodyNat2.TabIndex = 378
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(149, 169)
        Me.TextBox15.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.ReadOnly = True
        Me.TextBox15.Size = New System.Drawing.Size(22, 24)
        Me.TextBox15.TabIndex = 405
        Me.TextBox15.TabStop = False
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(149, 143)
        Me.TextBox16.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.ReadOnly = True
        Me.TextBox16.Size = New System.Drawing.Size(22, 24)
        Me.TextBox16.TabIndex = 404
        Me.TextBox16.TabStop = False
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(149, 117)
        Me.TextBox17.Margin = New System.Windows.Forms.Padding(1, 1, 2, 1)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.ReadOnly = True
        Me.TextBox17.Size = New System.Drawing.Size(22, 24)
        Me.TextBox17.TabIndex = 403
        Me.TextBox17.TabStop = False
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(149, 91)
        Me.TextBox18.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.ReadOnly = True
        Me.TextBox18.Size = New System.Drawing.Size(22, 24)
        Me.TextBox18.TabIndex = 402
        Me.TextBox18.TabStop = False
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(149, 65)
        Me.TextBox19.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.ReadOnly = True
        Me.TextBox19.Size = New System.Drawing.Size(22, 24)
        Me.TextBox19.TabIndex = 401
        Me.TextBox19.TabStop = False
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(149, 39)
        Me.TextBox20.Margin = New System.Windows.Forms.Padding(1, 3, 3, 1)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.ReadOnly = True
        Me.TextBox20.Size = New System.Drawing.Size(22, 24)
        Me.TextBox20.TabIndex = 400
        Me.TextBox20.TabStop = False
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(87, 247)
        Me.TextBox21.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.ReadOnly = True
        Me.TextBox21.Size = New System.Drawing.Size(22, 24)
        Me.TextBox21.TabIndex = 399
        Me.TextBox21.TabStop = False
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(87, 273)
        Me.TextBox22.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.ReadOnly = True
        Me.TextBox22.Size = New System.Drawing.Size(41, 24)
        Me.TextBox22.TabIndex = 398
        Me.TextBox22.TabStop = False
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(111, 221)
        Me.TextBox23.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.ReadOnly = True
        Me.TextBox23.Size = New System.Drawing.Size(22, 24)
        Me.TextBox23.TabIndex = 397
        Me.TextBox23.TabStop = False
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(111, 195)
        Me.TextBox24.Margin = New System.Windows.Forms.Padding(1)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.ReadOnly = True
        Me.TextBox24.Size = New System.Drawing.Size(22, 24)
        Me.TextBox24.TabIndex = 396
        Me.TextBox24.TabStop = False
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(87, 221)
        Me.TextBox25.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.ReadOnly = True
        Me.TextBox25.Size = New System.Drawing.Size(22, 24)
        Me.TextBox25.TabIndex = 395
        Me.TextBox25.TabStop = False
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(87, 195)
        Me.TextBox26.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ReadOnly = True
        Me.TextBox26.Size = New System.Drawing.Size(22, 24)
        Me.TextBox26.TabIndex = 394
        Me.TextBox26.TabStop = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(8, 223)
        Me.Label27.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(78, 15)
        Me.Label27.TabIndex = 393
        Me.Label27.Text = "Initiative Dice"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(33, 198)
        Me.Label28.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(53, 15)
        Me.Label28.TabIndex = 392
        Me.Label28.Text = "Reaction"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(48, 249)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(38, 15)
        Me.Label29.TabIndex = 391
        Me.Label29.Text = "Magic"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(35, 276)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(50, 15)
        Me.Label30.TabIndex = 390
        Me.Label30.Text = "Essence"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Location = New System.Drawing.Point(28, 172)
        Me.Label62.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(58, 15)
        Me.Label62.TabIndex = 389
        Me.Label62.Text = "Willpower"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Location = New System.Drawing.Point(18, 146)
        Me.Label63.Margin = New System.Windows.Forms.Padding(0, 3, 1, 3)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(68, 15)
        Me.Label63.TabIndex = 388
        Me.Label63.Text = "Intelligence"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Location = New System.Drawing.Point(27, 120)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(59, 15)
        Me.Label64.TabIndex = 387
        Me.Label64.Text = "Charisma"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Location = New System.Drawing.Point(33, 94)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(53, 15)
        Me.Label65.TabIndex = 386
        Me.Label65.Text = "Strength"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.BackColor = System.Drawing.Color.Transparent
        Me.Label88.Location = New System.Drawing.Point(23, 68)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(63, 15)
        Me.Label88.TabIndex = 385
        Me.Label88.Text = "Quickness"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Location = New System.Drawing.Point(52, 42)
        Me.Label97.Margin = New System.Windows.Forms.Padding(3, 3, 2, 3)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(33, 15)
        Me.Label97.TabIndex = 384
        Me.Label97.Text = "Body"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Location = New System.Drawing.Point(300, 290)
        Me.Label113.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(72, 15)
        Me.Label113.TabIndex = 377
        Me.Label113.Text = "Total Karma"
        '
        'totalKarma
        '
        Me.totalKarma.Location = New System.Drawing.Point(390, 286)
        Me.totalKarma.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.totalKarma.Name = "totalKarma"
        Me.totalKarma.ReadOnly = True
        Me.totalKarma.Size = New System.Drawing.Size(22, 24)
        Me.totalKarma.TabIndex = 376
        '
        'goodKarma
        '
        Me.goodKarma.Location = New System.Drawing.Point(390, 260)
        Me.goodKarma.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.goodKarma.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.goodKarma.Name = "goodKarma"
        Me.goodKarma.ReadOnly = True
        Me.goodKarma.Size = New System.Drawing.Size(38, 24)
        Me.goodKarma.TabIndex = 374
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.Color.Transparent
        Me.Label109.Location = New System.Drawing.Point(300, 264)
        Me.Label109.Margin = New System.Windows.Forms.Padding(3, 3, 2, 3)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(74, 15)
        Me.Label109.TabIndex = 375
        Me.Label109.Text = "Good Karma"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(365, 143)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(142, 23)
        Me.Button1.TabIndex = 307
        Me.Button1.Text = "New Skill/Specialization"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(255, 290)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 15)
        Me.Label10.TabIndex = 368
        Me.Label10.Text = "Dice Pools"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(614, 143)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 23)
        Me.Button2.TabIndex = 309
        Me.Button2.Text = "Change Level"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(526, 143)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(85, 23)
        Me.Button3.TabIndex = 308
        Me.Button3.Text = "Remove Skill"
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DataGridView1.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView1.ColumnHeadersHeight = 20
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView1.EnableHeadersVisualStyles = False
        Me.DataGridView1.Location = New System.Drawing.Point(436, 168)
        Me.DataGridView1.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.RowHeadersWidth = 19
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(265, 305)
        Me.DataGridView1.TabIndex = 310
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(453, 24)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(229, 23)
        Me.ComboBox1.Sorted = True
        Me.ComboBox1.TabIndex = 295
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(453, 109)
        Me.ComboBox2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(229, 23)
        Me.ComboBox2.Sorted = True
        Me.ComboBox2.TabIndex = 297
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(453, 67)
        Me.ComboBox3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(229, 23)
        Me.ComboBox3.Sorted = True
        Me.ComboBox3.TabIndex = 296
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(453, 91)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 15)
        Me.Label11.TabIndex = 367
        Me.Label11.Text = "Language Skills"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(453, 49)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 15)
        Me.Label12.TabIndex = 366
        Me.Label12.Text = "Knowlege Skills"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(453, 6)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 15)
        Me.Label13.TabIndex = 365
        Me.Label13.Text = "Active Skills"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(277, 91)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(22, 24)
        Me.TextBox6.TabIndex = 364
        Me.TextBox6.TabStop = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(277, 65)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(22, 24)
        Me.TextBox7.TabIndex = 363
        Me.TextBox7.TabStop = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(277, 39)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(1, 3, 3, 1)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(22, 24)
        Me.TextBox8.TabIndex = 362
        Me.TextBox8.TabStop = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(239, 143)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(3, 1, 1, 2)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(22, 24)
        Me.TextBox9.TabIndex = 361
        Me.TextBox9.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(186, 147)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(50, 15)
        Me.Label14.TabIndex = 360
        Me.Label14.Text = "Combat"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(239, 117)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(22, 24)
        Me.TextBox10.TabIndex = 359
        Me.TextBox10.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(185, 120)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 15)
        Me.Label15.TabIndex = 358
        Me.Label15.Text = "Reaction"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(239, 91)
        Me.NumericUpDown1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.ReadOnly = True
        Me.NumericUpDown1.Size = New System.Drawing.Size(36, 24)
        Me.NumericUpDown1.TabIndex = 306
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(239, 65)
        Me.NumericUpDown2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.ReadOnly = True
        Me.NumericUpDown2.Size = New System.Drawing.Size(36, 24)
        Me.NumericUpDown2.TabIndex = 305
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(239, 39)
        Me.NumericUpDown3.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.ReadOnly = True
        Me.NumericUpDown3.Size = New System.Drawing.Size(36, 24)
        Me.NumericUpDown3.TabIndex = 304
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(219, 20)
        Me.Label16.Margin = New System.Windows.Forms.Padding(1, 3, 1, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(79, 15)
        Me.Label16.TabIndex = 357
        Me.Label16.Text = "Natural/Limit"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(185, 95)
        Me.Label17.Margin = New System.Windows.Forms.Padding(3, 3, 2, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(53, 15)
        Me.Label17.TabIndex = 356
        Me.Label17.Text = "Strength"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(175, 69)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 15)
        Me.Label18.TabIndex = 355
        Me.Label18.Text = "Quickness"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Location = New System.Drawing.Point(204, 43)
        Me.Label19.Margin = New System.Windows.Forms.Padding(3, 3, 2, 3)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(33, 15)
        Me.Label19.TabIndex = 354
        Me.Label19.Text = "Body"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(209, 5)
        Me.Label20.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(102, 15)
        Me.Label20.TabIndex = 353
        Me.Label20.Text = "Animal Attributes"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(338, 336)
        Me.TextBox29.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.ReadOnly = True
        Me.TextBox29.Size = New System.Drawing.Size(22, 24)
        Me.TextBox29.TabIndex = 334
        Me.TextBox29.TabStop = False
        '
        'TextBox30
        '
        Me.TextBox30.Location = New System.Drawing.Point(338, 362)
        Me.TextBox30.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.ReadOnly = True
        Me.TextBox30.Size = New System.Drawing.Size(22, 24)
        Me.TextBox30.TabIndex = 333
        Me.TextBox30.TabStop = False
        '
        'TextBox31
        '
        Me.TextBox31.Location = New System.Drawing.Point(338, 310)
        Me.TextBox31.Margin = New System.Windows.Forms.Padding(2, 3, 1, 2)
        Me.TextBox31.Name = "TextBox31"
        Me.TextBox31.ReadOnly = True
        Me.TextBox31.Size = New System.Drawing.Size(22, 24)
        Me.TextBox31.TabIndex = 332
        Me.TextBox31.TabStop = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(303, 364)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 15)
        Me.Label21.TabIndex = 331
        Me.Label21.Text = "Task"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(288, 339)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(48, 15)
        Me.Label22.TabIndex = 330
        Me.Label22.Text = "Control"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(288, 314)
        Me.Label23.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(50, 15)
        Me.Label23.TabIndex = 329
        Me.Label23.Text = "Decking"
        '
        'TextBox32
        '
        Me.TextBox32.Location = New System.Drawing.Point(254, 361)
        Me.TextBox32.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.ReadOnly = True
        Me.TextBox32.Size = New System.Drawing.Size(22, 24)
        Me.TextBox32.TabIndex = 328
        Me.TextBox32.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(214, 365)
        Me.Label24.Margin = New System.Windows.Forms.Padding(1, 2, 3, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 15)
        Me.Label24.TabIndex = 327
        Me.Label24.Text = "Astral"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New System.Drawing.Point(254, 335)
        Me.TextBox33.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.ReadOnly = True
        Me.TextBox33.Size = New System.Drawing.Size(22, 24)
        Me.TextBox33.TabIndex = 326
        Me.TextBox33.TabStop = False
        '
        'TextBox34
        '
        Me.TextBox34.Location = New System.Drawing.Point(254, 309)
        Me.TextBox34.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.TextBox34.Name = "TextBox34"
        Me.TextBox34.ReadOnly = True
        Me.TextBox34.Size = New System.Drawing.Size(22, 24)
        Me.TextBox34.TabIndex = 325
        Me.TextBox34.TabStop = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(220, 339)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(32, 15)
        Me.Label25.TabIndex = 324
        Me.Label25.Text = "Spell"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(202, 314)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(50, 15)
        Me.Label26.TabIndex = 323
        Me.Label26.Text = "Combat"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.BackColor = System.Drawing.Color.Transparent
        Me.Label99.Location = New System.Drawing.Point(44, 20)
        Me.Label99.Margin = New System.Windows.Forms.Padding(1, 3, 1, 0)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(148, 15)
        Me.Label99.TabIndex = 312
        Me.Label99.Text = "Natural/Augmented/Limit"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.BackColor = System.Drawing.Color.Transparent
        Me.Label100.Location = New System.Drawing.Point(87, 6)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(61, 15)
        Me.Label100.TabIndex = 311
        Me.Label100.Text = "Attributes"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.removeGeas)
        Me.TabPage4.Controls.Add(Me.buyGeasPowerCheckBox)
        Me.TabPage4.Controls.Add(Me.buyGeasaBtn)
        Me.TabPage4.Controls.Add(Me.geasaDataGrid)
        Me.TabPage4.Controls.Add(Me.Label112)
        Me.TabPage4.Controls.Add(Me.initiateGrade)
        Me.TabPage4.Controls.Add(Me.Label111)
        Me.TabPage4.Controls.Add(Me.initiateBtn)
        Me.TabPage4.Controls.Add(Me.changeSpiritForce)
        Me.TabPage4.Controls.Add(Me.removeSpirit)
        Me.TabPage4.Controls.Add(Me.spiritsDataGrid)
        Me.TabPage4.Controls.Add(Me.powersDataGrid)
        Me.TabPage4.Controls.Add(Me.spellsDataGrid)
        Me.TabPage4.Controls.Add(Me.addSpell)
        Me.TabPage4.Controls.Add(Me.addPower)
        Me.TabPage4.Controls.Add(Me.PPtsLabel)
        Me.TabPage4.Controls.Add(Me.PowerPoints)
        Me.TabPage4.Controls.Add(Me.changePowerLevel)
        Me.TabPage4.Controls.Add(Me.removePower)
        Me.TabPage4.Controls.Add(Me.totemsComBox)
        Me.TabPage4.Controls.Add(Me.totemsLabel)
        Me.TabPage4.Controls.Add(Me.changeSpellForce)
        Me.TabPage4.Controls.Add(Me.removeSpell)
        Me.TabPage4.Controls.Add(Me.powersComBox)
        Me.TabPage4.Controls.Add(Me.spiritsComBox)
        Me.TabPage4.Controls.Add(Me.powerslabel)
        Me.TabPage4.Controls.Add(Me.spiritslabel)
        Me.TabPage4.Controls.Add(Me.spellslabel)
        Me.TabPage4.Controls.Add(Me.spellsComBox)
        Me.TabPage4.Controls.Add(Me.irrevers)
        Me.TabPage4.Controls.Add(Me.buySpellPt)
        Me.TabPage4.Controls.Add(Me.SPtsLabel)
        Me.TabPage4.Controls.Add(Me.spellPoints)
        Me.TabPage4.Location = New System.Drawing.Point(4, 27)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(706, 478)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Magic"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'removeGeas
        '
        Me.removeGeas.Location = New System.Drawing.Point(333, 72)
        Me.removeGeas.Name = "removeGeas"
        Me.removeGeas.Size = New System.Drawing.Size(94, 23)
        Me.removeGeas.TabIndex = 300
        Me.removeGeas.Text = "Remove  Geas"
        '
        'buyGeasPowerCheckBox
        '
        Me.buyGeasPowerCheckBox.AutoSize = True
        Me.buyGeasPowerCheckBox.Font = New System.Drawing.Font("Lucida Sans Unicode", 6.1!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buyGeasPowerCheckBox.Location = New System.Drawing.Point(252, 198)
        Me.buyGeasPowerCheckBox.Name = "buyGeasPowerCheckBox"
        Me.buyGeasPowerCheckBox.Size = New System.Drawing.Size(245, 18)
        Me.buyGeasPowerCheckBox.TabIndex = 299
        Me.buyGeasPowerCheckBox.Text = "Use selected geas to buy my next adept power."
        Me.buyGeasPowerCheckBox.UseVisualStyleBackColor = True
        '
        'buyGeasaBtn
        '
        Me.buyGeasaBtn.Location = New System.Drawing.Point(427, 72)
        Me.buyGeasaBtn.Name = "buyGeasaBtn"
        Me.buyGeasaBtn.Size = New System.Drawing.Size(73, 23)
        Me.buyGeasaBtn.TabIndex = 298
        Me.buyGeasaBtn.Text = "Take Geas"
        '
        'geasaDataGrid
        '
        Me.geasaDataGrid.AllowUserToResizeColumns = False
        Me.geasaDataGrid.AllowUserToResizeRows = False
        Me.geasaDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.geasaDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.geasaDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.geasaDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.geasaDataGrid.DefaultCellStyle = DataGridViewCellStyle5
    End Sub

End Class
