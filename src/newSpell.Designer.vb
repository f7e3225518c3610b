<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newSpell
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newSpell))
        Me.newSpellLevel = New System.Windows.Forms.NumericUpDown
        Me.newSpellOtherDLTextBox = New System.Windows.Forms.TextBox
        Me.newSpellDrainLevel = New System.Windows.Forms.ComboBox
        Me.newSpellDrainNum = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.newSpellDuration = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.newSpellTarget = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.newSpellTypeComBox = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Ok1 = New System.Windows.Forms.Button
        Me.Cancle1 = New System.Windows.Forms.Button
        Me.newSpellType2ComBox = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.newSpellNameTextBox = New System.Windows.Forms.TextBox
        Me.bookTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.newSpellLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'newSpellLevel
        '
        Me.newSpellLevel.Location = New System.Drawing.Point(292, 17)
        Me.newSpellLevel.Name = "newSpellLevel"
        Me.newSpellLevel.Size = New System.Drawing.Size(42, 24)
        Me.newSpellLevel.TabIndex = 31
        '
        'newSpellOtherDLTextBox
        '
        Me.newSpellOtherDLTextBox.Location = New System.Drawing.Point(290, 88)
        Me.newSpellOtherDLTextBox.Name = "newSpellOtherDLTextBox"
        Me.newSpellOtherDLTextBox.Size = New System.Drawing.Size(89, 24)
        Me.newSpellOtherDLTextBox.TabIndex = 37
        Me.newSpellOtherDLTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'newSpellDrainLevel
        '
        Me.newSpellDrainLevel.FormattingEnabled = True
        Me.newSpellDrainLevel.Items.AddRange(New Object() {"(L)", "(M)", "(S)", "(D)", "(DL+1)", "(DL+2)", "(DL+3)", "(DL+4)", "(DL-1)", "(DL-2)", "(DL-3)", "(DL-4)", "Other"})
        Me.newSpellDrainLevel.Location = New System.Drawing.Point(290, 60)
        Me.newSpellDrainLevel.Name = "newSpellDrainLevel"
        Me.newSpellDrainLevel.Size = New System.Drawing.Size(89, 23)
        Me.newSpellDrainLevel.TabIndex = 36
        '
        'newSpellDrainNum
        '
        Me.newSpellDrainNum.FormattingEnabled = True
        Me.newSpellDrainNum.Items.AddRange(New Object() {"+1", "+2", "+3", "+4", "+5", "+6", "+7", "+8", "+9", "+10"})
        Me.newSpellDrainNum.Location = New System.Drawing.Point(221, 60)
        Me.newSpellDrainNum.Name = "newSpellDrainNum"
        Me.newSpellDrainNum.Size = New System.Drawing.Size(63, 23)
        Me.newSpellDrainNum.TabIndex = 35
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(220, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 15)
        Me.Label9.TabIndex = 47
        Me.Label9.Text = "*Drain:"
        '
        'newSpellDuration
        '
        Me.newSpellDuration.FormattingEnabled = True
        Me.newSpellDuration.Items.AddRange(New Object() {"Sustained", "Instant", "Permanent"})
        Me.newSpellDuration.Location = New System.Drawing.Point(105, 60)
        Me.newSpellDuration.Name = "newSpellDuration"
        Me.newSpellDuration.Size = New System.Drawing.Size(110, 23)
        Me.newSpellDuration.TabIndex = 34
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(104, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 15)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "*Duration:"
        '
        'newSpellTarget
        '
        Me.newSpellTarget.Location = New System.Drawing.Point(336, 17)
        Me.newSpellTarget.Name = "newSpellTarget"
        Me.newSpellTarget.Size = New System.Drawing.Size(70, 24)
        Me.newSpellTarget.TabIndex = 32
        Me.newSpellTarget.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(336, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 15)
        Me.Label7.TabIndex = 45
        Me.Label7.Text = "*Target:"
        '
        'newSpellTypeComBox
        '
        Me.newSpellTypeComBox.FormattingEnabled = True
        Me.newSpellTypeComBox.Items.AddRange(New Object() {"Mana", "Physical"})
        Me.newSpellTypeComBox.Location = New System.Drawing.Point(28, 59)
        Me.newSpellTypeComBox.Name = "newSpellTypeComBox"
        Me.newSpellTypeComBox.Size = New System.Drawing.Size(71, 23)
        Me.newSpellTypeComBox.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(29, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 44
        Me.Label6.Text = "*Type:"
        '
        'Ok1
        '
        Me.Ok1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Ok1.Location = New System.Drawing.Point(129, 131)
        Me.Ok1.Name = "Ok1"
        Me.Ok1.Size = New System.Drawing.Size(75, 23)
        Me.Ok1.TabIndex = 38
        Me.Ok1.Text = "OK"
        '
        'Cancle1
        '
        Me.Cancle1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle1.Location = New System.Drawing.Point(208, 131)
        Me.Cancle1.Name = "Cancle1"
        Me.Cancle1.Size = New System.Drawing.Size(75, 23)
        Me.Cancle1.TabIndex = 39
        Me.Cancle1.Text = "Cancel"
        '
        'newSpellType2ComBox
        '
        Me.newSpellType2ComBox.FormattingEnabled = True
        Me.newSpellType2ComBox.Items.AddRange(New Object() {"Combat", "Health", "Illusion", "Manipulation", "Detection"})
        Me.newSpellType2ComBox.Location = New System.Drawing.Point(180, 18)
        Me.newSpellType2ComBox.Name = "newSpellType2ComBox"
        Me.newSpellType2ComBox.Size = New System.Drawing.Size(110, 23)
        Me.newSpellType2ComBox.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(290, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 15)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "*Force:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(179, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 15)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "*Catagory:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "*Name:"
        '
        'newSpellNameTextBox
        '
        Me.newSpellNameTextBox.Location = New System.Drawing.Point(2, 18)
        Me.newSpellNameTextBox.Name = "newSpellNameTextBox"
        Me.newSpellNameTextBox.Size = New System.Drawing.Size(174, 24)
        Me.newSpellNameTextBox.TabIndex = 29
        Me.newSpellNameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(166, 104)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 71
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(157, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 15)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Book.PageNumber:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(134, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 14)
        Me.Label5.TabIndex = 72
        Me.Label5.Text = "(Fields with a * are required)"
        '
        'newSpell
        '
        Me.AcceptButton = Me.Ok1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(409, 169)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bookTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.newSpellLevel)
        Me.Controls.Add(Me.newSpellOtherDLTextBox)
        Me.Controls.Add(Me.newSpellDrainLevel)
        Me.Controls.Add(Me.newSpellDrainNum)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.newSpellDuration)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.newSpellTarget)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.newSpellTypeComBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Ok1)
        Me.Controls.Add(Me.Cancle1)
        Me.Controls.Add(Me.newSpellType2ComBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.newSpellNameTextBox)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newSpell"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Spell"
        CType(Me.newSpellLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents newSpellLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents newSpellOtherDLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents newSpellDrainLevel As System.Windows.Forms.ComboBox
    Friend WithEvents newSpellDrainNum As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents newSpellDuration As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents newSpellTarget As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents newSpellTypeComBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Ok1 As System.Windows.Forms.Button
    Friend WithEvents Cancle1 As System.Windows.Forms.Button
    Friend WithEvents newSpellType2ComBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents newSpellNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents bookTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
