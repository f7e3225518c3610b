<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newWare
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newWare))
        Me.essCost = New System.Windows.Forms.NumericUpDown
        Me.ECUamount = New System.Windows.Forms.NumericUpDown
        Me.rating = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.concealLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.newCyberName = New System.Windows.Forms.TextBox
        Me.Cancle = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.bookTextBox = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.availNumBox = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.SI = New System.Windows.Forms.NumericUpDown
        Me.cost = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.newWareType = New System.Windows.Forms.ComboBox
        Me.multiRating = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.essCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ECUamount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rating, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'essCost
        '
        Me.essCost.DecimalPlaces = 2
        Me.essCost.Location = New System.Drawing.Point(157, 17)
        Me.essCost.Name = "essCost"
        Me.essCost.Size = New System.Drawing.Size(49, 24)
        Me.essCost.TabIndex = 72
        '
        'ECUamount
        '
        Me.ECUamount.Location = New System.Drawing.Point(246, 17)
        Me.ECUamount.Name = "ECUamount"
        Me.ECUamount.Size = New System.Drawing.Size(43, 24)
        Me.ECUamount.TabIndex = 69
        '
        'rating
        '
        Me.rating.Location = New System.Drawing.Point(52, 99)
        Me.rating.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.rating.Name = "rating"
        Me.rating.Size = New System.Drawing.Size(43, 24)
        Me.rating.TabIndex = 70
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(50, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(44, 15)
        Me.Label10.TabIndex = 76
        Me.Label10.Text = "Rating:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(155, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 15)
        Me.Label6.TabIndex = 75
        Me.Label6.Text = "*Essence Cost:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(50, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 15)
        Me.Label3.TabIndex = 74
        Me.Label3.Text = "Rating:"
        '
        'concealLabel
        '
        Me.concealLabel.AutoSize = True
        Me.concealLabel.Location = New System.Drawing.Point(242, 1)
        Me.concealLabel.Name = "concealLabel"
        Me.concealLabel.Size = New System.Drawing.Size(81, 15)
        Me.concealLabel.TabIndex = 73
        Me.concealLabel.Text = "ECU Capacity:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 71
        Me.Label1.Text = "*Name:"
        '
        'newCyberName
        '
        Me.newCyberName.Location = New System.Drawing.Point(2, 18)
        Me.newCyberName.Name = "newCyberName"
        Me.newCyberName.Size = New System.Drawing.Size(149, 24)
        Me.newCyberName.TabIndex = 68
        Me.newCyberName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.Location = New System.Drawing.Point(161, 189)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(75, 23)
        Me.Cancle.TabIndex = 79
        Me.Cancle.Text = "Cancle"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(80, 189)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 78
        Me.OK.Text = "OK"
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(114, 99)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 83
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(105, 82)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 15)
        Me.Label11.TabIndex = 82
        Me.Label11.Text = "Book.PageNumber:"
        '
        'availNumBox
        '
        Me.availNumBox.Location = New System.Drawing.Point(223, 99)
        Me.availNumBox.Name = "availNumBox"
        Me.availNumBox.Size = New System.Drawing.Size(42, 24)
        Me.availNumBox.TabIndex = 80
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(220, 83)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 15)
        Me.Label12.TabIndex = 81
        Me.Label12.Text = "*Avail:"
        '
        'SI
        '
        Me.SI.DecimalPlaces = 2
        Me.SI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SI.Location = New System.Drawing.Point(245, 57)
        Me.SI.Name = "SI"
        Me.SI.Size = New System.Drawing.Size(49, 24)
        Me.SI.TabIndex = 85
        '
        'cost
        '
        Me.cost.Location = New System.Drawing.Point(158, 57)
        Me.cost.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.cost.Name = "cost"
        Me.cost.Size = New System.Drawing.Size(73, 24)
        Me.cost.TabIndex = 84
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(234, 42)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 15)
        Me.Label8.TabIndex = 87
        Me.Label8.Text = "*Street Index:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(160, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 15)
        Me.Label7.TabIndex = 86
        Me.Label7.Text = "*Cost:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 15)
        Me.Label4.TabIndex = 89
        Me.Label4.Text = "*Type:"
        '
        'newWareType
        '
        Me.newWareType.FormattingEnabled = True
        Me.newWareType.Items.AddRange(New Object() {"Cyberware", "Bioware", "Nanoware"})
        Me.newWareType.Location = New System.Drawing.Point(3, 58)
        Me.newWareType.Name = "newWareType"
        Me.newWareType.Size = New System.Drawing.Size(149, 23)
        Me.newWareType.TabIndex = 88
        '
        'multiRating
        '
        Me.multiRating.FormattingEnabled = True
        Me.multiRating.Items.AddRange(New Object() {"No", "Yes"})
        Me.multiRating.Location = New System.Drawing.Point(129, 160)
        Me.multiRating.Name = "multiRating"
        Me.multiRating.Size = New System.Drawing.Size(56, 23)
        Me.multiRating.TabIndex = 90
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(92, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(136, 15)
        Me.Label9.TabIndex = 92
        Me.Label9.Text = "multiplied by it's rating?"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(56, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(205, 15)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "*Will this cyberware's cost need to be"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(88, 211)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 14)
        Me.Label2.TabIndex = 93
        Me.Label2.Text = "(Fields with a * are required)"
        '
        'newWare
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 225)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.multiRating)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.newWareType)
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
        Me.Controls.Add(Me.essCost)
        Me.Controls.Add(Me.ECUamount)
        Me.Controls.Add(Me.rating)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.concealLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.newCyberName)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newWare"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Cyber/Bio/Nano -ware"
        CType(Me.essCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ECUamount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rating, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents essCost As System.Windows.Forms.NumericUpDown
    Friend WithEvents ECUamount As System.Windows.Forms.NumericUpDown
    Friend WithEvents rating As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents concealLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents newCyberName As System.Windows.Forms.TextBox
    Friend WithEvents Cancle As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents bookTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents availNumBox As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents SI As System.Windows.Forms.NumericUpDown
    Friend WithEvents cost As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents newWareType As System.Windows.Forms.ComboBox
    Friend WithEvents multiRating As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
