Partial Class characterUpdater
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(characterUpdater))
        Me.CombatP.Location = New System.Drawing.Point(214, 356)
        Me.CombatP.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.CombatP.Name = "CombatP"
        Me.CombatP.ReadOnly = True
        Me.CombatP.Size = New System.Drawing.Size(22, 20)
        Me.CombatP.TabIndex = 182
        Me.CombatP.TabStop = False
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Location = New System.Drawing.Point(180, 386)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(30, 13)
        Me.Label45.TabIndex = 181
        Me.Label45.Text = "Spell"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Location = New System.Drawing.Point(162, 361)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(43, 13)
        Me.Label46.TabIndex = 180
        Me.Label46.Text = "Combat"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Location = New System.Drawing.Point(169, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(36, 13)
        Me.Label44.TabIndex = 130
        Me.Label44.Text = "Magic"
        '
        'magicComBox
        '
        Me.magicComBox.FormattingEnabled = True
        Me.magicComBox.Items.AddRange(New Object() {"Non-Magical", "Hermetic Mage", "Shaman", "Aspected Magician", "Physical Adept", "Hermetic Adept", "Shamanic Adept", "Aspected Magical Adept"})
        Me.magicComBox.Location = New System.Drawing.Point(163, 22)
        Me.magicComBox.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.magicComBox.Name = "magicComBox"
        Me.magicComBox.Size = New System.Drawing.Size(157, 21)
        Me.magicComBox.TabIndex = 2
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Location = New System.Drawing.Point(8, 294)
        Me.Label40.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(71, 13)
        Me.Label40.TabIndex = 128
        Me.Label40.Text = "Initiative Dice"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Location = New System.Drawing.Point(33, 269)
        Me.Label41.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(50, 13)
        Me.Label41.TabIndex = 127
        Me.Label41.Text = "Reaction"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Location = New System.Drawing.Point(48, 320)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(36, 13)
        Me.Label42.TabIndex = 126
        Me.Label42.Text = "Magic"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Location = New System.Drawing.Point(35, 347)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(48, 13)
        Me.Label43.TabIndex = 125
        Me.Label43.Text = "Essence"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Location = New System.Drawing.Point(28, 243)
        Me.Label34.Margin = New System.Windows.Forms.Padding(3, 3, 1, 2)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(53, 13)
        Me.Label34.TabIndex = 124
        Me.Label34.Text = "Willpower"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Location = New System.Drawing.Point(18, 217)
        Me.Label35.Margin = New System.Windows.Forms.Padding(0, 3, 1, 3)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(61, 13)
        Me.Label35.TabIndex = 123
        Me.Label35.Text = "Intelligence"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Location = New System.Drawing.Point(27, 191)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(50, 13)
        Me.Label36.TabIndex = 122
        Me.Label36.Text = "Charisma"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Location = New System.Drawing.Point(33, 165)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(47, 13)
        Me.Label37.TabIndex = 121
        Me.Label37.Text = "Strength"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Location = New System.Drawing.Point(23, 139)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(57, 13)
        Me.Label38.TabIndex = 120
        Me.Label38.Text = "Quickness"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Location = New System.Drawing.Point(52, 113)
        Me.Label39.Margin = New System.Windows.Forms.Padding(3, 3, 2, 3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(31, 13)
        Me.Label39.TabIndex = 119
        Me.Label39.Text = "Body"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(44, 91)
        Me.Label32.Margin = New System.Windows.Forms.Padding(1, 3, 1, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(126, 13)
        Me.Label32.TabIndex = 116
        Me.Label32.Text = "Natural/Augmented/Limit"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(87, 72)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(51, 13)
        Me.Label33.TabIndex = 115
        Me.Label33.Text = "Attributes"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(20, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(33, 13)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "Race"
        '
        'raceComBox
        '
        Me.raceComBox.FormattingEnabled = True
        Me.raceComBox.Items.AddRange(New Object() {"Human", "Elf", "Ork", "Dwarf", "Troll", "Cyclops", "Fomori", "Giant", "Hobgoblin", "Koborokuru", "Menehune", "Gnome", "Oni", "Wakyambi", "Ogre", "Minotaur", "Satyr", "Night One", "Dryad", "Shapeshifter", "Other"})
        Me.raceComBox.Location = New System.Drawing.Point(20, 22)
        Me.raceComBox.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.raceComBox.Name = "raceComBox"
        Me.raceComBox.Size = New System.Drawing.Size(131, 21)
        Me.raceComBox.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'removeCredstick
        '
        Me.removeCredstick.Location = New System.Drawing.Point(589, 13)
        Me.removeCredstick.Name = "removeCredstick"
        Me.removeCredstick.Size = New System.Drawing.Size(113, 23)
        Me.removeCredstick.TabIndex = 309
        Me.removeCredstick.Text = "Remove Credstick"
        Me.removeCredstick.UseVisualStyleBackColor = True
        '
        'characterUpdater
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 515)
        Me.Controls.Add(Me.saveCharacter)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "characterUpdater"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Update Your Character"
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.WeaponsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cyberDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gearDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        CType(Me.cyberdeckDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.credstickDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.contactsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.vehiclesDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.edgesFlawsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spiritsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.powersDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spellsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bodyNat2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.goodKarma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.geasaDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.skillsDataGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.animalStrNat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.animalQuickNat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.animalBodyNat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.willNat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.intelNat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.charNat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.strNat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.quickNat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bodyNat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
