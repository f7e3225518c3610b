<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bioGrade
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(bioGrade))
        Me.bioGradeComBox = New System.Windows.Forms.ComboBox
        Me.OK = New System.Windows.Forms.Button
        Me.cyberGradeComBox = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'bioGradeComBox
        '
        Me.bioGradeComBox.FormattingEnabled = True
        Me.bioGradeComBox.Items.AddRange(New Object() {"Default", "Basic as Cultured", "Used"})
        Me.bioGradeComBox.Location = New System.Drawing.Point(5, 3)
        Me.bioGradeComBox.Name = "bioGradeComBox"
        Me.bioGradeComBox.Size = New System.Drawing.Size(127, 23)
        Me.bioGradeComBox.TabIndex = 5
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(31, 31)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 4
        Me.OK.Text = "OK"
        '
        'cyberGradeComBox
        '
        Me.cyberGradeComBox.FormattingEnabled = True
        Me.cyberGradeComBox.Items.AddRange(New Object() {"Standard", "Alphaware", "Betaware", "Deltaware", "Used Standard", "Used Alphaware", "Used Betaware"})
        Me.cyberGradeComBox.Location = New System.Drawing.Point(5, 3)
        Me.cyberGradeComBox.Name = "cyberGradeComBox"
        Me.cyberGradeComBox.Size = New System.Drawing.Size(127, 23)
        Me.cyberGradeComBox.TabIndex = 3
        '
        'bioGrade
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(138, 57)
        Me.ControlBox = False
        Me.Controls.Add(Me.bioGradeComBox)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.cyberGradeComBox)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "bioGrade"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grade"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bioGradeComBox As System.Windows.Forms.ComboBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents cyberGradeComBox As System.Windows.Forms.ComboBox
End Class
