<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class menuOne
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(menuOne))
        Me.gmConsoleBtn = New System.Windows.Forms.Button
        Me.characterCreatorBtn = New System.Windows.Forms.Button
        Me.aboutBtn = New System.Windows.Forms.Button
        Me.settingsBtn = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'gmConsoleBtn
        '
        Me.gmConsoleBtn.Location = New System.Drawing.Point(22, 17)
        Me.gmConsoleBtn.Name = "gmConsoleBtn"
        Me.gmConsoleBtn.Size = New System.Drawing.Size(114, 23)
        Me.gmConsoleBtn.TabIndex = 1
        Me.gmConsoleBtn.Text = "GM Console"
        Me.gmConsoleBtn.UseVisualStyleBackColor = True
        '
        'characterCreatorBtn
        '
        Me.characterCreatorBtn.Location = New System.Drawing.Point(22, 46)
        Me.characterCreatorBtn.Name = "characterCreatorBtn"
        Me.characterCreatorBtn.Size = New System.Drawing.Size(114, 23)
        Me.characterCreatorBtn.TabIndex = 2
        Me.characterCreatorBtn.Text = "Character Creator"
        Me.characterCreatorBtn.UseVisualStyleBackColor = True
        '
        'aboutBtn
        '
        Me.aboutBtn.Location = New System.Drawing.Point(22, 103)
        Me.aboutBtn.Name = "aboutBtn"
        Me.aboutBtn.Size = New System.Drawing.Size(114, 23)
        Me.aboutBtn.TabIndex = 3
        Me.aboutBtn.Text = "About"
        Me.aboutBtn.UseVisualStyleBackColor = True
        '
        'settingsBtn
        '
        Me.settingsBtn.Location = New System.Drawing.Point(22, 75)
        Me.settingsBtn.Name = "settingsBtn"
        Me.settingsBtn.Size = New System.Drawing.Size(114, 23)
        Me.settingsBtn.TabIndex = 4
        Me.settingsBtn.Text = "Settings"
        Me.settingsBtn.UseVisualStyleBackColor = True
        '
        'menuOne
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(157, 143)
        Me.Controls.Add(Me.settingsBtn)
        Me.Controls.Add(Me.aboutBtn)
        Me.Controls.Add(Me.characterCreatorBtn)
        Me.Controls.Add(Me.gmConsoleBtn)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "menuOne"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Jackpoint"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gmConsoleBtn As System.Windows.Forms.Button
    Friend WithEvents characterCreatorBtn As System.Windows.Forms.Button
    Friend WithEvents aboutBtn As System.Windows.Forms.Button
    Friend WithEvents settingsBtn As System.Windows.Forms.Button

End Class
