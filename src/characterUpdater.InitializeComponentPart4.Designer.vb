Partial Class characterUpdater
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        '
        'geasaDataGrid
        '
        Me.geasaDataGrid.EnableHeadersVisualStyles = False
        Me.geasaDataGrid.Location = New System.Drawing.Point(244, 98)
        Me.geasaDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.geasaDataGrid.MultiSelect = False
        Me.geasaDataGrid.Name = "geasaDataGrid"
        Me.geasaDataGrid.RowHeadersVisible = False
        Me.geasaDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.FormatProvider = CType(New System.Globalization.CultureInfo("en-US"), System.IFormatProvider)
        Me.geasaDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.geasaDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.geasaDataGrid.Size = New System.Drawing.Size(256, 100)
        Me.geasaDataGrid.TabIndex = 297
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(364, 11)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(81, 15)
        Me.Label112.TabIndex = 296
        Me.Label112.Text = "Initiate Grade:"
        '
        'initiateGrade
        '
        Me.initiateGrade.Location = New System.Drawing.Point(445, 6)
        Me.initiateGrade.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.initiateGrade.Name = "initiateGrade"
        Me.initiateGrade.ReadOnly = True
        Me.initiateGrade.Size = New System.Drawing.Size(34, 24)
        Me.initiateGrade.TabIndex = 295
        Me.initiateGrade.TabStop = False
        Me.initiateGrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.Color.Transparent
        Me.Label111.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.Location = New System.Drawing.Point(264, 29)
        Me.Label111.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(69, 14)
        Me.Label111.TabIndex = 294
        Me.Label111.Text = "(irreversible)"
        '
        'initiateBtn
        '
        Me.initiateBtn.Location = New System.Drawing.Point(255, 6)
        Me.initiateBtn.Name = "initiateBtn"
        Me.initiateBtn.Size = New System.Drawing.Size(84, 23)
        Me.initiateBtn.TabIndex = 293
        Me.initiateBtn.Text = "Initiate"
        '
        'changeSpiritForce
        '
        Me.changeSpiritForce.Location = New System.Drawing.Point(607, 208)
        Me.changeSpiritForce.Name = "changeSpiritForce"
        Me.changeSpiritForce.Size = New System.Drawing.Size(93, 23)
        Me.changeSpiritForce.TabIndex = 292
        Me.changeSpiritForce.Text = "Change Force"
        '
        'removeSpirit
        '
        Me.removeSpirit.Location = New System.Drawing.Point(512, 208)
        Me.removeSpirit.Name = "removeSpirit"
        Me.removeSpirit.Size = New System.Drawing.Size(91, 23)
        Me.removeSpirit.TabIndex = 291
        Me.removeSpirit.Text = "Remove Spirit"
        '
        'totemsLabel
        '
        Me.totemsLabel.AutoSize = True
        Me.totemsLabel.BackColor = System.Drawing.Color.Transparent
        Me.totemsLabel.Location = New System.Drawing.Point(5, 4)
        Me.totemsLabel.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.totemsLabel.Name = "totemsLabel"
        Me.totemsLabel.Size = New System.Drawing.Size(48, 15)
        Me.totemsLabel.TabIndex = 284
        Me.totemsLabel.Text = "Totems"
        '
        'changeSpellForce
        '
        Me.changeSpellForce.Location = New System.Drawing.Point(101, 195)
        Me.changeSpellForce.Name = "changeSpellForce"
        Me.changeSpellForce.Size = New System.Drawing.Size(93, 23)
        Me.changeSpellForce.TabIndex = 8
        Me.changeSpellForce.Text = "Change Force"
        '
        'saveCharacter
        '
        Me.saveCharacter.Location = New System.Drawing.Point(596, 4)
        Me.saveCharacter.Name = "saveCharacter"
        Me.saveCharacter.Size = New System.Drawing.Size(99, 23)
        Me.saveCharacter.TabIndex = 290
        Me.saveCharacter.Text = "Save and Print Character"
        '
        'adeptMagic
        '
        Me.adeptMagic.Location = New System.Drawing.Point(111, 318)
        Me.adeptMagic.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.adeptMagic.Name = "adeptMagic"
        Me.adeptMagic.ReadOnly = True
        Me.adeptMagic.Size = New System.Drawing.Size(22, 20)
        Me.adeptMagic.TabIndex = 294
        Me.adeptMagic.TabStop = False
        Me.adeptMagic.Text = "0"
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.Location = New System.Drawing.Point(3, 375)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(77, 13)
        Me.Label110.TabIndex = 293
        Me.Label110.Text = "Essence Index"
        '
        'essIndex
        '
        Me.essIndex.Location = New System.Drawing.Point(87, 370)
        Me.essIndex.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.essIndex.Name = "essIndex"
        Me.essIndex.ReadOnly = True
        Me.essIndex.Size = New System.Drawing.Size(41, 20)
        Me.essIndex.TabIndex = 292
        Me.essIndex.TabStop = False
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(29, 400)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(51, 13)
        Me.Label76.TabIndex = 291
        Me.Label76.Text = "Bio Index"
        '
        'bioIndex
        '
        Me.bioIndex.Location = New System.Drawing.Point(87, 396)
        Me.bioIndex.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.bioIndex.Name = "bioIndex"
        Me.bioIndex.ReadOnly = True
        Me.bioIndex.Size = New System.Drawing.Size(41, 20)
        Me.bioIndex.TabIndex = 286
        Me.bioIndex.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(199, 456)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(97, 17)
        Me.CheckBox1.TabIndex = 295
        Me.CheckBox1.Text = "Availability: ON"
        '
        'raceOtherNameText
        '
        Me.raceOtherNameText.Location = New System.Drawing.Point(20, 48)
        Me.raceOtherNameText.Name = "raceOtherNameText"
        Me.raceOtherNameText.ReadOnly = True
        Me.raceOtherNameText.Size = New System.Drawing.Size(131, 20)
        Me.raceOtherNameText.TabIndex = 290
        Me.raceOtherNameText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.raceOtherNameText.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 456)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(74, 17)
        Me.CheckBox2.TabIndex = 289
        Me.CheckBox2.Text = "Limits: ON"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(312, 456)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(109, 17)
        Me.CheckBox3.TabIndex = 19
        Me.CheckBox3.Text = "Street Index: OFF"
        '
        'otakuCheckBox
        '
        Me.otakuCheckBox.AutoSize = True
        Me.otakuCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.otakuCheckBox.Location = New System.Drawing.Point(354, 88)
        Me.otakuCheckBox.Margin = New System.Windows.Forms.Padding(1, 0, 3, 3)
        Me.otakuCheckBox.Name = "otakuCheckBox"
        Me.otakuCheckBox.Size = New System.Drawing.Size(55, 17)
        Me.otakuCheckBox.TabIndex = 17
        Me.otakuCheckBox.Text = "Otaku"
        Me.otakuCheckBox.UseVisualStyleBackColor = False
        '
        'buyKSkillPt
        '
        Me.buyKSkillPt.Location = New System.Drawing.Point(198, 301)
        Me.buyKSkillPt.Name = "buyKSkillPt"
        Me.buyKSkillPt.Size = New System.Drawing.Size(75, 23)
        Me.buyKSkillPt.TabIndex = 19
        Me.buyKSkillPt.Text = "OK"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.BackColor = System.Drawing.Color.Transparent
        Me.Label77.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label77.Location = New System.Drawing.Point(204, 285)
        Me.Label77.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(69, 14)
        Me.Label77.TabIndex = 283
        Me.Label77.Text = "(irreversible)"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(170, 271)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(133, 13)
        Me.Label75.TabIndex = 281
        Me.Label75.Text = "Buy a Knowlege Skill Point"
        '
        'addNewSkillBtn
        '
        Me.addNewSkillBtn.Location = New System.Drawing.Point(364, 141)
        Me.addNewSkillBtn.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.addNewSkillBtn.Name = "addNewSkillBtn"
        Me.addNewSkillBtn.Size = New System.Drawing.Size(142, 23)
        Me.addNewSkillBtn.TabIndex = 21
        Me.addNewSkillBtn.Text = "New Skill/Specialization"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(94, 456)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(93, 17)
        Me.CheckBox4.TabIndex = 18
        Me.CheckBox4.Text = "Spending: ON"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Location = New System.Drawing.Point(215, 337)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(58, 13)
        Me.Label67.TabIndex = 276
        Me.Label67.Text = "Dice Pools"
        '
        'changeLevel
        '
        Me.changeLevel.Location = New System.Drawing.Point(613, 141)
        Me.changeLevel.Name = "changeLevel"
        Me.changeLevel.Size = New System.Drawing.Size(88, 23)
        Me.changeLevel.TabIndex = 23
        Me.changeLevel.Text = "Change Level"
        '
        'removeSkill
        '
        Me.removeSkill.Location = New System.Drawing.Point(525, 141)
        Me.removeSkill.Name = "removeSkill"
        Me.removeSkill.Size = New System.Drawing.Size(85, 23)
        Me.removeSkill.TabIndex = 22
        Me.removeSkill.Text = "Remove Skill"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(345, 301)
        Me.Label61.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(69, 14)
        Me.Label61.TabIndex = 272
        Me.Label61.Text = "(irreversible)"
        '
        'kTolDump
        '
        Me.kTolDump.Location = New System.Drawing.Point(339, 316)
        Me.kTolDump.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.kTolDump.Name = "kTolDump"
        Me.kTolDump.Size = New System.Drawing.Size(75, 23)
        Me.kTolDump.TabIndex = 20
        Me.kTolDump.Text = "OK"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Location = New System.Drawing.Point(341, 287)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(71, 13)
        Me.Label60.TabIndex = 267
        Me.Label60.Text = "To Language"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Location = New System.Drawing.Point(333, 272)
        Me.Label59.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(86, 13)
        Me.Label59.TabIndex = 266
        Me.Label59.Text = "Knowlege Points"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Location = New System.Drawing.Point(331, 257)
        Me.Label58.Margin = New System.Windows.Forms.Padding(3, 3, 0, 2)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(88, 13)
        Me.Label58.TabIndex = 265
        Me.Label58.Text = "Dump Remaining"
        '
        'lSkillPts
        '
        Me.lSkillPts.Location = New System.Drawing.Point(400, 225)
        Me.lSkillPts.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.lSkillPts.Name = "lSkillPts"
        Me.lSkillPts.ReadOnly = True
        Me.lSkillPts.Size = New System.Drawing.Size(31, 20)
        Me.lSkillPts.TabIndex = 264
        Me.lSkillPts.TabStop = False
        Me.lSkillPts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'kSkillPts
        '
        Me.kSkillPts.Location = New System.Drawing.Point(400, 198)
        Me.kSkillPts.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.kSkillPts.Name = "kSkillPts"
        Me.kSkillPts.ReadOnly = True
        Me.kSkillPts.Size = New System.Drawing.Size(31, 20)
        Me.kSkillPts.TabIndex = 263
        Me.kSkillPts.TabStop = False
        Me.kSkillPts.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Location = New System.Drawing.Point(269, 228)
        Me.Label57.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(112, 13)
        Me.Label57.TabIndex = 262
        Me.Label57.Text = "Language Skill Points:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Location = New System.Drawing.Point(270, 201)
        Me.Label56.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(111, 13)
        Me.Label56.TabIndex = 261
        Me.Label56.Text = "Knowlege Skill Points:"
        '
        'skillsDataGrid
        '
        Me.skillsDataGrid.AllowUserToResizeColumns = False
        Me.skillsDataGrid.AllowUserToResizeRows = False
        Me.skillsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.skillsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.skillsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.skillsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.skillsDataGrid.DefaultCellStyle = DataGridViewCellStyle21
        Me.skillsDataGrid.EnableHeadersVisualStyles = False
        Me.skillsDataGrid.Location = New System.Drawing.Point(435, 166)
        Me.skillsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.skillsDataGrid.MultiSelect = False
        Me.skillsDataGrid.Name = "skillsDataGrid"
        Me.skillsDataGrid.ReadOnly = True
        Me.skillsDataGrid.RowHeadersVisible = False
        Me.skillsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.FormatProvider = CType(New System.Globalization.CultureInfo("en-US"), System.IFormatProvider)
        Me.skillsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle22
        Me.skillsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.skillsDataGrid.Size = New System.Drawing.Size(265, 305)
        Me.skillsDataGrid.TabIndex = 24
        '
        'aSkillsComBox
        '
        Me.aSkillsComBox.FormattingEnabled = True
        Me.aSkillsComBox.Location = New System.Drawing.Point(452, 22)
        Me.aSkillsComBox.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.aSkillsComBox.Name = "aSkillsComBox"
        Me.aSkillsComBox.Size = New System.Drawing.Size(229, 21)
        Me.aSkillsComBox.Sorted = True
        Me.aSkillsComBox.TabIndex = 5
        '
        'lSkillscomBox
        '
        Me.lSkillscomBox.FormattingEnabled = True
        Me.lSkillscomBox.Location = New System.Drawing.Point(452, 107)
        Me.lSkillscomBox.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.lSkillscomBox.Name = "lSkillscomBox"
        Me.lSkillscomBox.Size = New System.Drawing.Size(229, 21)
        Me.lSkillscomBox.Sorted = True
        Me.lSkillscomBox.TabIndex = 7
        '
        'kSkillsComBox
        '
        Me.kSkillsComBox.FormattingEnabled = True
        Me.kSkillsComBox.Location = New System.Drawing.Point(452, 65)
        Me.kSkillsComBox.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.kSkillsComBox.Name = "kSkillsComBox"
        Me.kSkillsComBox.Size = New System.Drawing.Size(229, 21)
        Me.kSkillsComBox.Sorted = True
        Me.kSkillsComBox.TabIndex = 6
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Location = New System.Drawing.Point(452, 89)
        Me.Label54.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(82, 13)
        Me.Label54.TabIndex = 252
        Me.Label54.Text = "Language Skills"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Location = New System.Drawing.Point(452, 47)
        Me.Label53.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(81, 13)
        Me.Label53.TabIndex = 251
        Me.Label53.Text = "Knowlege Skills"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Location = New System.Drawing.Point(452, 4)
        Me.Label52.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(64, 13)
        Me.Label52.TabIndex = 250
        Me.Label52.Text = "Active Skills"
        '
        'animalStrLimit
        '
        Me.animalStrLimit.Location = New System.Drawing.Point(277, 162)
        Me.animalStrLimit.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.animalStrLimit.Name = "animalStrLimit"
        Me.animalStrLimit.ReadOnly = True
        Me.animalStrLimit.Size = New System.Drawing.Size(22, 20)
        Me.animalStrLimit.TabIndex = 248
        Me.animalStrLimit.TabStop = False
        '
        'animalQuickLimit
        '
        Me.animalQuickLimit.Location = New System.Drawing.Point(277, 136)
        Me.animalQuickLimit.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.animalQuickLimit.Name = "animalQuickLimit"
        Me.animalQuickLimit.ReadOnly = True
        Me.animalQuickLimit.Size = New System.Drawing.Size(22, 20)
        Me.animalQuickLimit.TabIndex = 247
        Me.animalQuickLimit.TabStop = False
        '
        'animalBodyLimit
        '
        Me.animalBodyLimit.Location = New System.Drawing.Point(277, 110)
        Me.animalBodyLimit.Margin = New System.Windows.Forms.Padding(1, 3, 3, 1)
        Me.animalBodyLimit.Name = "animalBodyLimit"
        Me.animalBodyLimit.ReadOnly = True
        Me.animalBodyLimit.Size = New System.Drawing.Size(22, 20)
        Me.animalBodyLimit.TabIndex = 246
        Me.animalBodyLimit.TabStop = False
        '
        'animalCombatP
        '
        Me.animalCombatP.Location = New System.Drawing.Point(239, 214)
        Me.animalCombatP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 2)
        Me.animalCombatP.Name = "animalCombatP"
        Me.animalCombatP.ReadOnly = True
        Me.animalCombatP.Size = New System.Drawing.Size(22, 20)
        Me.animalCombatP.TabIndex = 245
        Me.animalCombatP.TabStop = False
        '
        'animalLabel7
        '
        Me.animalLabel7.AutoSize = True
        Me.animalLabel7.BackColor = System.Drawing.Color.Transparent
        Me.animalLabel7.Location = New System.Drawing.Point(186, 218)
        Me.animalLabel7.Name = "animalLabel7"
        Me.animalLabel7.Size = New System.Drawing.Size(43, 13)
        Me.animalLabel7.TabIndex = 243
        Me.animalLabel7.Text = "Combat"
        '
        'animalReactNat
        '
        Me.animalReactNat.Location = New System.Drawing.Point(239, 188)
        Me.animalReactNat.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.animalReactNat.Name = "animalReactNat"
        Me.animalReactNat.ReadOnly = True
        Me.animalReactNat.Size = New System.Drawing.Size(22, 20)
        Me.animalReactNat.TabIndex = 242
        Me.animalReactNat.TabStop = False
        '
        'animalLabel6
        '
        Me.animalLabel6.AutoSize = True
        Me.animalLabel6.BackColor = System.Drawing.Color.Transparent
        Me.animalLabel6.Location = New System.Drawing.Point(185, 191)
        Me.animalLabel6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.animalLabel6.Name = "animalLabel6"
        Me.animalLabel6.Size = New System.Drawing.Size(50, 13)
        Me.animalLabel6.TabIndex = 241
        Me.animalLabel6.Text = "Reaction"
        '
        'animalStrNat
        '
        Me.animalStrNat.Location = New System.Drawing.Point(239, 162)
        Me.animalStrNat.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.animalStrNat.Name = "animalStrNat"
        Me.animalStrNat.ReadOnly = True
        Me.animalStrNat.Size = New System.Drawing.Size(36, 20)
        Me.animalStrNat.TabIndex = 16
        '
        'animalQuickNat
        '
        Me.animalQuickNat.Location = New System.Drawing.Point(239, 136)
        Me.animalQuickNat.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.animalQuickNat.Name = "animalQuickNat"
        Me.animalQuickNat.ReadOnly = True
        Me.animalQuickNat.Size = New System.Drawing.Size(36, 20)
        Me.animalQuickNat.TabIndex = 15
        '
        'animalBodyNat
        '
        Me.animalBodyNat.Location = New System.Drawing.Point(239, 110)
        Me.animalBodyNat.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.animalBodyNat.Name = "animalBodyNat"
        Me.animalBodyNat.ReadOnly = True
        Me.animalBodyNat.Size = New System.Drawing.Size(36, 20)
        Me.animalBodyNat.TabIndex = 14
        '
        'animalLabel2
        '
        Me.animalLabel2.AutoSize = True
        Me.animalLabel2.BackColor = System.Drawing.Color.Transparent
        Me.animalLabel2.Location = New System.Drawing.Point(219, 91)
        Me.animalLabel2.Margin = New System.Windows.Forms.Padding(1, 3, 1, 0)
        Me.animalLabel2.Name = "animalLabel2"
        Me.animalLabel2.Size = New System.Drawing.Size(67, 13)
        Me.animalLabel2.TabIndex = 237
        Me.animalLabel2.Text = "Natural/Limit"
        '
        'animalLabel5
        '
        Me.animalLabel5.AutoSize = True
        Me.animalLabel5.BackColor = System.Drawing.Color.Transparent
        Me.animalLabel5.Location = New System.Drawing.Point(185, 166)
        Me.animalLabel5.Margin = New System.Windows.Forms.Padding(3, 3, 2, 2)
        Me.animalLabel5.Name = "animalLabel5"
        Me.animalLabel5.Size = New System.Drawing.Size(47, 13)
        Me.animalLabel5.TabIndex = 236
        Me.animalLabel5.Text = "Strength"
        '
        'animalLabel4
        '
        Me.animalLabel4.AutoSize = True
        Me.animalLabel4.BackColor = System.Drawing.Color.Transparent
        Me.animalLabel4.Location = New System.Drawing.Point(175, 140)
        Me.animalLabel4.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.animalLabel4.Name = "animalLabel4"
        Me.animalLabel4.Size = New System.Drawing.Size(57, 13)
        Me.animalLabel4.TabIndex = 235
        Me.animalLabel4.Text = "Quickness"
        '
        'animalLabel3
        '
        Me.animalLabel3.AutoSize = True
        Me.animalLabel3.BackColor = System.Drawing.Color.Transparent
        Me.animalLabel3.Location = New System.Drawing.Point(204, 114)
        Me.animalLabel3.Margin = New System.Windows.Forms.Padding(3, 3, 2, 3)
        Me.animalLabel3.Name = "animalLabel3"
        Me.animalLabel3.Size = New System.Drawing.Size(31, 13)
        Me.animalLabel3.TabIndex = 234
        Me.animalLabel3.Text = "Body"
        '
        'animalLabel1
        '
        Me.animalLabel1.AutoSize = True
        Me.animalLabel1.BackColor = System.Drawing.Color.Transparent
        Me.animalLabel1.Location = New System.Drawing.Point(209, 72)
        Me.animalLabel1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.animalLabel1.Name = "animalLabel1"
        Me.animalLabel1.Size = New System.Drawing.Size(85, 13)
        Me.animalLabel1.TabIndex = 233
        Me.animalLabel1.Text = "Animal Attributes"
        '
        'SSTypeComBox
        '
        Me.SSTypeComBox.FormattingEnabled = True
        Me.SSTypeComBox.Items.AddRange(New Object() {"Choose...", "Bear", "Eagle", "Fox", "Leopard", "Seal", "Tiger", "Wolf"})
        Me.SSTypeComBox.Location = New System.Drawing.Point(20, 48)
        Me.SSTypeComBox.Name = "SSTypeComBox"
        Me.SSTypeComBox.Size = New System.Drawing.Size(131, 21)
        Me.SSTypeComBox.TabIndex = 1
        '
        'WillAug
        '
        Me.WillAug.Location = New System.Drawing.Point(125, 240)
        Me.WillAug.Margin = New System.Windows.Forms.Padding(1)
        Me.WillAug.Name = "WillAug"
        Me.WillAug.ReadOnly = True
        Me.WillAug.Size = New System.Drawing.Size(22, 20)
        Me.WillAug.TabIndex = 230
        Me.WillAug.TabStop = False
        '
        'IntelAug
        '
        Me.IntelAug.Location = New System.Drawing.Point(125, 214)
        Me.IntelAug.Margin = New System.Windows.Forms.Padding(1)
        Me.IntelAug.Name = "IntelAug"
        Me.IntelAug.ReadOnly = True
        Me.IntelAug.Size = New System.Drawing.Size(22, 20)
        Me.IntelAug.TabIndex = 229
        Me.IntelAug.TabStop = False
        '
        'CharAug
        '
        Me.CharAug.Location = New System.Drawing.Point(125, 188)
        Me.CharAug.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CharAug.Name = "CharAug"
        Me.CharAug.ReadOnly = True
        Me.CharAug.Size = New System.Drawing.Size(22, 20)
        Me.CharAug.TabIndex = 228
        Me.CharAug.TabStop = False
        '
        'StrAug
        '
        Me.StrAug.Location = New System.Drawing.Point(125, 162)
        Me.StrAug.Margin = New System.Windows.Forms.Padding(1)
        Me.StrAug.Name = "StrAug"
        Me.StrAug.ReadOnly = True
        Me.StrAug.Size = New System.Drawing.Size(22, 20)
        Me.StrAug.TabIndex = 227
        Me.StrAug.TabStop = False
        '
        'QuickAug
        '
        Me.QuickAug.Location = New System.Drawing.Point(125, 136)
        Me.QuickAug.Margin = New System.Windows.Forms.Padding(1)
        Me.QuickAug.Name = "QuickAug"
        Me.QuickAug.ReadOnly = True
        Me.QuickAug.Size = New System.Drawing.Size(22, 20)
        Me.QuickAug.TabIndex = 226
        Me.QuickAug.TabStop = False
        '
        'BodAug
        '
        Me.BodAug.Location = New System.Drawing.Point(125, 110)
        Me.BodAug.Margin = New System.Windows.Forms.Padding(0, 3, 1, 1)
        Me.BodAug.Name = "BodAug"
        Me.BodAug.ReadOnly = True
        Me.BodAug.Size = New System.Drawing.Size(22, 20)
        Me.BodAug.TabIndex = 225
        Me.BodAug.TabStop = False
        '
        'aspectedComBox
        '
        Me.aspectedComBox.FormattingEnabled = True
        Me.aspectedComBox.Items.AddRange(New Object() {"Choose...", "Air Elementalist", "Fire Elementalist", "Water  Elementalist", "Earth  Elementalist", "Shamanist", "Hermetic Conjurer", "Shamanic Conjurer", "Hermetic Sorcerer", "Shamanic Sorcerer"})
        Me.aspectedComBox.Location = New System.Drawing.Point(163, 48)
        Me.aspectedComBox.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.aspectedComBox.Name = "aspectedComBox"
        Me.aspectedComBox.Size = New System.Drawing.Size(157, 21)
        Me.aspectedComBox.TabIndex = 3
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Location = New System.Drawing.Point(332, 3)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(38, 13)
        Me.Label50.TabIndex = 223
        Me.Label50.Text = "Nuyen"
        '
        'resourceComBox
        '
        Me.resourceComBox.FormattingEnabled = True
        Me.resourceComBox.Items.AddRange(New Object() {"500", "5000", "20000", "90000", "200000", "400000", "650000", "1000000"})
        Me.resourceComBox.Location = New System.Drawing.Point(332, 22)
        Me.resourceComBox.Name = "resourceComBox"
        Me.resourceComBox.Size = New System.Drawing.Size(100, 21)
        Me.resourceComBox.TabIndex = 4
        '
        'willNat
        '
        Me.willNat.Location = New System.Drawing.Point(87, 240)
        Me.willNat.Margin = New System.Windows.Forms.Padding(1)
        Me.willNat.Name = "willNat"
        Me.willNat.ReadOnly = True
        Me.willNat.Size = New System.Drawing.Size(36, 20)
        Me.willNat.TabIndex = 13
        '
        'intelNat
        '
        Me.intelNat.Location = New System.Drawing.Point(87, 214)
        Me.intelNat.Margin = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.intelNat.Name = "intelNat"
        Me.intelNat.ReadOnly = True
        Me.intelNat.Size = New System.Drawing.Size(36, 20)
        Me.intelNat.TabIndex = 12
        '
        'charNat
        '
        Me.charNat.Location = New System.Drawing.Point(87, 188)
        Me.charNat.Margin = New System.Windows.Forms.Padding(3, 1, 1, 0)
        Me.charNat.Name = "charNat"
        Me.charNat.ReadOnly = True
        Me.charNat.Size = New System.Drawing.Size(36, 20)
        Me.charNat.TabIndex = 11
        '
        'strNat
        '
        Me.strNat.Location = New System.Drawing.Point(87, 162)
        Me.strNat.Margin = New System.Windows.Forms.Padding(2, 1, 1, 0)
        Me.strNat.Name = "strNat"
        Me.strNat.ReadOnly = True
        Me.strNat.Size = New System.Drawing.Size(36, 20)
        Me.strNat.TabIndex = 10
        '
        'quickNat
        '
        Me.quickNat.Location = New System.Drawing.Point(87, 136)
        Me.quickNat.Margin = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.quickNat.Name = "quickNat"
        Me.quickNat.ReadOnly = True
        Me.quickNat.Size = New System.Drawing.Size(36, 20)
        Me.quickNat.TabIndex = 9
        '
        'bodyNat
        '
        Me.bodyNat.Location = New System.Drawing.Point(87, 110)
        Me.bodyNat.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.bodyNat.Name = "bodyNat"
        Me.bodyNat.ReadOnly = True
        Me.bodyNat.Size = New System.Drawing.Size(36, 20)
        Me.bodyNat.TabIndex = 8
        '
        'willLimit
        '
        Me.willLimit.Location = New System.Drawing.Point(149, 240)
        Me.willLimit.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.willLimit.Name = "willLimit"
        Me.willLimit.ReadOnly = True
        Me.willLimit.Size = New System.Drawing.Size(22, 20)
        Me.willLimit.TabIndex = 209
        Me.willLimit.TabStop = False
        '
        'intelLimit
        '
        Me.intelLimit.Location = New System.Drawing.Point(149, 214)
        Me.intelLimit.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.intelLimit.Name = "intelLimit"
        Me.intelLimit.ReadOnly = True
        Me.intelLimit.Size = New System.Drawing.Size(22, 20)
        Me.intelLimit.TabIndex = 208
        Me.intelLimit.TabStop = False
        '
        'charLimit
        '
        Me.charLimit.Location = New System.Drawing.Point(149, 188)
        Me.charLimit.Margin = New System.Windows.Forms.Padding(1, 1, 2, 1)
        Me.charLimit.Name = "charLimit"
        Me.charLimit.ReadOnly = True
        Me.charLimit.Size = New System.Drawing.Size(22, 20)
        Me.charLimit.TabIndex = 207
        Me.charLimit.TabStop = False
        '
        'strLimit
        '
        Me.strLimit.Location = New System.Drawing.Point(149, 162)
        Me.strLimit.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.strLimit.Name = "strLimit"
        Me.strLimit.ReadOnly = True
        Me.strLimit.Size = New System.Drawing.Size(22, 20)
        Me.strLimit.TabIndex = 206
        Me.strLimit.TabStop = False
        '
        'quickLimit
        '
        Me.quickLimit.Location = New System.Drawing.Point(149, 136)
        Me.quickLimit.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.quickLimit.Name = "quickLimit"
        Me.quickLimit.ReadOnly = True
        Me.quickLimit.Size = New System.Drawing.Size(22, 20)
        Me.quickLimit.TabIndex = 205
        Me.quickLimit.TabStop = False
        '
        'bodLimit
        '
        Me.bodLimit.Location = New System.Drawing.Point(149, 110)
        Me.bodLimit.Margin = New System.Windows.Forms.Padding(1, 3, 3, 1)
        Me.bodLimit.Name = "bodLimit"
        Me.bodLimit.ReadOnly = True
        Me.bodLimit.Size = New System.Drawing.Size(22, 20)
        Me.bodLimit.TabIndex = 204
        Me.bodLimit.TabStop = False
        '
        'magic
        '
        Me.magic.Location = New System.Drawing.Point(87, 318)
        Me.magic.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.magic.Name = "magic"
        Me.magic.ReadOnly = True
        Me.magic.Size = New System.Drawing.Size(22, 20)
        Me.magic.TabIndex = 197
        Me.magic.TabStop = False
        '
        'essence
        '
        Me.essence.Location = New System.Drawing.Point(87, 344)
        Me.essence.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.essence.Name = "essence"
        Me.essence.ReadOnly = True
        Me.essence.Size = New System.Drawing.Size(41, 20)
        Me.essence.TabIndex = 196
        Me.essence.TabStop = False
        Me.essence.Text = "6"
        '
        'InitAug
        '
        Me.InitAug.Location = New System.Drawing.Point(111, 292)
        Me.InitAug.Margin = New System.Windows.Forms.Padding(1)
        Me.InitAug.Name = "InitAug"
        Me.InitAug.ReadOnly = True
        Me.InitAug.Size = New System.Drawing.Size(22, 20)
        Me.InitAug.TabIndex = 195
        Me.InitAug.TabStop = False
        '
        'ReactAug
        '
        Me.ReactAug.Location = New System.Drawing.Point(111, 266)
        Me.ReactAug.Margin = New System.Windows.Forms.Padding(1)
        Me.ReactAug.Name = "ReactAug"
        Me.ReactAug.ReadOnly = True
        Me.ReactAug.Size = New System.Drawing.Size(22, 20)
        Me.ReactAug.TabIndex = 194
        Me.ReactAug.TabStop = False
        '
        'InitNat
        '
        Me.InitNat.Location = New System.Drawing.Point(87, 292)
        Me.InitNat.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.InitNat.Name = "InitNat"
        Me.InitNat.ReadOnly = True
        Me.InitNat.Size = New System.Drawing.Size(22, 20)
        Me.InitNat.TabIndex = 193
        Me.InitNat.TabStop = False
        Me.InitNat.Text = "1"
        '
        'ReactNat
        '
        Me.ReactNat.Location = New System.Drawing.Point(87, 266)
        Me.ReactNat.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.ReactNat.Name = "ReactNat"
        Me.ReactNat.ReadOnly = True
        Me.ReactNat.Size = New System.Drawing.Size(22, 20)
        Me.ReactNat.TabIndex = 192
        Me.ReactNat.TabStop = False
        '
        'ControlP
        '
        Me.ControlP.Location = New System.Drawing.Point(298, 383)
        Me.ControlP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.ControlP.Name = "ControlP"
        Me.ControlP.ReadOnly = True
        Me.ControlP.Size = New System.Drawing.Size(22, 20)
        Me.ControlP.TabIndex = 191
        Me.ControlP.TabStop = False
        '
        'TaskP
        '
        Me.TaskP.Location = New System.Drawing.Point(298, 409)
        Me.TaskP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.TaskP.Name = "TaskP"
        Me.TaskP.ReadOnly = True
        Me.TaskP.Size = New System.Drawing.Size(22, 20)
        Me.TaskP.TabIndex = 190
        Me.TaskP.TabStop = False
        '
        'DeckingP
        '
        Me.DeckingP.Location = New System.Drawing.Point(298, 357)
        Me.DeckingP.Margin = New System.Windows.Forms.Padding(2, 3, 1, 2)
        Me.DeckingP.Name = "DeckingP"
        Me.DeckingP.ReadOnly = True
        Me.DeckingP.Size = New System.Drawing.Size(22, 20)
        Me.DeckingP.TabIndex = 189
        Me.DeckingP.TabStop = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Location = New System.Drawing.Point(263, 411)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(31, 13)
        Me.Label47.TabIndex = 188
        Me.Label47.Text = "Task"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Location = New System.Drawing.Point(248, 386)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(40, 13)
        Me.Label48.TabIndex = 187
        Me.Label48.Text = "Control"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Location = New System.Drawing.Point(248, 361)
        Me.Label49.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(47, 13)
        Me.Label49.TabIndex = 186
        Me.Label49.Text = "Decking"
        '
        'AstralP
        '
        Me.AstralP.Location = New System.Drawing.Point(214, 408)
        Me.AstralP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.AstralP.Name = "AstralP"
        Me.AstralP.ReadOnly = True
        Me.AstralP.Size = New System.Drawing.Size(22, 20)
        Me.AstralP.TabIndex = 185
        Me.AstralP.TabStop = False
        '
        'AstralPlabel
        '
        Me.AstralPlabel.AutoSize = True
        Me.AstralPlabel.BackColor = System.Drawing.Color.Transparent
        Me.AstralPlabel.Location = New System.Drawing.Point(174, 412)
        Me.AstralPlabel.Margin = New System.Windows.Forms.Padding(1, 2, 3, 3)
        Me.AstralPlabel.Name = "AstralPlabel"
        Me.AstralPlabel.Size = New System.Drawing.Size(33, 13)
        Me.AstralPlabel.TabIndex = 184
        Me.AstralPlabel.Text = "Astral"
        '
        'SpellP
        '
        Me.SpellP.Location = New System.Drawing.Point(214, 382)
        Me.SpellP.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.SpellP.Name = "SpellP"
        Me.SpellP.ReadOnly = True
        Me.SpellP.Size = New System.Drawing.Size(22, 20)
        Me.SpellP.TabIndex = 183
        Me.SpellP.TabStop = False
    End Sub
End Class
