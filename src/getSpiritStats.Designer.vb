<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class getSpiritStats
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(getSpiritStats))
        Me.Label1 = New System.Windows.Forms.Label
        Me.nameOFSpirit = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.forceOfSpirit = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numberOfServices = New System.Windows.Forms.NumericUpDown
        Me.OK = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.forceOfSpirit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numberOfServices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(95, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Name of Spirit:"
        '
        'nameOFSpirit
        '
        Me.nameOFSpirit.Location = New System.Drawing.Point(120, 6)
        Me.nameOFSpirit.Name = "nameOFSpirit"
        Me.nameOFSpirit.Size = New System.Drawing.Size(140, 24)
        Me.nameOFSpirit.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Force:"
        '
        'forceOfSpirit
        '
        Me.forceOfSpirit.Location = New System.Drawing.Point(120, 36)
        Me.forceOfSpirit.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.forceOfSpirit.Name = "forceOfSpirit"
        Me.forceOfSpirit.Size = New System.Drawing.Size(54, 24)
        Me.forceOfSpirit.TabIndex = 1
        Me.forceOfSpirit.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 15)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Number of Services:"
        '
        'numberOfServices
        '
        Me.numberOfServices.Location = New System.Drawing.Point(120, 66)
        Me.numberOfServices.Name = "numberOfServices"
        Me.numberOfServices.Size = New System.Drawing.Size(54, 24)
        Me.numberOfServices.TabIndex = 2
        '
        'OK
        '
        Me.OK.Enabled = False
        Me.OK.Location = New System.Drawing.Point(52, 98)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 3
        Me.OK.Text = "OK"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(137, 98)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "Cancel"
        '
        'getSpiritStats
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 126)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.nameOFSpirit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.forceOfSpirit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numberOfServices)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Button2)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "getSpiritStats"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Spirit"
        CType(Me.forceOfSpirit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numberOfServices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nameOFSpirit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents forceOfSpirit As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numberOfServices As System.Windows.Forms.NumericUpDown
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
