<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class magicalGroupGenerator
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(magicalGroupGenerator))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.printSS = New System.Windows.Forms.Button
        Me.saveCurrent = New System.Windows.Forms.Button
        Me.openExisting = New System.Windows.Forms.Button
        Me.generate = New System.Windows.Forms.Button
        Me.ssNameLabel = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RadioButton3 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(3, 59)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(607, 293)
        Me.TextBox1.TabIndex = 0
        '
        'printSS
        '
        Me.printSS.Location = New System.Drawing.Point(534, 30)
        Me.printSS.Name = "printSS"
        Me.printSS.Size = New System.Drawing.Size(75, 23)
        Me.printSS.TabIndex = 22
        Me.printSS.Text = "Print"
        Me.printSS.UseVisualStyleBackColor = True
        '
        'saveCurrent
        '
        Me.saveCurrent.Location = New System.Drawing.Point(455, 30)
        Me.saveCurrent.Name = "saveCurrent"
        Me.saveCurrent.Size = New System.Drawing.Size(75, 23)
        Me.saveCurrent.TabIndex = 21
        Me.saveCurrent.Text = "Save"
        Me.saveCurrent.UseVisualStyleBackColor = True
        '
        'openExisting
        '
        Me.openExisting.Location = New System.Drawing.Point(376, 30)
        Me.openExisting.Name = "openExisting"
        Me.openExisting.Size = New System.Drawing.Size(75, 23)
        Me.openExisting.TabIndex = 20
        Me.openExisting.Text = "Open"
        Me.openExisting.UseVisualStyleBackColor = True
        '
        'generate
        '
        Me.generate.Location = New System.Drawing.Point(297, 30)
        Me.generate.Name = "generate"
        Me.generate.Size = New System.Drawing.Size(75, 23)
        Me.generate.TabIndex = 19
        Me.generate.Text = "Generate"
        Me.generate.UseVisualStyleBackColor = True
        '
        'ssNameLabel
        '
        Me.ssNameLabel.AutoSize = True
        Me.ssNameLabel.Location = New System.Drawing.Point(7, 40)
        Me.ssNameLabel.Name = "ssNameLabel"
        Me.ssNameLabel.Size = New System.Drawing.Size(0, 15)
        Me.ssNameLabel.TabIndex = 23
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Location = New System.Drawing.Point(159, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(266, 22)
        Me.Panel1.TabIndex = 24
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(161, 2)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(102, 19)
        Me.RadioButton3.TabIndex = 2
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "Conspiratorial"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(79, 2)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(78, 19)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Dedicated"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(3, 2)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(73, 19)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Initiatory"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'magicalGroupGenerator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(613, 356)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ssNameLabel)
        Me.Controls.Add(Me.printSS)
        Me.Controls.Add(Me.saveCurrent)
        Me.Controls.Add(Me.openExisting)
        Me.Controls.Add(Me.generate)
        Me.Controls.Add(Me.TextBox1)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "magicalGroupGenerator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Magical Group Generator"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents printSS As System.Windows.Forms.Button
    Friend WithEvents saveCurrent As System.Windows.Forms.Button
    Friend WithEvents openExisting As System.Windows.Forms.Button
    Friend WithEvents generate As System.Windows.Forms.Button
    Friend WithEvents ssNameLabel As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
End Class
