<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newPower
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newPower))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.newPowerCost = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.newPowerLevelTextBox = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.newPowerNameTextBox = New System.Windows.Forms.TextBox()
        Me.Ok1 = New System.Windows.Forms.Button()
        Me.Cancle1 = New System.Windows.Forms.Button()
        Me.newPowerLSComBox = New System.Windows.Forms.ComboBox()
        Me.bookTextBox = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(277, 15)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "*Is this power level-based or a one time purchase?"
        '
        'newPowerCost
        '
        Me.newPowerCost.Location = New System.Drawing.Point(230, 59)
        Me.newPowerCost.Name = "newPowerCost"
        Me.newPowerCost.Size = New System.Drawing.Size(31, 24)
        Me.newPowerCost.TabIndex = 44
        Me.newPowerCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(231, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 15)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "*Cost:"
        '
        'newPowerLevelTextBox
        '
        Me.newPowerLevelTextBox.Location = New System.Drawing.Point(190, 59)
        Me.newPowerLevelTextBox.Name = "newPowerLevelTextBox"
        Me.newPowerLevelTextBox.Size = New System.Drawing.Size(31, 24)
        Me.newPowerLevelTextBox.TabIndex = 43
        Me.newPowerLevelTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(188, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(42, 15)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "*Level:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 41)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 15)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "*Name:"
        '
        'newPowerNameTextBox
        '
        Me.newPowerNameTextBox.Location = New System.Drawing.Point(8, 59)
        Me.newPowerNameTextBox.Name = "newPowerNameTextBox"
        Me.newPowerNameTextBox.Size = New System.Drawing.Size(174, 24)
        Me.newPowerNameTextBox.TabIndex = 42
        Me.newPowerNameTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Ok1
        '
        Me.Ok1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Ok1.Location = New System.Drawing.Point(61, 131)
        Me.Ok1.Name = "Ok1"
        Me.Ok1.Size = New System.Drawing.Size(75, 23)
        Me.Ok1.TabIndex = 45
        Me.Ok1.Text = "OK"
        '
        'Cancle1
        '
        Me.Cancle1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle1.Location = New System.Drawing.Point(140, 131)
        Me.Cancle1.Name = "Cancle1"
        Me.Cancle1.Size = New System.Drawing.Size(75, 23)
        Me.Cancle1.TabIndex = 46
        Me.Cancle1.Text = "Cancel"
        '
        'newPowerLSComBox
        '
        Me.newPowerLSComBox.FormattingEnabled = True
        Me.newPowerLSComBox.Items.AddRange(New Object() {"Once you buy it you have it.", "You can buy it in multiple levels."})
        Me.newPowerLSComBox.Location = New System.Drawing.Point(30, 18)
        Me.newPowerLSComBox.Name = "newPowerLSComBox"
        Me.newPowerLSComBox.Size = New System.Drawing.Size(200, 23)
        Me.newPowerLSComBox.TabIndex = 41
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(97, 103)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 71
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(88, 86)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 15)
        Me.Label6.TabIndex = 70
        Me.Label6.Text = "Book.PageNumber:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(67, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 14)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "(Fields with a * are required)"
        '
        'newPower
        '
        Me.AcceptButton = Me.Ok1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(275, 167)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bookTextBox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.newPowerCost)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.newPowerLevelTextBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.newPowerNameTextBox)
        Me.Controls.Add(Me.Ok1)
        Me.Controls.Add(Me.Cancle1)
        Me.Controls.Add(Me.newPowerLSComBox)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newPower"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Power"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents newPowerCost As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents newPowerLevelTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents newPowerNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Ok1 As System.Windows.Forms.Button
    Friend WithEvents Cancle1 As System.Windows.Forms.Button
    Friend WithEvents newPowerLSComBox As System.Windows.Forms.ComboBox
    Friend WithEvents bookTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    End Class
