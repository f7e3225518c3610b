<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class securitySystem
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(securitySystem))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RadioButton10 = New System.Windows.Forms.RadioButton
        Me.RadioButton9 = New System.Windows.Forms.RadioButton
        Me.RadioButton8 = New System.Windows.Forms.RadioButton
        Me.RadioButton7 = New System.Windows.Forms.RadioButton
        Me.RadioButton6 = New System.Windows.Forms.RadioButton
        Me.RadioButton5 = New System.Windows.Forms.RadioButton
        Me.RadioButton4 = New System.Windows.Forms.RadioButton
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.generate = New System.Windows.Forms.Button
        Me.openExisting = New System.Windows.Forms.Button
        Me.saveCurrent = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ssNameLabel = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.printSS = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.RadioButtonRemoteCorp = New System.Windows.Forms.RadioButton
        Me.RadioButtonIndustrialCorp = New System.Windows.Forms.RadioButton
        Me.RadioButtonUrbanCorp = New System.Windows.Forms.RadioButton
        Me.RadioButtonHome = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton10)
        Me.Panel1.Controls.Add(Me.RadioButton9)
        Me.Panel1.Controls.Add(Me.RadioButton8)
        Me.Panel1.Controls.Add(Me.RadioButton7)
        Me.Panel1.Controls.Add(Me.RadioButton6)
        Me.Panel1.Controls.Add(Me.RadioButton5)
        Me.Panel1.Controls.Add(Me.RadioButton4)
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(192, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(353, 24)
        Me.Panel1.TabIndex = 0
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(309, 3)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(39, 19)
        Me.RadioButton10.TabIndex = 9
        Me.RadioButton10.TabStop = True
        Me.RadioButton10.Text = "10"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(275, 3)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton9.TabIndex = 8
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Text = "9"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(241, 3)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton8.TabIndex = 7
        Me.RadioButton8.TabStop = True
        Me.RadioButton8.Text = "8"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(207, 3)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton7.TabIndex = 6
        Me.RadioButton7.TabStop = True
        Me.RadioButton7.Text = "7"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(173, 3)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton6.TabIndex = 5
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "6"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(139, 3)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton5.TabIndex = 4
        Me.RadioButton5.TabStop = True
        Me.RadioButton5.Text = "5"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(105, 3)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton4.TabIndex = 3
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "4"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(71, 3)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(37, 3)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "2"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(32, 19)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'generate
        '
        Me.generate.Location = New System.Drawing.Point(404, 118)
        Me.generate.Name = "generate"
        Me.generate.Size = New System.Drawing.Size(75, 23)
        Me.generate.TabIndex = 10
        Me.generate.Text = "Generate"
        Me.generate.UseVisualStyleBackColor = True
        '
        'openExisting
        '
        Me.openExisting.Location = New System.Drawing.Point(483, 118)
        Me.openExisting.Name = "openExisting"
        Me.openExisting.Size = New System.Drawing.Size(75, 23)
        Me.openExisting.TabIndex = 11
        Me.openExisting.Text = "Open"
        Me.openExisting.UseVisualStyleBackColor = True
        '
        'saveCurrent
        '
        Me.saveCurrent.Location = New System.Drawing.Point(562, 118)
        Me.saveCurrent.Name = "saveCurrent"
        Me.saveCurrent.Size = New System.Drawing.Size(75, 23)
        Me.saveCurrent.TabIndex = 12
        Me.saveCurrent.Text = "Save"
        Me.saveCurrent.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(2, 144)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox2.Size = New System.Drawing.Size(715, 360)
        Me.TextBox2.TabIndex = 14
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ssNameLabel
        '
        Me.ssNameLabel.AutoSize = True
        Me.ssNameLabel.Location = New System.Drawing.Point(5, 125)
        Me.ssNameLabel.Name = "ssNameLabel"
        Me.ssNameLabel.Size = New System.Drawing.Size(0, 15)
        Me.ssNameLabel.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(165, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 15)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Stuffer Shack"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(482, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Ares Megacorp"
        '
        'printSS
        '
        Me.printSS.Location = New System.Drawing.Point(641, 118)
        Me.printSS.Name = "printSS"
        Me.printSS.Size = New System.Drawing.Size(75, 23)
        Me.printSS.TabIndex = 18
        Me.printSS.Text = "Print"
        Me.printSS.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButtonRemoteCorp)
        Me.Panel2.Controls.Add(Me.RadioButtonIndustrialCorp)
        Me.Panel2.Controls.Add(Me.RadioButtonUrbanCorp)
        Me.Panel2.Controls.Add(Me.RadioButtonHome)
        Me.Panel2.Location = New System.Drawing.Point(284, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(178, 71)
        Me.Panel2.TabIndex = 19
        '
        'RadioButtonRemoteCorp
        '
        Me.RadioButtonRemoteCorp.AutoSize = True
        Me.RadioButtonRemoteCorp.Location = New System.Drawing.Point(3, 51)
        Me.RadioButtonRemoteCorp.Name = "RadioButtonRemoteCorp"
        Me.RadioButtonRemoteCorp.Size = New System.Drawing.Size(164, 19)
        Me.RadioButtonRemoteCorp.TabIndex = 4
        Me.RadioButtonRemoteCorp.TabStop = True
        Me.RadioButtonRemoteCorp.Text = "Remote Corporate Setting"
        Me.RadioButtonRemoteCorp.UseVisualStyleBackColor = True
        '
        'RadioButtonIndustrialCorp
        '
        Me.RadioButtonIndustrialCorp.AutoSize = True
        Me.RadioButtonIndustrialCorp.Location = New System.Drawing.Point(3, 35)
        Me.RadioButtonIndustrialCorp.Name = "RadioButtonIndustrialCorp"
        Me.RadioButtonIndustrialCorp.Size = New System.Drawing.Size(174, 19)
        Me.RadioButtonIndustrialCorp.TabIndex = 3
        Me.RadioButtonIndustrialCorp.TabStop = True
        Me.RadioButtonIndustrialCorp.Text = "Industrial Corporate Setting"
        Me.RadioButtonIndustrialCorp.UseVisualStyleBackColor = True
        '
        'RadioButtonUrbanCorp
        '
        Me.RadioButtonUrbanCorp.AutoSize = True
        Me.RadioButtonUrbanCorp.Location = New System.Drawing.Point(3, 19)
        Me.RadioButtonUrbanCorp.Name = "RadioButtonUrbanCorp"
        Me.RadioButtonUrbanCorp.Size = New System.Drawing.Size(156, 19)
        Me.RadioButtonUrbanCorp.TabIndex = 2
        Me.RadioButtonUrbanCorp.TabStop = True
        Me.RadioButtonUrbanCorp.Text = "Urban Corporate Setting"
        Me.RadioButtonUrbanCorp.UseVisualStyleBackColor = True
        '
        'RadioButtonHome
        '
        Me.RadioButtonHome.AutoSize = True
        Me.RadioButtonHome.Location = New System.Drawing.Point(3, 3)
        Me.RadioButtonHome.Name = "RadioButtonHome"
        Me.RadioButtonHome.Size = New System.Drawing.Size(121, 19)
        Me.RadioButtonHome.TabIndex = 1
        Me.RadioButtonHome.TabStop = True
        Me.RadioButtonHome.Text = "Home/Apartment"
        Me.RadioButtonHome.UseVisualStyleBackColor = True
        '
        'securitySystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 507)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.printSS)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ssNameLabel)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.saveCurrent)
        Me.Controls.Add(Me.openExisting)
        Me.Controls.Add(Me.generate)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "securitySystem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Security System Generator"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents generate As System.Windows.Forms.Button
    Friend WithEvents openExisting As System.Windows.Forms.Button
    Friend WithEvents saveCurrent As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ssNameLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents printSS As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButtonIndustrialCorp As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonUrbanCorp As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonHome As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRemoteCorp As System.Windows.Forms.RadioButton
End Class
