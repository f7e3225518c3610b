<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newDeck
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newDeck))
        Me.SI = New System.Windows.Forms.NumericUpDown
        Me.cost = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.bookTextBox = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.availNumBox = New System.Windows.Forms.NumericUpDown
        Me.Label12 = New System.Windows.Forms.Label
        Me.Cancle = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.hardening = New System.Windows.Forms.NumericUpDown
        Me.rating = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.concealLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.newDeckName = New System.Windows.Forms.TextBox
        Me.activeMem = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.storageMem = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.IOSpeed = New System.Windows.Forms.NumericUpDown
        Me.responseIncrease = New System.Windows.Forms.NumericUpDown
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        CType(Me.SI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hardening, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rating, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.activeMem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.storageMem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IOSpeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.responseIncrease, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SI
        '
        Me.SI.DecimalPlaces = 2
        Me.SI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.SI.Location = New System.Drawing.Point(196, 104)
        Me.SI.Name = "SI"
        Me.SI.Size = New System.Drawing.Size(49, 24)
        Me.SI.TabIndex = 110
        '
        'cost
        '
        Me.cost.Location = New System.Drawing.Point(115, 105)
        Me.cost.Maximum = New Decimal(New Integer() {9999999, 0, 0, 0})
        Me.cost.Name = "cost"
        Me.cost.Size = New System.Drawing.Size(73, 24)
        Me.cost.TabIndex = 109
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(185, 89)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 15)
        Me.Label8.TabIndex = 112
        Me.Label8.Text = "*Street Index:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(114, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 15)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "*Cost:"
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(52, 146)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 108
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(43, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 15)
        Me.Label11.TabIndex = 107
        Me.Label11.Text = "Book.PageNumber:"
        '
        'availNumBox
        '
        Me.availNumBox.Location = New System.Drawing.Point(161, 146)
        Me.availNumBox.Name = "availNumBox"
        Me.availNumBox.Size = New System.Drawing.Size(42, 24)
        Me.availNumBox.TabIndex = 105
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(158, 130)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 15)
        Me.Label12.TabIndex = 106
        Me.Label12.Text = "*Avail:"
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.Location = New System.Drawing.Point(133, 176)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(75, 23)
        Me.Cancle.TabIndex = 104
        Me.Cancle.Text = "Cancle"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(52, 176)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 103
        Me.OK.Text = "OK"
        '
        'hardening
        '
        Me.hardening.Location = New System.Drawing.Point(202, 17)
        Me.hardening.Name = "hardening"
        Me.hardening.Size = New System.Drawing.Size(43, 24)
        Me.hardening.TabIndex = 94
        '
        'rating
        '
        Me.rating.Location = New System.Drawing.Point(154, 17)
        Me.rating.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.rating.Name = "rating"
        Me.rating.Size = New System.Drawing.Size(43, 24)
        Me.rating.TabIndex = 95
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(152, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 15)
        Me.Label10.TabIndex = 101
        Me.Label10.Text = "*Rating:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(152, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 15)
        Me.Label3.TabIndex = 99
        Me.Label3.Text = "Rating:"
        '
        'concealLabel
        '
        Me.concealLabel.AutoSize = True
        Me.concealLabel.Location = New System.Drawing.Point(198, 1)
        Me.concealLabel.Name = "concealLabel"
        Me.concealLabel.Size = New System.Drawing.Size(71, 15)
        Me.concealLabel.TabIndex = 98
        Me.concealLabel.Text = "*Hardening:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 96
        Me.Label1.Text = "*Name:"
        '
        'newDeckName
        '
        Me.newDeckName.Location = New System.Drawing.Point(0, 18)
        Me.newDeckName.Name = "newDeckName"
        Me.newDeckName.Size = New System.Drawing.Size(149, 24)
        Me.newDeckName.TabIndex = 93
        Me.newDeckName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'activeMem
        '
        Me.activeMem.Location = New System.Drawing.Point(23, 62)
        Me.activeMem.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.activeMem.Name = "activeMem"
        Me.activeMem.Size = New System.Drawing.Size(54, 24)
        Me.activeMem.TabIndex = 113
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 44)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 15)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "*Active Memory:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(99, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 15)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "*Storage Memory:"
        '
        'storageMem
        '
        Me.storageMem.Location = New System.Drawing.Point(122, 62)
        Me.storageMem.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.storageMem.Name = "storageMem"
        Me.storageMem.Size = New System.Drawing.Size(54, 24)
        Me.storageMem.TabIndex = 115
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(204, 44)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 118
        Me.Label6.Text = "*IO Speed:"
        '
        'IOSpeed
        '
        Me.IOSpeed.Location = New System.Drawing.Point(207, 62)
        Me.IOSpeed.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.IOSpeed.Name = "IOSpeed"
        Me.IOSpeed.Size = New System.Drawing.Size(54, 24)
        Me.IOSpeed.TabIndex = 117
        '
        'responseIncrease
        '
        Me.responseIncrease.Location = New System.Drawing.Point(27, 104)
        Me.responseIncrease.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.responseIncrease.Name = "responseIncrease"
        Me.responseIncrease.Size = New System.Drawing.Size(43, 24)
        Me.responseIncrease.TabIndex = 119
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(0, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(110, 15)
        Me.Label9.TabIndex = 121
        Me.Label9.Text = "Response Increase:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(58, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(144, 14)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "(Fields with a * are required)"
        '
        'newDeck
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 212)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.responseIncrease)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.IOSpeed)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.storageMem)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.activeMem)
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
        Me.Controls.Add(Me.hardening)
        Me.Controls.Add(Me.rating)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.concealLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.newDeckName)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newDeck"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Cyberdeck"
        CType(Me.SI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.availNumBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hardening, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rating, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.activeMem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.storageMem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IOSpeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.responseIncrease, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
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
    Friend WithEvents hardening As System.Windows.Forms.NumericUpDown
    Friend WithEvents rating As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents concealLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents newDeckName As System.Windows.Forms.TextBox
    Friend WithEvents activeMem As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents storageMem As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents IOSpeed As System.Windows.Forms.NumericUpDown
    Friend WithEvents responseIncrease As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
