<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class installIntoCyber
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(installIntoCyber))
        Me.OK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.installComBox = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(76, 54)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 4
        Me.OK.Text = "OK"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 15)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "or will it be inside another piece?"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(228, 15)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Will this cyberware be installed on its own"
        '
        'installComBox
        '
        Me.installComBox.FormattingEnabled = True
        Me.installComBox.Items.AddRange(New Object() {"It's on its Own", "Foot, Cyber-Obvious, Right", "Foot, Cyber-Obvious, Left", "Foot, Cyber-Synthetic, Right", "Foot, Cyber-Synthetic, Left", "Hand, Cyber-Obvious, Right", "Hand, Cyber-Obvious, Left", "Hand, Cyber-Synthetic, Right", "Hand, Cyber-Synthetic, Left", "Lower Arm, Cyber-Obvious, Right", "Lower Arm, Cyber-Obvious, Left", "Lower Arm, Cyber-Synthetic, Right", "Lower Arm, Cyber-Synthetic, Left", "Lower Leg, Cyber-Obvious, Right", "Lower Leg, Cyber-Obvious, Left", "Lower Leg, Cyber-Synthetic, Right", "Lower Leg, Cyber-Synthetic, Left", "Full Arm, Cyber-Obvious, Right", "Full Arm, Cyber-Obvious, Left", "Full Arm, Cyber-Synthetic, Right", "Full Arm, Cyber-Synthetic, Left", "Full Leg, Cyber-Obvious, Right", "Full Leg, Cyber-Obvious, Left", "Full Leg, Cyber-Synthetic, Right", "Full Leg, Cyber-Synthetic, Left", "Kid Stealth Leg, Right", "Kid Stealth Leg, Left", "Skull, Cyber-Obvious", "Skull, Cyber-Synthetic", "Eye, Cyber Replacement - Pair", "Eye, Cyber Replacement - Left", "Eye, Cyber Replacement - Right", "Ear, Cyber Replacement - Pair", "Torso, Cyber-Obvious", "Torso, Cyber-Synthetic"})
        Me.installComBox.Location = New System.Drawing.Point(12, 29)
        Me.installComBox.Name = "installComBox"
        Me.installComBox.Size = New System.Drawing.Size(207, 23)
        Me.installComBox.TabIndex = 3
        '
        'installIntoCyber
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(228, 80)
        Me.ControlBox = False
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.installComBox)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "installIntoCyber"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Where to Install"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents installComBox As System.Windows.Forms.ComboBox
End Class
