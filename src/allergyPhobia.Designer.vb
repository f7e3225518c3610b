<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class allergyPhobia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(allergyPhobia))
        Me.Label2 = New System.Windows.Forms.Label
        Me.severeComBox = New System.Windows.Forms.ComboBox
        Me.commonComBox = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.allergyPhobName = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(82, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 14)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "(All fields required)"
        '
        'severeComBox
        '
        Me.severeComBox.FormattingEnabled = True
        Me.severeComBox.Items.AddRange(New Object() {"Mild", "Moderate", "Severe"})
        Me.severeComBox.Location = New System.Drawing.Point(131, 3)
        Me.severeComBox.Name = "severeComBox"
        Me.severeComBox.Size = New System.Drawing.Size(121, 23)
        Me.severeComBox.TabIndex = 7
        '
        'commonComBox
        '
        Me.commonComBox.FormattingEnabled = True
        Me.commonComBox.Items.AddRange(New Object() {"Uncommon", "Common"})
        Me.commonComBox.Location = New System.Drawing.Point(4, 3)
        Me.commonComBox.Name = "commonComBox"
        Me.commonComBox.Size = New System.Drawing.Size(121, 23)
        Me.commonComBox.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(44, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(172, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "This is an Allergy to/Phobia of:"
        '
        'allergyPhobName
        '
        Me.allergyPhobName.Location = New System.Drawing.Point(39, 44)
        Me.allergyPhobName.Name = "allergyPhobName"
        Me.allergyPhobName.Size = New System.Drawing.Size(181, 24)
        Me.allergyPhobName.TabIndex = 8
        Me.allergyPhobName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(131, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 11
        Me.Button2.Text = "Cancle"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(50, 72)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 9
        Me.OK.Text = "OK"
        '
        'allergyPhobia
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 114)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.severeComBox)
        Me.Controls.Add(Me.commonComBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.allergyPhobName)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.OK)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "allergyPhobia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Allergy/Phobia"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents severeComBox As System.Windows.Forms.ComboBox
    Friend WithEvents commonComBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents allergyPhobName As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
End Class
