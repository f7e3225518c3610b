<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ecuEssence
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ecuEssence))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.newCyberECU = New System.Windows.Forms.NumericUpDown
        Me.newCyberEssence = New System.Windows.Forms.NumericUpDown
        Me.OK = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        CType(Me.newCyberECU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.newCyberEssence, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(222, 15)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "This item has no ECU figure.  Enter the"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(214, 15)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "ECU it takes and its essence cost."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 15)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "ECU"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(132, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 15)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Essence"
        '
        'newCyberECU
        '
        Me.newCyberECU.Location = New System.Drawing.Point(30, 60)
        Me.newCyberECU.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.newCyberECU.Name = "newCyberECU"
        Me.newCyberECU.Size = New System.Drawing.Size(64, 24)
        Me.newCyberECU.TabIndex = 0
        '
        'newCyberEssence
        '
        Me.newCyberEssence.DecimalPlaces = 2
        Me.newCyberEssence.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.newCyberEssence.Location = New System.Drawing.Point(126, 60)
        Me.newCyberEssence.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.newCyberEssence.Name = "newCyberEssence"
        Me.newCyberEssence.Size = New System.Drawing.Size(64, 24)
        Me.newCyberEssence.TabIndex = 1
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(30, 92)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 2
        Me.OK.Text = "OK"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(115, 92)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Cancel"
        '
        'ecuEssence
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(224, 121)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.newCyberECU)
        Me.Controls.Add(Me.newCyberEssence)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Button2)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ecuEssence"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ECU and Essence"
        CType(Me.newCyberECU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.newCyberEssence, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents newCyberECU As System.Windows.Forms.NumericUpDown
    Friend WithEvents newCyberEssence As System.Windows.Forms.NumericUpDown
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
