<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newRace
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newRace))
        Me.Label16 = New System.Windows.Forms.Label
        Me.essence = New System.Windows.Forms.NumericUpDown
        Me.Label15 = New System.Windows.Forms.Label
        Me.cost = New System.Windows.Forms.NumericUpDown
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.raceName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.strLimit = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.quickLimit = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.charLimit = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.intelLimit = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.willLimit = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.bodyLimit = New System.Windows.Forms.NumericUpDown
        Me.cancle = New System.Windows.Forms.Button
        Me.ok = New System.Windows.Forms.Button
        CType(Me.essence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.strLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.quickLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.charLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.intelLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.willLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bodyLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(93, 225)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(55, 14)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "(Optional)"
        '
        'essence
        '
        Me.essence.Location = New System.Drawing.Point(164, 208)
        Me.essence.Name = "essence"
        Me.essence.Size = New System.Drawing.Size(38, 24)
        Me.essence.TabIndex = 38
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(69, 213)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(97, 15)
        Me.Label15.TabIndex = 52
        Me.Label15.Text = "Essence Amount"
        '
        'cost
        '
        Me.cost.Location = New System.Drawing.Point(188, 94)
        Me.cost.Name = "cost"
        Me.cost.Size = New System.Drawing.Size(38, 24)
        Me.cost.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(187, 77)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 15)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "Cost:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(10, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(255, 14)
        Me.Label13.TabIndex = 50
        Me.Label13.Text = "both of these attributes are 11 and 4, respectively.)"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(258, 14)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "Intelligence limit is decreased by 2 - so his limits for"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(-1, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(274, 14)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "(Example:  A Troll's Body limit is increased by 5, and his"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(11, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(244, 15)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "its cost and each of its racial attribute limits."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(3, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(257, 15)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Below, please name your new race and then set"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(48, 77)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(41, 15)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "Name:"
        '
        'raceName
        '
        Me.raceName.Location = New System.Drawing.Point(46, 94)
        Me.raceName.Name = "raceName"
        Me.raceName.Size = New System.Drawing.Size(133, 24)
        Me.raceName.TabIndex = 27
        Me.raceName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 158)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 15)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Strength Limit"
        '
        'strLimit
        '
        Me.strLimit.Location = New System.Drawing.Point(92, 153)
        Me.strLimit.Name = "strLimit"
        Me.strLimit.Size = New System.Drawing.Size(38, 24)
        Me.strLimit.TabIndex = 32
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(-1, 185)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 15)
        Me.Label5.TabIndex = 42
        Me.Label5.Text = "Quickness Limit"
        '
        'quickLimit
        '
        Me.quickLimit.Location = New System.Drawing.Point(92, 180)
        Me.quickLimit.Name = "quickLimit"
        Me.quickLimit.Size = New System.Drawing.Size(38, 24)
        Me.quickLimit.TabIndex = 35
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(139, 130)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 15)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Charisma Limit"
        '
        'charLimit
        '
        Me.charLimit.Location = New System.Drawing.Point(228, 125)
        Me.charLimit.Name = "charLimit"
        Me.charLimit.Size = New System.Drawing.Size(38, 24)
        Me.charLimit.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(130, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 15)
        Me.Label3.TabIndex = 37
        Me.Label3.Text = "Intelligence Limit"
        '
        'intelLimit
        '
        Me.intelLimit.Location = New System.Drawing.Point(228, 153)
        Me.intelLimit.Name = "intelLimit"
        Me.intelLimit.Size = New System.Drawing.Size(38, 24)
        Me.intelLimit.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(140, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 15)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Willpower Limit"
        '
        'willLimit
        '
        Me.willLimit.Location = New System.Drawing.Point(228, 180)
        Me.willLimit.Name = "willLimit"
        Me.willLimit.Size = New System.Drawing.Size(38, 24)
        Me.willLimit.TabIndex = 36
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(29, 130)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 15)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Body Limit"
        '
        'bodyLimit
        '
        Me.bodyLimit.Location = New System.Drawing.Point(92, 125)
        Me.bodyLimit.Name = "bodyLimit"
        Me.bodyLimit.Size = New System.Drawing.Size(38, 24)
        Me.bodyLimit.TabIndex = 29
        '
        'cancle
        '
        Me.cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancle.Location = New System.Drawing.Point(140, 242)
        Me.cancle.Name = "cancle"
        Me.cancle.Size = New System.Drawing.Size(75, 23)
        Me.cancle.TabIndex = 41
        Me.cancle.Text = "Cancle"
        '
        'ok
        '
        Me.ok.Location = New System.Drawing.Point(59, 242)
        Me.ok.Name = "ok"
        Me.ok.Size = New System.Drawing.Size(75, 23)
        Me.ok.TabIndex = 40
        Me.ok.Text = "OK"
        '
        'newRace
        '
        Me.AcceptButton = Me.ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(273, 267)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.essence)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cost)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.raceName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.strLimit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.quickLimit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.charLimit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.intelLimit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.willLimit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.bodyLimit)
        Me.Controls.Add(Me.cancle)
        Me.Controls.Add(Me.ok)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newRace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Race"
        CType(Me.essence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.strLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.quickLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.charLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.intelLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.willLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bodyLimit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents essence As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents raceName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents strLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents quickLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents charLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents intelLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents willLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bodyLimit As System.Windows.Forms.NumericUpDown
    Friend WithEvents cancle As System.Windows.Forms.Button
    Friend WithEvents ok As System.Windows.Forms.Button
End Class
