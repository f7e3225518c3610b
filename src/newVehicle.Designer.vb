<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newVehicle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newVehicle))
        Me.sig = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.armor = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.body = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.accel = New System.Windows.Forms.NumericUpDown()
        Me.SI = New System.Windows.Forms.NumericUpDown()
        Me.cost = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.bookTextBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.availNumBox = New System.Windows.Forms.NumericUpDown()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Cancle = New System.Windows.Forms.Button()
        Me.OK = New System.Windows.Forms.Button()
        Me.speed = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.concealLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.newVehicleName = New System.Windows.Forms.TextBox()
        Me.autonav = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.pilot = New System.Windows.Forms.NumericUpDown()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.sensor = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cargo = New System.Windows.Forms.NumericUpDown()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.loadrating = New System.Windows.Forms.NumericUpDown()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Type = New System.Windows.Forms.ComboBox()
        Me.handel = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.sig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.armor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.body, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.accel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.speed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.autonav, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pilot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sensor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cargo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.loadrating, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sig
        '
        Me.sig.Location = New System.Drawing.Point(72, 63)
        Me.sig.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.sig.Name = "sig"
        Me.sig.Size = New System.Drawing.Size(43, 24)
        Me.sig.TabIndex = 146
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(69, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 15)
        Me.Label9.TabIndex = 147
        Me.Label9.Text = "*Signature:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(18, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 15)
        Me.Label6.TabIndex = 145
        Me.Label6.Text = "*Armor:"
        '
        'armor
        '
        Me.armor.Location = New System.Drawing.Point(17, 63)
        Me.armor.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.armor.Name = "armor"
        Me.armor.Size = New System.Drawing.Size(42, 24)
        Me.armor.TabIndex = 144
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(356, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 15)
        Me.Label5.TabIndex = 143
        Me.Label5.Text = "*Body:"
        '
        'body
        '
        Me.body.Location = New System.Drawing.Point(358, 18)
        Me.body.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.body.Name = "body"
        Me.body.Size = New System.Drawing.Size(42, 24)
        Me.body.TabIndex = 142
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(271, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 15)
        Me.Label4.TabIndex = 141
        Me.Label4.Text = "*Acceleration:"
        '
        'accel
        '
        Me.accel.Location = New System.Drawing.Point(289, 17)
        Me.accel.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.accel.Name = "accel"
        Me.accel.Size = New System.Drawing.Size(42, 24)
        Me.accel.TabIndex = 140
        '
        'SI
        '
        Me.SI.DecimalPlaces = 2
        Me.SI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SI.Location = New System.Drawing.Point(285, 106)
        Me.SI.Name = "SI"
        Me.SI.Size = New System.Drawing.Size(49, 24)
        Me.SI.TabIndex = 137
        '
        'cost
        '
        Me.cost.Location = New System.Drawing.Point(204, 107)
        Me.cost.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.cost.Name = "cost"
        Me.cost.Size = New System.Drawing.Size(73, 24)
        Me.cost.TabIndex = 136
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(274, 90)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 15)
        Me.Label8.TabIndex = 139
        Me.Label8.Text = "*Street Index:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(203, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 15)
        Me.Label7.TabIndex = 138
        Me.Label7.Text = "*Cost:"
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(120, 153)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 135
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(111, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 15)
        Me.Label11.TabIndex = 134
        Me.Label11.Text = "Book.PageNumber:"
        '
        'availNumBox
        '
        Me.availNumBox.Location = New System.Drawing.Point(229, 153)
        Me.availNumBox.Name = "availNumBox"
        Me.availNumBox.Size = New System.Drawing.Size(42, 24)
        Me.availNumBox.TabIndex = 132
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(226, 137)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 15)
        Me.Label12.TabIndex = 133
        Me.Label12.Text = "*Avail:"
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.Location = New System.Drawing.Point(201, 183)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(75, 23)
        Me.Cancle.TabIndex = 131
        Me.Cancle.Text = "Cancle"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(120, 183)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 130
        Me.OK.Text = "OK"
        '
        'speed
        '
        Me.speed.Location = New System.Drawing.Point(226, 17)
        Me.speed.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.speed.Name = "speed"
        Me.speed.Size = New System.Drawing.Size(43, 24)
        Me.speed.TabIndex = 123
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(155, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(63, 15)
        Me.Label10.TabIndex = 128
        Me.Label10.Text = "*Handling:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(155, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 15)
        Me.Label3.TabIndex = 127
        Me.Label3.Text = "Rating:"
        '
        'concealLabel
        '
        Me.concealLabel.AutoSize = True
        Me.concealLabel.Location = New System.Drawing.Point(222, 1)
        Me.concealLabel.Name = "concealLabel"
        Me.concealLabel.Size = New System.Drawing.Size(47, 15)
        Me.concealLabel.TabIndex = 126
        Me.concealLabel.Text = "*Speed:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "*Name:"
        '
        'newVehicleName
        '
        Me.newVehicleName.Location = New System.Drawing.Point(3, 18)
        Me.newVehicleName.Name = "newVehicleName"
        Me.newVehicleName.Size = New System.Drawing.Size(149, 24)
        Me.newVehicleName.TabIndex = 122
        Me.newVehicleName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'autonav
        '
        Me.autonav.Location = New System.Drawing.Point(137, 63)
        Me.autonav.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.autonav.Name = "autonav"
        Me.autonav.Size = New System.Drawing.Size(43, 24)
        Me.autonav.TabIndex = 148
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(134, 45)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(56, 15)
        Me.Label13.TabIndex = 149
        Me.Label13.Text = "AutoNav:"
        '
        'pilot
        '
        Me.pilot.Location = New System.Drawing.Point(195, 63)
        Me.pilot.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.pilot.Name = "pilot"
        Me.pilot.Size = New System.Drawing.Size(43, 24)
        Me.pilot.TabIndex = 150
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(192, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 15)
        Me.Label14.TabIndex = 151
        Me.Label14.Text = "Pilot:"
        '
        'sensor
        '
        Me.sensor.Location = New System.Drawing.Point(244, 63)
        Me.sensor.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.sensor.Name = "sensor"
        Me.sensor.Size = New System.Drawing.Size(43, 24)
        Me.sensor.TabIndex = 152
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(241, 45)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(47, 15)
        Me.Label15.TabIndex = 153
        Me.Label15.Text = "Sensor:"
        '
        'cargo
        '
        Me.cargo.Location = New System.Drawing.Point(293, 63)
        Me.cargo.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.cargo.Name = "cargo"
        Me.cargo.Size = New System.Drawing.Size(43, 24)
        Me.cargo.TabIndex = 154
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(290, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(43, 15)
        Me.Label16.TabIndex = 155
        Me.Label16.Text = "Cargo:"
        '
        'loadrating
        '
        Me.loadrating.Location = New System.Drawing.Point(342, 63)
        Me.loadrating.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.loadrating.Name = "loadrating"
        Me.loadrating.Size = New System.Drawing.Size(43, 24)
        Me.loadrating.TabIndex = 156
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(339, 45)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(36, 15)
        Me.Label17.TabIndex = 157
        Me.Label17.Text = "Load:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(46, 91)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 15)
        Me.Label18.TabIndex = 159
        Me.Label18.Text = "*Type:"
        '
        'Type
        '
        Me.Type.FormattingEnabled = True
        Me.Type.Items.AddRange(New Object() {"Aircraft", "Bike", "Car", "Drone", "Truck", "Watercraft"})
        Me.Type.Location = New System.Drawing.Point(46, 107)
        Me.Type.Name = "Type"
        Me.Type.Size = New System.Drawing.Size(149, 23)
        Me.Type.TabIndex = 158
        '
        'handel
        '
        Me.handel.Location = New System.Drawing.Point(158, 18)
        Me.handel.Name = "handel"
        Me.handel.Size = New System.Drawing.Size(60, 24)
        Me.handel.TabIndex = 160
        Me.handel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(126, 205)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 14)
        Me.Label2.TabIndex = 161
        Me.Label2.Text = "(Fields with a * are required)"
        '
        'newVehicle
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 220)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.handel)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Type)
        Me.Controls.Add(Me.loadrating)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cargo)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.sensor)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.pilot)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.autonav)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.sig)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.armor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.body)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.accel)
        Me.Controls.Add(Me.SI)
        Me.Controls.Add(Me.cost)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.bookTextBox)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.availNumBox)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.speed)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.concealLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.newVehicleName)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newVehicle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Vehicle"
        CType(Me.sig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.armor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.body, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.accel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.speed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.autonav, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pilot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sensor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cargo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.loadrating, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sig As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents armor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents body As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents accel As System.Windows.Forms.NumericUpDown
    Friend WithEvents SI As System.Windows.Forms.NumericUpDown
    Friend WithEvents cost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents bookTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents availNumBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Cancle As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents speed As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents concealLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents newVehicleName As System.Windows.Forms.TextBox
    Friend WithEvents autonav As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents pilot As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents sensor As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cargo As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents loadrating As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Type As System.Windows.Forms.ComboBox
    Friend WithEvents handel As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
