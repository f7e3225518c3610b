<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newWeapon
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newWeapon))
        Me.newWeaponConceal = New System.Windows.Forms.NumericUpDown
        Me.newWeaponWeight = New System.Windows.Forms.NumericUpDown
        Me.newWeaponSI = New System.Windows.Forms.NumericUpDown
        Me.newWeaponAmmoNum = New System.Windows.Forms.NumericUpDown
        Me.newWeaponReach = New System.Windows.Forms.NumericUpDown
        Me.newWeaponStrMin = New System.Windows.Forms.NumericUpDown
        Me.newWeaponCost = New System.Windows.Forms.NumericUpDown
        Me.newWeaponDamageNum = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.newWeaponRangeNum = New System.Windows.Forms.TextBox
        Me.rangesLabel = New System.Windows.Forms.Label
        Me.ammoLabel = New System.Windows.Forms.Label
        Me.newWeaponAmmoComBox = New System.Windows.Forms.ComboBox
        Me.newWeaponDamageComBox = New System.Windows.Forms.ComboBox
        Me.damageLabel = New System.Windows.Forms.Label
        Me.newWeaponModeComBox = New System.Windows.Forms.ComboBox
        Me.modeLabel = New System.Windows.Forms.Label
        Me.reachLabel = New System.Windows.Forms.Label
        Me.strMinLabel = New System.Windows.Forms.Label
        Me.newWeaponTypeComBox = New System.Windows.Forms.ComboBox
        Me.concealLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.newWeaponName = New System.Windows.Forms.TextBox
        Me.Cancle = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.availNumBox = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.bookTextBox = New System.Windows.Forms.TextBox
        CType(Me.newWeaponConceal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newWeaponWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newWeaponSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newWeaponAmmoNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newWeaponReach, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newWeaponStrMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newWeaponCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newWeaponDamageNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'newWeaponConceal
        '
        Me.newWeaponConceal.Location = New System.Drawing.Point(309, 18)
        Me.newWeaponConceal.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.newWeaponConceal.Name = "newWeaponConceal"
        Me.newWeaponConceal.Size = New System.Drawing.Size(43, 24)
        Me.newWeaponConceal.TabIndex = 38
        '
        'newWeaponWeight
        '
        Me.newWeaponWeight.DecimalPlaces = 2
        Me.newWeaponWeight.Location = New System.Drawing.Point(158, 59)
        Me.newWeaponWeight.Name = "newWeaponWeight"
        Me.newWeaponWeight.Size = New System.Drawing.Size(49, 24)
        Me.newWeaponWeight.TabIndex = 42
        '
        'newWeaponSI
        '
        Me.newWeaponSI.DecimalPlaces = 2
        Me.newWeaponSI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.newWeaponSI.Location = New System.Drawing.Point(296, 59)
        Me.newWeaponSI.Name = "newWeaponSI"
        Me.newWeaponSI.Size = New System.Drawing.Size(49, 24)
        Me.newWeaponSI.TabIndex = 47
        '
        'newWeaponAmmoNum
        '
        Me.newWeaponAmmoNum.Location = New System.Drawing.Point(99, 99)
        Me.newWeaponAmmoNum.Name = "newWeaponAmmoNum"
        Me.newWeaponAmmoNum.Size = New System.Drawing.Size(42, 24)
        Me.newWeaponAmmoNum.TabIndex = 49
        '
        'newWeaponReach
        '
        Me.newWeaponReach.Location = New System.Drawing.Point(240, 99)
        Me.newWeaponReach.Name = "newWeaponReach"
        Me.newWeaponReach.Size = New System.Drawing.Size(42, 24)
        Me.newWeaponReach.TabIndex = 53
        '
        'newWeaponStrMin
        '
        Me.newWeaponStrMin.Location = New System.Drawing.Point(189, 99)
        Me.newWeaponStrMin.Name = "newWeaponStrMin"
        Me.newWeaponStrMin.Size = New System.Drawing.Size(42, 24)
        Me.newWeaponStrMin.TabIndex = 52
        '
        'newWeaponCost
        '
        Me.newWeaponCost.Location = New System.Drawing.Point(210, 59)
        Me.newWeaponCost.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.newWeaponCost.Name = "newWeaponCost"
        Me.newWeaponCost.Size = New System.Drawing.Size(73, 24)
        Me.newWeaponCost.TabIndex = 45
        '
        'newWeaponDamageNum
        '
        Me.newWeaponDamageNum.Location = New System.Drawing.Point(4, 59)
        Me.newWeaponDamageNum.Name = "newWeaponDamageNum"
        Me.newWeaponDamageNum.Size = New System.Drawing.Size(42, 24)
        Me.newWeaponDamageNum.TabIndex = 39
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(282, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 15)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "*Street Index:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(212, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 15)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "*Cost:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(161, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 15)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "Weight:"
        '
        'newWeaponRangeNum
        '
        Me.newWeaponRangeNum.Location = New System.Drawing.Point(90, 59)
        Me.newWeaponRangeNum.Name = "newWeaponRangeNum"
        Me.newWeaponRangeNum.Size = New System.Drawing.Size(65, 24)
        Me.newWeaponRangeNum.TabIndex = 41
        Me.newWeaponRangeNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rangesLabel
        '
        Me.rangesLabel.AutoSize = True
        Me.rangesLabel.Location = New System.Drawing.Point(89, 42)
        Me.rangesLabel.Name = "rangesLabel"
        Me.rangesLabel.Size = New System.Drawing.Size(43, 15)
        Me.rangesLabel.TabIndex = 60
        Me.rangesLabel.Text = "Range:"
        '
        'ammoLabel
        '
        Me.ammoLabel.AutoSize = True
        Me.ammoLabel.Location = New System.Drawing.Point(103, 83)
        Me.ammoLabel.Name = "ammoLabel"
        Me.ammoLabel.Size = New System.Drawing.Size(47, 15)
        Me.ammoLabel.TabIndex = 59
        Me.ammoLabel.Text = "Ammo:"
        '
        'newWeaponAmmoComBox
        '
        Me.newWeaponAmmoComBox.FormattingEnabled = True
        Me.newWeaponAmmoComBox.Items.AddRange(New Object() {"cy", "c", "m", "b"})
        Me.newWeaponAmmoComBox.Location = New System.Drawing.Point(144, 100)
        Me.newWeaponAmmoComBox.Name = "newWeaponAmmoComBox"
        Me.newWeaponAmmoComBox.Size = New System.Drawing.Size(35, 23)
        Me.newWeaponAmmoComBox.TabIndex = 50
        '
        'newWeaponDamageComBox
        '
        Me.newWeaponDamageComBox.FormattingEnabled = True
        Me.newWeaponDamageComBox.Items.AddRange(New Object() {"L", "M", "S", "D"})
        Me.newWeaponDamageComBox.Location = New System.Drawing.Point(48, 60)
        Me.newWeaponDamageComBox.Name = "newWeaponDamageComBox"
        Me.newWeaponDamageComBox.Size = New System.Drawing.Size(35, 23)
        Me.newWeaponDamageComBox.TabIndex = 40
        '
        'damageLabel
        '
        Me.damageLabel.AutoSize = True
        Me.damageLabel.Location = New System.Drawing.Point(6, 43)
        Me.damageLabel.Name = "damageLabel"
        Me.damageLabel.Size = New System.Drawing.Size(54, 15)
        Me.damageLabel.TabIndex = 58
        Me.damageLabel.Text = "Damage:"
        '
        'newWeaponModeComBox
        '
        Me.newWeaponModeComBox.FormattingEnabled = True
        Me.newWeaponModeComBox.Items.AddRange(New Object() {"SS", "SA", "BF", "FA", "SA/BF", "BF/FA", "SA/FA", "SA/BF/FA"})
        Me.newWeaponModeComBox.Location = New System.Drawing.Point(14, 100)
        Me.newWeaponModeComBox.Name = "newWeaponModeComBox"
        Me.newWeaponModeComBox.Size = New System.Drawing.Size(77, 23)
        Me.newWeaponModeComBox.TabIndex = 48
        '
        'modeLabel
        '
        Me.modeLabel.AutoSize = True
        Me.modeLabel.Location = New System.Drawing.Point(14, 84)
        Me.modeLabel.Name = "modeLabel"
        Me.modeLabel.Size = New System.Drawing.Size(39, 15)
        Me.modeLabel.TabIndex = 57
        Me.modeLabel.Text = "Mode:"
        '
        'reachLabel
        '
        Me.reachLabel.AutoSize = True
        Me.reachLabel.Location = New System.Drawing.Point(239, 83)
        Me.reachLabel.Name = "reachLabel"
        Me.reachLabel.Size = New System.Drawing.Size(42, 15)
        Me.reachLabel.TabIndex = 55
        Me.reachLabel.Text = "Reach:"
        '
        'strMinLabel
        '
        Me.strMinLabel.AutoSize = True
        Me.strMinLabel.Location = New System.Drawing.Point(188, 83)
        Me.strMinLabel.Name = "strMinLabel"
        Me.strMinLabel.Size = New System.Drawing.Size(50, 15)
        Me.strMinLabel.TabIndex = 51
        Me.strMinLabel.Text = "Str. Min:"
        '
        'newWeaponTypeComBox
        '
        Me.newWeaponTypeComBox.FormattingEnabled = True
        Me.newWeaponTypeComBox.Items.AddRange(New Object() {"Melee", "Projectile", "Pistol", "Rifle", "Shotgun", "Machine Gun", "Cannon/Launcher", "Explosives", "Accessory", "Miscellaneous"})
        Me.newWeaponTypeComBox.Location = New System.Drawing.Point(184, 18)
        Me.newWeaponTypeComBox.Name = "newWeaponTypeComBox"
        Me.newWeaponTypeComBox.Size = New System.Drawing.Size(121, 23)
        Me.newWeaponTypeComBox.TabIndex = 37
        '
        'concealLabel
        '
        Me.concealLabel.AutoSize = True
        Me.concealLabel.Location = New System.Drawing.Point(308, 1)
        Me.concealLabel.Name = "concealLabel"
        Me.concealLabel.Size = New System.Drawing.Size(53, 15)
        Me.concealLabel.TabIndex = 46
        Me.concealLabel.Text = "Conceal:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(183, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "*Type:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(1, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(46, 15)
        Me.Label5.TabIndex = 43
        Me.Label5.Text = "*Name:"
        '
        'newWeaponName
        '
        Me.newWeaponName.Location = New System.Drawing.Point(2, 18)
        Me.newWeaponName.Name = "newWeaponName"
        Me.newWeaponName.Size = New System.Drawing.Size(174, 24)
        Me.newWeaponName.TabIndex = 35
        Me.newWeaponName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.Location = New System.Drawing.Point(183, 170)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(75, 23)
        Me.Cancle.TabIndex = 56
        Me.Cancle.Text = "Cancel"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(104, 170)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 54
        Me.OK.Text = "OK"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(108, 193)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(144, 14)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "(Fields with a * are required)"
        '
        'availNumBox
        '
        Me.availNumBox.Location = New System.Drawing.Point(292, 99)
        Me.availNumBox.Name = "availNumBox"
        Me.availNumBox.Size = New System.Drawing.Size(42, 24)
        Me.availNumBox.TabIndex = 64
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(289, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.TabIndex = 65
        Me.Label3.Text = "*Avail:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(131, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 15)
        Me.Label4.TabIndex = 66
        Me.Label4.Text = "Book.PageNumber:"
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(140, 143)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 67
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'newWeapon
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 209)
        Me.ControlBox = False
        Me.Controls.Add(Me.bookTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.availNumBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.newWeaponConceal)
        Me.Controls.Add(Me.newWeaponWeight)
        Me.Controls.Add(Me.newWeaponSI)
        Me.Controls.Add(Me.newWeaponAmmoNum)
        Me.Controls.Add(Me.newWeaponReach)
        Me.Controls.Add(Me.newWeaponStrMin)
        Me.Controls.Add(Me.newWeaponCost)
        Me.Controls.Add(Me.newWeaponDamageNum)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.newWeaponRangeNum)
        Me.Controls.Add(Me.rangesLabel)
        Me.Controls.Add(Me.ammoLabel)
        Me.Controls.Add(Me.newWeaponAmmoComBox)
        Me.Controls.Add(Me.newWeaponDamageComBox)
        Me.Controls.Add(Me.damageLabel)
        Me.Controls.Add(Me.newWeaponModeComBox)
        Me.Controls.Add(Me.modeLabel)
        Me.Controls.Add(Me.reachLabel)
        Me.Controls.Add(Me.strMinLabel)
        Me.Controls.Add(Me.newWeaponTypeComBox)
        Me.Controls.Add(Me.concealLabel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.newWeaponName)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newWeapon"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Weapon"
        CType(Me.newWeaponConceal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newWeaponWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newWeaponSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newWeaponAmmoNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newWeaponReach, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newWeaponStrMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newWeaponCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newWeaponDamageNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents newWeaponConceal As System.Windows.Forms.NumericUpDown
    Friend WithEvents newWeaponWeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents newWeaponSI As System.Windows.Forms.NumericUpDown
    Friend WithEvents newWeaponAmmoNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents newWeaponReach As System.Windows.Forms.NumericUpDown
    Friend WithEvents newWeaponStrMin As System.Windows.Forms.NumericUpDown
    Friend WithEvents newWeaponCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents newWeaponDamageNum As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents newWeaponRangeNum As System.Windows.Forms.TextBox
    Friend WithEvents rangesLabel As System.Windows.Forms.Label
    Friend WithEvents ammoLabel As System.Windows.Forms.Label
    Friend WithEvents newWeaponAmmoComBox As System.Windows.Forms.ComboBox
    Friend WithEvents newWeaponDamageComBox As System.Windows.Forms.ComboBox
    Friend WithEvents damageLabel As System.Windows.Forms.Label
    Friend WithEvents newWeaponModeComBox As System.Windows.Forms.ComboBox
    Friend WithEvents modeLabel As System.Windows.Forms.Label
    Friend WithEvents reachLabel As System.Windows.Forms.Label
    Friend WithEvents strMinLabel As System.Windows.Forms.Label
    Friend WithEvents newWeaponTypeComBox As System.Windows.Forms.ComboBox
    Friend WithEvents concealLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents newWeaponName As System.Windows.Forms.TextBox
    Friend WithEvents Cancle As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents availNumBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bookTextBox As System.Windows.Forms.TextBox
End Class
