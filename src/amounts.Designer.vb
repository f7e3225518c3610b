<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class amounts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(amounts))
        Me.rating = New System.Windows.Forms.NumericUpDown
        Me.maxTotal = New System.Windows.Forms.NumericUpDown
        Me.maxRating = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.OK = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.rating, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.maxRating, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rating
        '
        Me.rating.Location = New System.Drawing.Point(91, 71)
        Me.rating.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.rating.Name = "rating"
        Me.rating.Size = New System.Drawing.Size(54, 24)
        Me.rating.TabIndex = 76
        '
        'maxTotal
        '
        Me.maxTotal.Location = New System.Drawing.Point(41, 71)
        Me.maxTotal.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.maxTotal.Name = "maxTotal"
        Me.maxTotal.Size = New System.Drawing.Size(54, 24)
        Me.maxTotal.TabIndex = 75
        '
        'maxRating
        '
        Me.maxRating.Location = New System.Drawing.Point(143, 71)
        Me.maxRating.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.maxRating.Name = "maxRating"
        Me.maxRating.Size = New System.Drawing.Size(54, 24)
        Me.maxRating.TabIndex = 77
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(138, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 15)
        Me.Label8.TabIndex = 86
        Me.Label8.Text = "Mp Amount"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 54)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 15)
        Me.Label7.TabIndex = 85
        Me.Label7.Text = "Number of Ports"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(127, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 15)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "Max. Skill Rating"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 53)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 15)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "Max. Total Mp"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(205, 15)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "amount, body rating of a vehicle, ect."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(216, 15)
        Me.Label2.TabIndex = 81
        Me.Label2.Text = "choose or to specify a rating, force, Mp"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 15)
        Me.Label3.TabIndex = 80
        Me.Label3.Text = "Please enter this number in the box below."
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(84, 99)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(75, 23)
        Me.OK.TabIndex = 78
        Me.OK.Text = "OK"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 3)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(232, 15)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "The item you have chosen requires you to"
        '
        'amounts
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(243, 125)
        Me.ControlBox = False
        Me.Controls.Add(Me.rating)
        Me.Controls.Add(Me.maxTotal)
        Me.Controls.Add(Me.maxRating)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "amounts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Amounts"
        CType(Me.rating, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.maxRating, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rating As System.Windows.Forms.NumericUpDown
    Friend WithEvents maxTotal As System.Windows.Forms.NumericUpDown
    Friend WithEvents maxRating As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
