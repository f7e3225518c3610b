<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newEquipment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newEquipment))
        Me.newGearSI = New System.Windows.Forms.NumericUpDown
        Me.newGearWeight = New System.Windows.Forms.NumericUpDown
        Me.newGearConceal = New System.Windows.Forms.NumericUpDown
        Me.newGearCost = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.newGearMultiRating = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.newGearType = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.concealLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.newGearName = New System.Windows.Forms.TextBox
        Me.Cancle = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.bookTextBox = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.availNumBox = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.newGearRating = New System.Windows.Forms.NumericUpDown
        Me.armorRatingText = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.newGearSI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newGearWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newGearConceal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newGearCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newGearRating, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'newGearSI
        '
        Me.newGearSI.DecimalPlaces = 2
        Me.newGearSI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.newGearSI.Location = New System.Drawing.Point(91, 56)
        Me.newGearSI.Name = "newGearSI"
        Me.newGearSI.Size = New System.Drawing.Size(49, 24)
        Me.newGearSI.TabIndex = 54
        '
        'newGearWeight
        '
        Me.newGearWeight.DecimalPlaces = 2
        Me.newGearWeight.Location = New System.Drawing.Point(264, 16)
        Me.newGearWeight.Name = "newGearWeight"
        Me.newGearWeight.Size = New System.Drawing.Size(49, 24)
        Me.newGearWeight.TabIndex = 51
        '
        'newGearConceal
        '
        Me.newGearConceal.Location = New System.Drawing.Point(160, 16)
        Me.newGearConceal.Name = "newGearConceal"
        Me.newGearConceal.Size = New System.Drawing.Size(43, 24)
        Me.newGearConceal.TabIndex = 48
        '
        'newGearCost
        '
        Me.newGearCost.Location = New System.Drawing.Point(3, 56)
        Me.newGearCost.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.newGearCost.Name = "newGearCost"
        Me.newGearCost.Size = New System.Drawing.Size(73, 24)
        Me.newGearCost.TabIndex = 53
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(209, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 15)
        Me.Label10.TabIndex = 67
        Me.Label10.Text = "*Rating:"
        '
        'newGearMultiRating
        '
        Me.newGearMultiRating.FormattingEnabled = True
        Me.newGearMultiRating.Items.AddRange(New Object() {"No", "Yes"})
        Me.newGearMultiRating.Location = New System.Drawing.Point(131, 116)
        Me.newGearMultiRating.Name = "newGearMultiRating"
        Me.newGearMultiRating.Size = New System.Drawing.Size(56, 23)
        Me.newGearMultiRating.TabIndex = 56
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(94, 98)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 15)
        Me.Label9.TabIndex = 66
        Me.Label9.Text = "multiplied by it's rating?"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(34, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(253, 15)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "*Will this piece of equipment's cost need to be"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(157, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "*Type:"
        '
        'newGearType
        '
        Me.newGearType.FormattingEnabled = True
        Me.newGearType.Items.AddRange(New Object() {"Armor", "Chemistry", "Decking", "Electronics: Communication", "Electronics: Personal", "Electronics: Security", "Electronics: Surveillance", "Magical", "Miscellaneous", "Rigging", "Survival", "Tools"})
        Me.newGearType.Location = New System.Drawing.Point(157, 57)
        Me.newGearType.Name = "newGearType"
        Me.newGearType.Size = New System.Drawing.Size(149, 23)
        Me.newGearType.TabIndex = 55
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(78, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 15)
        Me.Label8.TabIndex = 63
        Me.Label8.Text = "*Street Index:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 15)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "*Cost:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(267, -1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(46, 15)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "Weight:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(211, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 15)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Rating:"
        '
        'concealLabel
        '
        Me.concealLabel.AutoSize = True
        Me.concealLabel.Location = New System.Drawing.Point(156, 0)
        Me.concealLabel.Name = "concealLabel"
        Me.concealLabel.Size = New System.Drawing.Size(53, 15)
        Me.concealLabel.TabIndex = 59
        Me.concealLabel.Text = "Conceal:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "*Name:"
        '
        'newGearName
        '
        Me.newGearName.Location = New System.Drawing.Point(3, 16)
        Me.newGearName.Name = "newGearName"
        Me.newGearName.Size = New System.Drawing.Size(149, 24)
        Me.newGearName.TabIndex = 47
        Me.newGearName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.Location = New System.Drawing.Point(162, 188)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(75, 23)
        Me.Cancle.TabIndex = 58
        Me.Cancle.Text = "Cancel"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(81, 188)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 57
        Me.OK.Text = "OK"
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(83, 160)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 71
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(74, 143)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 15)
        Me.Label11.TabIndex = 70
        Me.Label11.Text = "Book.PageNumber:"
        '
        'availNumBox
        '
        Me.availNumBox.Location = New System.Drawing.Point(192, 160)
        Me.availNumBox.Name = "availNumBox"
        Me.availNumBox.Size = New System.Drawing.Size(42, 24)
        Me.availNumBox.TabIndex = 68
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(189, 144)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 15)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "*Avail:"
        '
        'newGearRating
        '
        Me.newGearRating.Location = New System.Drawing.Point(213, 16)
        Me.newGearRating.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.newGearRating.Name = "newGearRating"
        Me.newGearRating.Size = New System.Drawing.Size(43, 24)
        Me.newGearRating.TabIndex = 49
        '
        'armorRatingText
        '
        Me.armorRatingText.Location = New System.Drawing.Point(208, 16)
        Me.armorRatingText.Name = "armorRatingText"
        Me.armorRatingText.Size = New System.Drawing.Size(51, 24)
        Me.armorRatingText.TabIndex = 73
        Me.armorRatingText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(88, 210)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 14)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "(Fields with a * are required)"
        '
        'newEquipment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(316, 224)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.armorRatingText)
        Me.Controls.Add(Me.bookTextBox)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.availNumBox)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.newGearSI)
        Me.Controls.Add(Me.newGearWeight)
        Me.Controls.Add(Me.newGearConceal)
        Me.Controls.Add(Me.newGearRating)
        Me.Controls.Add(Me.newGearCost)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.newGearMultiRating)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.newGearType)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.concealLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.newGearName)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newEquipment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Equipment"
        CType(Me.newGearSI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newGearWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newGearConceal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newGearCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newGearRating, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents newGearSI As System.Windows.Forms.NumericUpDown
    Friend WithEvents newGearWeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents newGearConceal As System.Windows.Forms.NumericUpDown
    Friend WithEvents newGearCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents newGearMultiRating As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents newGearType As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents concealLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents newGearName As System.Windows.Forms.TextBox
    Friend WithEvents Cancle As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents bookTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents availNumBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents newGearRating As System.Windows.Forms.NumericUpDown
    Friend WithEvents armorRatingText As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
