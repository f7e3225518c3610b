<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newSkill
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newSkill))
        Me.newSkillLevel = New System.Windows.Forms.NumericUpDown
        Me.Ok1 = New System.Windows.Forms.Button
        Me.Cancle1 = New System.Windows.Forms.Button
        Me.newSkillLAComBox = New System.Windows.Forms.ComboBox
        Me.newSkillTypeComBox = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.newSkillNameTextBox = New System.Windows.Forms.TextBox
        Me.bookTextBox = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        CType(Me.newSkillLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'newSkillLevel
        '
        Me.newSkillLevel.Location = New System.Drawing.Point(299, 18)
        Me.newSkillLevel.Name = "newSkillLevel"
        Me.newSkillLevel.Size = New System.Drawing.Size(41, 24)
        Me.newSkillLevel.TabIndex = 2
        '
        'Ok1
        '
        Me.Ok1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Ok1.Location = New System.Drawing.Point(157, 88)
        Me.Ok1.Name = "Ok1"
        Me.Ok1.Size = New System.Drawing.Size(75, 23)
        Me.Ok1.TabIndex = 5
        Me.Ok1.Text = "OK"
        '
        'Cancle1
        '
        Me.Cancle1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle1.Location = New System.Drawing.Point(236, 88)
        Me.Cancle1.Name = "Cancle1"
        Me.Cancle1.Size = New System.Drawing.Size(75, 23)
        Me.Cancle1.TabIndex = 6
        Me.Cancle1.Text = "Cancel"
        '
        'newSkillLAComBox
        '
        Me.newSkillLAComBox.FormattingEnabled = True
        Me.newSkillLAComBox.Items.AddRange(New Object() {"Body", "Strength", "Quickness", "Intelligence", "Charisma", "Willpower"})
        Me.newSkillLAComBox.Location = New System.Drawing.Point(346, 18)
        Me.newSkillLAComBox.Name = "newSkillLAComBox"
        Me.newSkillLAComBox.Size = New System.Drawing.Size(121, 23)
        Me.newSkillLAComBox.TabIndex = 3
        '
        'newSkillTypeComBox
        '
        Me.newSkillTypeComBox.FormattingEnabled = True
        Me.newSkillTypeComBox.Items.AddRange(New Object() {"Specialization", "Active", "Knowledge", "Language"})
        Me.newSkillTypeComBox.Location = New System.Drawing.Point(183, 18)
        Me.newSkillTypeComBox.Name = "newSkillTypeComBox"
        Me.newSkillTypeComBox.Size = New System.Drawing.Size(110, 23)
        Me.newSkillTypeComBox.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(345, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 15)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "*Linked Attribute:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(298, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 15)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "*Level:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(182, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 15)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "*Type:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "*Name:"
        '
        'newSkillNameTextBox
        '
        Me.newSkillNameTextBox.Location = New System.Drawing.Point(3, 18)
        Me.newSkillNameTextBox.Name = "newSkillNameTextBox"
        Me.newSkillNameTextBox.Size = New System.Drawing.Size(174, 24)
        Me.newSkillNameTextBox.TabIndex = 0
        Me.newSkillNameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(192, 60)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 4
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(183, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 15)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Book.PageNumber:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(162, 110)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 14)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "(Fields with a * are required)"
        '
        'newSkill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 127)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bookTextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.newSkillLevel)
        Me.Controls.Add(Me.Ok1)
        Me.Controls.Add(Me.Cancle1)
        Me.Controls.Add(Me.newSkillLAComBox)
        Me.Controls.Add(Me.newSkillTypeComBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.newSkillNameTextBox)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newSkill"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Skill/Specialization"
        CType(Me.newSkillLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents newSkillLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents Ok1 As System.Windows.Forms.Button
    Friend WithEvents Cancle1 As System.Windows.Forms.Button
    Friend WithEvents newSkillLAComBox As System.Windows.Forms.ComboBox
    Friend WithEvents newSkillTypeComBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents newSkillNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents bookTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
