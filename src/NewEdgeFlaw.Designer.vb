<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class newEdgeFlaw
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(newEdgeFlaw))
        Me.Cancle = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.newEFTypeComBox = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.newEFRatingComBox = New System.Windows.Forms.ComboBox
        Me.newEFName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.bookTextBox = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Cancle
        '
        Me.Cancle.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancle.Location = New System.Drawing.Point(215, 48)
        Me.Cancle.Name = "Cancle"
        Me.Cancle.Size = New System.Drawing.Size(75, 23)
        Me.Cancle.TabIndex = 29
        Me.Cancle.Text = "Cancle"
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(136, 48)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 27
        Me.OK.Text = "OK"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(198, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 15)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "*Type:"
        '
        'newEFTypeComBox
        '
        Me.newEFTypeComBox.FormattingEnabled = True
        Me.newEFTypeComBox.Items.AddRange(New Object() {"Attributes", "Skills", "Physical", "Mental", "Social", "Magical", "Matrix", "Miscellaneous"})
        Me.newEFTypeComBox.Location = New System.Drawing.Point(199, 19)
        Me.newEFTypeComBox.Name = "newEFTypeComBox"
        Me.newEFTypeComBox.Size = New System.Drawing.Size(121, 23)
        Me.newEFTypeComBox.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(141, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 15)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "*Rating:"
        '
        'newEFRatingComBox
        '
        Me.newEFRatingComBox.FormattingEnabled = True
        Me.newEFRatingComBox.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "-1", "-2", "-3", "-4", "-5", "-6", "-7", "-8", "-9", "-10"})
        Me.newEFRatingComBox.Location = New System.Drawing.Point(142, 19)
        Me.newEFRatingComBox.Name = "newEFRatingComBox"
        Me.newEFRatingComBox.Size = New System.Drawing.Size(51, 23)
        Me.newEFRatingComBox.TabIndex = 25
        '
        'newEFName
        '
        Me.newEFName.Location = New System.Drawing.Point(4, 19)
        Me.newEFName.Name = "newEFName"
        Me.newEFName.Size = New System.Drawing.Size(132, 24)
        Me.newEFName.TabIndex = 23
        Me.newEFName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 15)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "*Name:"
        '
        'bookTextBox
        '
        Me.bookTextBox.Location = New System.Drawing.Point(326, 19)
        Me.bookTextBox.Name = "bookTextBox"
        Me.bookTextBox.Size = New System.Drawing.Size(85, 24)
        Me.bookTextBox.TabIndex = 71
        Me.bookTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(317, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 15)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Book.PageNumber:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(141, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(144, 14)
        Me.Label5.TabIndex = 73
        Me.Label5.Text = "(Fields with a * are required)"
        '
        'newEdgeFlaw
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 84)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.bookTextBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Cancle)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.newEFTypeComBox)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.newEFRatingComBox)
        Me.Controls.Add(Me.newEFName)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "newEdgeFlaw"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Custom Edge/Flaw"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancle As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents newEFTypeComBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents newEFRatingComBox As System.Windows.Forms.ComboBox
    Friend WithEvents newEFName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bookTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
