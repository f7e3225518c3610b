Partial Class characterUpdater
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.FormatProvider = New System.Globalization.CultureInfo("en-US")
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.cyberdeckDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.cyberdeckDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.FormatProvider = New System.Globalization.CultureInfo("en-US")
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.cyberdeckDataGrid.DefaultCellStyle = DataGridViewCellStyle2
        Me.cyberdeckDataGrid.EnableHeadersVisualStyles = False
        Me.cyberdeckDataGrid.Location = New System.Drawing.Point(2, 194)
        Me.cyberdeckDataGrid.MultiSelect = False
        Me.cyberdeckDataGrid.Name = "cyberdeckDataGrid"
        Me.cyberdeckDataGrid.RowHeadersVisible = False
        Me.cyberdeckDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.cyberdeckDataGrid.Size = New System.Drawing.Size(704, 83)
        Me.cyberdeckDataGrid.TabIndex = 311
        Me.cyberdeckDataGrid.Text = "DataGridView1"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(6, 75)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(35, 15)
        Me.Label85.TabIndex = 310
        Me.Label85.Text = "Cars:"
        '
        'addDeck
        '
        Me.addDeck.Location = New System.Drawing.Point(364, 165)
        Me.addDeck.Name = "addDeck"
        Me.addDeck.Size = New System.Drawing.Size(87, 23)
        Me.addDeck.TabIndex = 312
        Me.addDeck.Text = "New Deck"
        '
        'removeDeck
        '
        Me.removeDeck.Location = New System.Drawing.Point(255, 165)
        Me.removeDeck.Name = "removeDeck"
        Me.removeDeck.Size = New System.Drawing.Size(103, 23)
        Me.removeDeck.TabIndex = 313
        Me.removeDeck.Text = "Remove Deck"
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.removeCredstick)
        Me.TabPage7.Controls.Add(Me.Label108)
        Me.TabPage7.Controls.Add(Me.Label51)
        Me.TabPage7.Controls.Add(Me.credstickDataGrid)
        Me.TabPage7.Controls.Add(Me.contactsDataGrid)
        Me.TabPage7.Controls.Add(Me.removeContact)
        Me.TabPage7.Controls.Add(Me.contactsComBox)
        Me.TabPage7.Controls.Add(Me.Label98)
        Me.TabPage7.Controls.Add(Me.Label66)
        Me.TabPage7.Controls.Add(Me.notesTextBox)
        Me.TabPage7.Controls.Add(Me.Label9722)
        Me.TabPage7.Controls.Add(Me.GhoulCheckBox)
        Me.TabPage7.Location = New System.Drawing.Point(4, 27)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(706, 478)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Personal Info 2"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.Color.Transparent
        Me.Label108.Font = New System.Drawing.Font("Lucida Sans Unicode", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.Location = New System.Drawing.Point(229, 222)
        Me.Label108.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(378, 14)
        Me.Label108.TabIndex = 307
        Me.Label108.Text = "(note that whichever stick is selected is the one that funds will be spent from)"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(229, 22)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(67, 15)
        Me.Label51.TabIndex = 306
        Me.Label51.Text = "Credsticks:"
        '
        'credstickDataGrid
        '
        Me.credstickDataGrid.AllowUserToResizeColumns = False
        Me.credstickDataGrid.AllowUserToResizeRows = False
        Me.credstickDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.credstickDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.credstickDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.credstickDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.credstickDataGrid.DefaultCellStyle = DataGridViewCellStyle4
        Me.credstickDataGrid.EnableHeadersVisualStyles = False
        Me.credstickDataGrid.Location = New System.Drawing.Point(230, 39)
        Me.credstickDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.credstickDataGrid.MultiSelect = False
        Me.credstickDataGrid.Name = "credstickDataGrid"
        Me.credstickDataGrid.RowHeadersVisible = False
        Me.credstickDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.credstickDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle5
        Me.credstickDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.credstickDataGrid.Size = New System.Drawing.Size(473, 182)
        Me.credstickDataGrid.TabIndex = 305
        '
        'contactsDataGrid
        '
        Me.contactsDataGrid.AllowUserToResizeColumns = False
        Me.contactsDataGrid.AllowUserToResizeRows = False
        Me.contactsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.contactsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.contactsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.contactsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.contactsDataGrid.DefaultCellStyle = DataGridViewCellStyle7
        Me.contactsDataGrid.EnableHeadersVisualStyles = False
        Me.contactsDataGrid.Location = New System.Drawing.Point(390, 323)
        Me.contactsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.contactsDataGrid.MultiSelect = False
        Me.contactsDataGrid.Name = "contactsDataGrid"
        Me.contactsDataGrid.RowHeadersVisible = False
        Me.contactsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.contactsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.contactsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.contactsDataGrid.Size = New System.Drawing.Size(312, 150)
        Me.contactsDataGrid.TabIndex = 304
        '
        'removeContact
        '
        Me.removeContact.Location = New System.Drawing.Point(390, 297)
        Me.removeContact.Name = "removeContact"
        Me.removeContact.Size = New System.Drawing.Size(150, 23)
        Me.removeContact.TabIndex = 303
        Me.removeContact.Text = "Remove Contact/Enemy"
        '
        'contactsComBox
        '
        Me.contactsComBox.FormattingEnabled = True
        Me.contactsComBox.Items.AddRange(New Object() {"Contact", "Buddy", "Friend for Life", "Enemy, Level 0", "Enemy, Level 1", "Enemy, Level 2", "Enemy, Level 3", "Enemy, Level 4", "Enemy, Level 5", "Enemy, Level 6"})
        Me.contactsComBox.Location = New System.Drawing.Point(483, 265)
        Me.contactsComBox.Name = "contactsComBox"
        Me.contactsComBox.Size = New System.Drawing.Size(121, 23)
        Me.contactsComBox.TabIndex = 302
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(484, 248)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(58, 15)
        Me.Label98.TabIndex = 301
        Me.Label98.Text = "Contacts:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Location = New System.Drawing.Point(4, 6)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(97, 15)
        Me.Label66.TabIndex = 300
        Me.Label66.Text = "Character Notes:"
        '
        'notesTextBox
        '
        Me.notesTextBox.Location = New System.Drawing.Point(3, 23)
        Me.notesTextBox.Multiline = True
        Me.notesTextBox.Name = "notesTextBox"
        Me.notesTextBox.Size = New System.Drawing.Size(220, 449)
        Me.notesTextBox.TabIndex = 299
        '
        'carsComBox
        '
        Me.carsComBox.FormattingEnabled = True
        Me.carsComBox.Location = New System.Drawing.Point(5, 91)
        Me.carsComBox.Name = "carsComBox"
        Me.carsComBox.Size = New System.Drawing.Size(225, 23)
        Me.carsComBox.Sorted = True
        Me.carsComBox.TabIndex = 309
        '
        'removeVehicle
        '
        Me.removeVehicle.Location = New System.Drawing.Point(255, 286)
        Me.removeVehicle.Name = "removeVehicle"
        Me.removeVehicle.Size = New System.Drawing.Size(103, 23)
        Me.removeVehicle.TabIndex = 306
        Me.removeVehicle.Text = "Remove Vehicle"
        '
        'addVehicle
        '
        Me.addVehicle.Location = New System.Drawing.Point(364, 286)
        Me.addVehicle.Name = "addVehicle"
        Me.addVehicle.Size = New System.Drawing.Size(87, 23)
        Me.addVehicle.TabIndex = 305
        Me.addVehicle.Text = "New Vehicle"
        '
        'deckingComBox
        '
        Me.deckingComBox.FormattingEnabled = True
        Me.deckingComBox.Location = New System.Drawing.Point(239, 49)
        Me.deckingComBox.Name = "deckingComBox"
        Me.deckingComBox.Size = New System.Drawing.Size(229, 23)
        Me.deckingComBox.Sorted = True
        Me.deckingComBox.TabIndex = 304
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(240, 32)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(42, 15)
        Me.Label84.TabIndex = 308
        Me.Label84.Text = "Decks:"
        '
        'vehiclesDataGrid
        '
        Me.vehiclesDataGrid.AllowUserToResizeColumns = False
        Me.vehiclesDataGrid.AllowUserToResizeRows = False
        Me.vehiclesDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.vehiclesDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vehiclesDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.vehiclesDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.vehiclesDataGrid.DefaultCellStyle = DataGridViewCellStyle10
        Me.vehiclesDataGrid.EnableHeadersVisualStyles = False
        Me.vehiclesDataGrid.Location = New System.Drawing.Point(2, 315)
        Me.vehiclesDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.vehiclesDataGrid.MultiSelect = False
        Me.vehiclesDataGrid.Name = "vehiclesDataGrid"
        Me.vehiclesDataGrid.RowHeadersVisible = False
        Me.vehiclesDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.vehiclesDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.vehiclesDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.vehiclesDataGrid.Size = New System.Drawing.Size(704, 165)
        Me.vehiclesDataGrid.TabIndex = 326
        '
        'watercraftComBox
        '
        Me.watercraftComBox.FormattingEnabled = True
        Me.watercraftComBox.Location = New System.Drawing.Point(476, 135)
        Me.watercraftComBox.Name = "watercraftComBox"
        Me.watercraftComBox.Size = New System.Drawing.Size(225, 23)
        Me.watercraftComBox.Sorted = True
        Me.watercraftComBox.TabIndex = 325
        '
        'aircraftComBox
        '
        Me.aircraftComBox.FormattingEnabled = True
        Me.aircraftComBox.Location = New System.Drawing.Point(239, 135)
        Me.aircraftComBox.Name = "aircraftComBox"
        Me.aircraftComBox.Size = New System.Drawing.Size(229, 23)
        Me.aircraftComBox.Sorted = True
        Me.aircraftComBox.TabIndex = 324
        '
        'bikesComBox
        '
        Me.bikesComBox.FormattingEnabled = True
        Me.bikesComBox.Location = New System.Drawing.Point(5, 135)
        Me.bikesComBox.Name = "bikesComBox"
        Me.bikesComBox.Size = New System.Drawing.Size(225, 23)
        Me.bikesComBox.Sorted = True
        Me.bikesComBox.TabIndex = 323
        '
        'dronesComBox
        '
        Me.dronesComBox.FormattingEnabled = True
        Me.dronesComBox.Location = New System.Drawing.Point(476, 91)
        Me.dronesComBox.Name = "dronesComBox"
        Me.dronesComBox.Size = New System.Drawing.Size(225, 23)
        Me.dronesComBox.Sorted = True
        Me.dronesComBox.TabIndex = 322
        '
        'trucksComBox
        '
        Me.trucksComBox.FormattingEnabled = True
        Me.trucksComBox.Location = New System.Drawing.Point(239, 91)
        Me.trucksComBox.Name = "trucksComBox"
        Me.trucksComBox.Size = New System.Drawing.Size(229, 23)
        Me.trucksComBox.Sorted = True
        Me.trucksComBox.TabIndex = 321
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(475, 117)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(65, 15)
        Me.Label107.TabIndex = 320
        Me.Label107.Text = "Watercraft:"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(240, 117)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(51, 15)
        Me.Label106.TabIndex = 319
        Me.Label106.Text = "Aircraft:"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(8, 117)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(37, 15)
        Me.Label105.TabIndex = 318
        Me.Label105.Text = "Bikes:"
        '
        'TabPage8
        '
        Me.TabPage8.Controls.Add(Me.vehiclesDataGrid)
        Me.TabPage8.Controls.Add(Me.watercraftComBox)
        Me.TabPage8.Controls.Add(Me.aircraftComBox)
        Me.TabPage8.Controls.Add(Me.bikesComBox)
        Me.TabPage8.Controls.Add(Me.dronesComBox)
        Me.TabPage8.Controls.Add(Me.trucksComBox)
        Me.TabPage8.Controls.Add(Me.Label107)
        Me.TabPage8.Controls.Add(Me.Label106)
        Me.TabPage8.Controls.Add(Me.Label105)
        Me.TabPage8.Controls.Add(Me.Label104)
        Me.TabPage8.Controls.Add(Me.Label103)
        Me.TabPage8.Controls.Add(Me.removeDeck)
        Me.TabPage8.Controls.Add(Me.addDeck)
        Me.TabPage8.Controls.Add(Me.cyberdeckDataGrid)
        Me.TabPage8.Controls.Add(Me.Label85)
        Me.TabPage8.Controls.Add(Me.carsComBox)
        Me.TabPage8.Controls.Add(Me.removeVehicle)
        Me.TabPage8.Controls.Add(Me.addVehicle)
        Me.TabPage8.Controls.Add(Me.deckingComBox)
        Me.TabPage8.Controls.Add(Me.Label84)
        Me.TabPage8.Location = New System.Drawing.Point(4, 27)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(706, 478)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "Gear II"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(475, 73)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(49, 15)
        Me.Label104.TabIndex = 317
        Me.Label104.Text = "Drones:"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.edgesFlawsDataGrid)
        Me.TabPage2.Controls.Add(Me.addEdgeFlaw)
        Me.TabPage2.Controls.Add(Me.removeEdgeFlaw)
        Me.TabPage2.Controls.Add(Me.Label96)
        Me.TabPage2.Controls.Add(Me.Label95)
        Me.TabPage2.Controls.Add(Me.Label94)
        Me.TabPage2.Controls.Add(Me.Label93)
        Me.TabPage2.Controls.Add(Me.Label92)
        Me.TabPage2.Controls.Add(Me.Label91)
        Me.TabPage2.Controls.Add(Me.Label90)
        Me.TabPage2.Controls.Add(Me.Label89)
        Me.TabPage2.Controls.Add(Me.EFMentalComBox)
        Me.TabPage2.Controls.Add(Me.EFPhysicalComBox)
        Me.TabPage2.Controls.Add(Me.EFSkillsComBox)
        Me.TabPage2.Controls.Add(Me.EFAttribComBox)
        Me.TabPage2.Controls.Add(Me.EFMiscComBox)
        Me.TabPage2.Controls.Add(Me.EFSocialComBox)
        Me.TabPage2.Controls.Add(Me.EFMatrixComBox)
        Me.TabPage2.Controls.Add(Me.EFMagicalComBox)
        Me.TabPage2.Location = New System.Drawing.Point(4, 27)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(706, 478)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Edges/Flaws"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'edgesFlawsDataGrid
        '
        Me.edgesFlawsDataGrid.AllowUserToResizeColumns = False
        Me.edgesFlawsDataGrid.AllowUserToResizeRows = False
        Me.edgesFlawsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.edgesFlawsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.edgesFlawsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.edgesFlawsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.edgesFlawsDataGrid.DefaultCellStyle = DataGridViewCellStyle13
        Me.edgesFlawsDataGrid.EnableHeadersVisualStyles = False
        Me.edgesFlawsDataGrid.Location = New System.Drawing.Point(398, 109)
        Me.edgesFlawsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.edgesFlawsDataGrid.MultiSelect = False
        Me.edgesFlawsDataGrid.Name = "edgesFlawsDataGrid"
        Me.edgesFlawsDataGrid.ReadOnly = True
        Me.edgesFlawsDataGrid.RowHeadersVisible = False
        Me.edgesFlawsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.edgesFlawsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.edgesFlawsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.edgesFlawsDataGrid.Size = New System.Drawing.Size(210, 305)
        Me.edgesFlawsDataGrid.TabIndex = 86
        '
        'addEdgeFlaw
        '
        Me.addEdgeFlaw.Location = New System.Drawing.Point(393, 82)
        Me.addEdgeFlaw.Name = "addEdgeFlaw"
        Me.addEdgeFlaw.Size = New System.Drawing.Size(99, 23)
        Me.addEdgeFlaw.TabIndex = 85
        Me.addEdgeFlaw.Text = "New Edge/Flaw"
        '
        'removeEdgeFlaw
        '
        Me.removeEdgeFlaw.Location = New System.Drawing.Point(494, 82)
        Me.removeEdgeFlaw.Name = "removeEdgeFlaw"
        Me.removeEdgeFlaw.Size = New System.Drawing.Size(118, 23)
        Me.removeEdgeFlaw.TabIndex = 84
        Me.removeEdgeFlaw.Text = "Remove Edge/Flaw"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(95, 373)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(85, 15)
        Me.Label96.TabIndex = 83
        Me.Label96.Text = "Miscellaneous:"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(95, 329)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(44, 15)
        Me.Label95.TabIndex = 82
        Me.Label95.Text = "Matrix:"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(95, 197)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(45, 15)
        Me.Label94.TabIndex = 81
        Me.Label94.Text = "Mental:"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(96, 241)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(41, 15)
        Me.Label93.TabIndex = 80
        Me.Label93.Text = "Social:"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(95, 285)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(50, 15)
        Me.Label92.TabIndex = 79
        Me.Label92.Text = "Magical:"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(95, 153)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(53, 15)
        Me.Label91.TabIndex = 78
        Me.Label91.Text = "Physical:"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(96, 109)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(37, 15)
        Me.Label90.TabIndex = 77
        Me.Label90.Text = "Skills:"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(95, 65)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(64, 15)
        Me.Label89.TabIndex = 76
        Me.Label89.Text = "Attributes:"
        '
        'EFMentalComBox
        '
        Me.EFMentalComBox.FormattingEnabled = True
        Me.EFMentalComBox.Location = New System.Drawing.Point(94, 215)
        Me.EFMentalComBox.Name = "EFMentalComBox"
        Me.EFMentalComBox.Size = New System.Drawing.Size(225, 23)
        Me.EFMentalComBox.Sorted = True
        Me.EFMentalComBox.TabIndex = 71
        '
        'EFPhysicalComBox
        '
        Me.EFPhysicalComBox.FormattingEnabled = True
        Me.EFPhysicalComBox.Location = New System.Drawing.Point(94, 171)
        Me.EFPhysicalComBox.Name = "EFPhysicalComBox"
        Me.EFPhysicalComBox.Size = New System.Drawing.Size(225, 23)
        Me.EFPhysicalComBox.Sorted = True
        Me.EFPhysicalComBox.TabIndex = 70
        '
        'EFSkillsComBox
        '
        Me.EFSkillsComBox.FormattingEnabled = True
        Me.EFSkillsComBox.Location = New System.Drawing.Point(94, 127)
        Me.EFSkillsComBox.Name = "EFSkillsComBox"
        Me.EFSkillsComBox.Size = New System.Drawing.Size(225, 23)
        Me.EFSkillsComBox.Sorted = True
        Me.EFSkillsComBox.TabIndex = 69
        '
        'EFAttribComBox
        '
        Me.EFAttribComBox.FormattingEnabled = True
        Me.EFAttribComBox.Location = New System.Drawing.Point(94, 83)
        Me.EFAttribComBox.Name = "EFAttribComBox"
        Me.EFAttribComBox.Size = New System.Drawing.Size(225, 23)
        Me.EFAttribComBox.Sorted = True
        Me.EFAttribComBox.TabIndex = 68
        '
        'EFMiscComBox
        '
        Me.EFMiscComBox.FormattingEnabled = True
        Me.EFMiscComBox.Location = New System.Drawing.Point(94, 391)
        Me.EFMiscComBox.Name = "EFMiscComBox"
        Me.EFMiscComBox.Size = New System.Drawing.Size(225, 23)
        Me.EFMiscComBox.Sorted = True
        Me.EFMiscComBox.TabIndex = 75
        '
        'EFSocialComBox
        '
        Me.EFSocialComBox.FormattingEnabled = True
        Me.EFSocialComBox.Location = New System.Drawing.Point(94, 259)
        Me.EFSocialComBox.Name = "EFSocialComBox"
        Me.EFSocialComBox.Size = New System.Drawing.Size(225, 23)
        Me.EFSocialComBox.Sorted = True
        Me.EFSocialComBox.TabIndex = 72
        '
        'EFMatrixComBox
        '
        Me.EFMatrixComBox.FormattingEnabled = True
        Me.EFMatrixComBox.Location = New System.Drawing.Point(94, 347)
        Me.EFMatrixComBox.Name = "EFMatrixComBox"
        Me.EFMatrixComBox.Size = New System.Drawing.Size(225, 23)
        Me.EFMatrixComBox.Sorted = True
        Me.EFMatrixComBox.TabIndex = 74
        '
        'EFMagicalComBox
        '
        Me.EFMagicalComBox.FormattingEnabled = True
        Me.EFMagicalComBox.Location = New System.Drawing.Point(94, 303)
        Me.EFMagicalComBox.Name = "EFMagicalComBox"
        Me.EFMagicalComBox.Size = New System.Drawing.Size(225, 23)
        Me.EFMagicalComBox.Sorted = True
        Me.EFMagicalComBox.TabIndex = 73
        '
        'spiritsDataGrid
        '
        Me.spiritsDataGrid.AllowUserToResizeColumns = False
        Me.spiritsDataGrid.AllowUserToResizeRows = False
        Me.spiritsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.spiritsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spiritsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.spiritsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spiritsDataGrid.DefaultCellStyle = DataGridViewCellStyle16
        Me.spiritsDataGrid.EnableHeadersVisualStyles = False
        Me.spiritsDataGrid.Location = New System.Drawing.Point(424, 234)
        Me.spiritsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.spiritsDataGrid.MultiSelect = False
        Me.spiritsDataGrid.Name = "spiritsDataGrid"
        Me.spiritsDataGrid.ReadOnly = True
        Me.spiritsDataGrid.RowHeadersVisible = False
        Me.spiritsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.spiritsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle17
        Me.spiritsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spiritsDataGrid.Size = New System.Drawing.Size(277, 237)
        Me.spiritsDataGrid.TabIndex = 290
        '
        'powersDataGrid
        '
        Me.powersDataGrid.AllowUserToResizeColumns = False
        Me.powersDataGrid.AllowUserToResizeRows = False
        Me.powersDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.powersDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.powersDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.powersDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle19.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.powersDataGrid.DefaultCellStyle = DataGridViewCellStyle19
        Me.powersDataGrid.EnableHeadersVisualStyles = False
        Me.powersDataGrid.Location = New System.Drawing.Point(508, 61)
        Me.powersDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.powersDataGrid.MultiSelect = False
        Me.powersDataGrid.Name = "powersDataGrid"
        Me.powersDataGrid.ReadOnly = True
        Me.powersDataGrid.RowHeadersVisible = False
        Me.powersDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.powersDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle20
        Me.powersDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.powersDataGrid.Size = New System.Drawing.Size(193, 140)
        Me.powersDataGrid.TabIndex = 12
        '
        'spellsDataGrid
        '
        Me.spellsDataGrid.AllowUserToResizeColumns = False
        Me.spellsDataGrid.AllowUserToResizeRows = False
        Me.spellsDataGrid.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.spellsDataGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle21.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spellsDataGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle21
        Me.spellsDataGrid.ColumnHeadersHeight = 20
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.spellsDataGrid.DefaultCellStyle = DataGridViewCellStyle22
        Me.spellsDataGrid.EnableHeadersVisualStyles = False
        Me.spellsDataGrid.Location = New System.Drawing.Point(5, 221)
        Me.spellsDataGrid.Margin = New System.Windows.Forms.Padding(1, 2, 1, 3)
        Me.spellsDataGrid.MultiSelect = False
        Me.spellsDataGrid.Name = "spellsDataGrid"
        Me.spellsDataGrid.ReadOnly = True
        Me.spellsDataGrid.RowHeadersVisible = False
        Me.spellsDataGrid.RowHeadersWidth = 19
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.FormatProvider = New System.Globalization.CultureInfo("en-US")
        Me.spellsDataGrid.RowsDefaultCellStyle = DataGridViewCellStyle23
        Me.spellsDataGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.spellsDataGrid.Size = New System.Drawing.Size(415, 250)
        Me.spellsDataGrid.TabIndex = 11
        '
        'addSpell
        '
        Me.addSpell.Location = New System.Drawing.Point(354, 46)
        Me.addSpell.Name = "addSpell"
        Me.addSpell.Size = New System.Drawing.Size(67, 23)
        Me.addSpell.TabIndex = 5
        Me.addSpell.Text = "New Spell"
        '
        'addPower
        '
        Me.addPower.Location = New System.Drawing.Point(427, 46)
        Me.addPower.Name = "addPower"
        Me.addPower.Size = New System.Drawing.Size(73, 23)
        Me.addPower.TabIndex = 6
        Me.addPower.Text = "New Power"
        '
        'PPtsLabel
        '
        Me.PPtsLabel.AutoSize = True
        Me.PPtsLabel.Location = New System.Drawing.Point(481, 10)
        Me.PPtsLabel.Name = "PPtsLabel"
        Me.PPtsLabel.Size = New System.Drawing.Size(78, 15)
        Me.PPtsLabel.TabIndex = 289
        Me.PPtsLabel.Text = "Power Points:"
        '
        'PowerPoints
        '
        Me.PowerPoints.Location = New System.Drawing.Point(559, 6)
        Me.PowerPoints.Name = "PowerPoints"
        Me.PowerPoints.ReadOnly = True
        Me.PowerPoints.Size = New System.Drawing.Size(34, 24)
        Me.PowerPoints.TabIndex = 288
        Me.PowerPoints.TabStop = False
        Me.PowerPoints.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'changePowerLevel
        '
        Me.changePowerLevel.Location = New System.Drawing.Point(608, 35)
        Me.changePowerLevel.Name = "changePowerLevel"
        Me.changePowerLevel.Size = New System.Drawing.Size(92, 23)
        Me.changePowerLevel.TabIndex = 10
        Me.changePowerLevel.Text = "Change Level"
        '
        'removePower
        '
        Me.removePower.Location = New System.Drawing.Point(507, 35)
        Me.removePower.Name = "removePower"
        Me.removePower.Size = New System.Drawing.Size(97, 23)
        Me.removePower.TabIndex = 9
        Me.removePower.Text = "Remove Power"
        '
        'totemsComBox
        '
        Me.totemsComBox.FormattingEnabled = True
        Me.totemsComBox.Items.AddRange(New Object() {"Choose...", "Bear", "Buffalo", "Cat", "Coyote", "Dog", "Dolphin", "Eagle", "Gator", "Lion", "Mouse", "Owl", "Raccoon", "Rat", "Raven", "Shark", "Snake", "Wolf", "Use Custom Totem"})
        Me.totemsComBox.Location = New System.Drawing.Point(5, 22)
        Me.totemsComBox.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.totemsComBox.Name = "totemsComBox"
        Me.totemsComBox.Size = New System.Drawing.Size(229, 23)
        Me.totemsComBox.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Location = New System.Drawing.Point(1, 5)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(714, 509)
        Me.TabControl1.TabIndex = 103
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.nuyenTextBox)
        Me.TabPage1.Controls.Add(Me.Label102)
        Me.TabPage1.Controls.Add(Me.magicTypeTextBox)
        Me.TabPage1.Controls.Add(Me.raceTextBox)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.AgeTextBox)
        Me.TabPage1.Controls.Add(Me.GenderTextBox)
        Me.TabPage1.Controls.Add(Me.descriptTextBox)
        Me.TabPage1.Controls.Add(Me.characterName)
        Me.TabPage1.Controls.Add(Me.playerName)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.availCheckBox)
        Me.TabPage1.Controls.Add(Me.limitsCheckBox)
        Me.TabPage1.Controls.Add(Me.SICheckBox)
        Me.TabPage1.Controls.Add(Me.spendingCheckBox)
        Me.TabPage1.Controls.Add(Me.loadCharacter)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(706, 478)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Personal Info. 1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'nuyenTextBox
        '
        Me.nuyenTextBox.Location = New System.Drawing.Point(142, 113)
        Me.nuyenTextBox.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.nuyenTextBox.Name = "nuyenTextBox"
        Me.nuyenTextBox.Size = New System.Drawing.Size(156, 24)
        Me.nuyenTextBox.TabIndex = 315
        Me.nuyenTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Location = New System.Drawing.Point(36, 116)
        Me.Label102.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(109, 15)
        Me.Label102.TabIndex = 314
        Me.Label102.Text = "Character's Nuyen:"
        '
        'magicTypeTextBox
        '
        Me.magicTypeTextBox.Location = New System.Drawing.Point(142, 87)
        Me.magicTypeTextBox.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.magicTypeTextBox.Name = "magicTypeTextBox"
        Me.magicTypeTextBox.Size = New System.Drawing.Size(156, 24)
        Me.magicTypeTextBox.TabIndex = 313
        Me.magicTypeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'raceTextBox
        '
        Me.raceTextBox.Location = New System.Drawing.Point(142, 60)
        Me.raceTextBox.Margin = New System.Windows.Forms.Padding(1, 3, 3, 2)
        Me.raceTextBox.Name = "raceTextBox"
        Me.raceTextBox.Size = New System.Drawing.Size(156, 24)
        Me.raceTextBox.TabIndex = 310
        Me.raceTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(45, 62)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 15)
        Me.Label6.TabIndex = 312
        Me.Label6.Text = "Character's Race:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(10, 90)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(135, 15)
        Me.Label7.TabIndex = 311
        Me.Label7.Text = "Character's Magic Type:"
        '
        'AgeTextBox
        '
        Me.AgeTextBox.Location = New System.Drawing.Point(142, 140)
        Me.AgeTextBox.Margin = New System.Windows.Forms.Padding(0, 1, 3, 1)
        Me.AgeTextBox.Name = "AgeTextBox"
        Me.AgeTextBox.Size = New System.Drawing.Size(33, 24)
        Me.AgeTextBox.TabIndex = 305
        Me.AgeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GenderTextBox
        '
        Me.GenderTextBox.Location = New System.Drawing.Point(142, 167)
        Me.GenderTextBox.Margin = New System.Windows.Forms.Padding(1, 2, 3, 1)
        Me.GenderTextBox.Name = "GenderTextBox"
        Me.GenderTextBox.Size = New System.Drawing.Size(83, 24)
        Me.GenderTextBox.TabIndex = 306
        Me.GenderTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'descriptTextBox
        '
        Me.descriptTextBox.Location = New System.Drawing.Point(142, 194)
        Me.descriptTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 1, 3)
        Me.descriptTextBox.Multiline = True
        Me.descriptTextBox.Name = "descriptTextBox"
        Me.descriptTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.descriptTextBox.Size = New System.Drawing.Size(559, 245)
        Me.descriptTextBox.TabIndex = 308
        '
        'characterName
        '
        Me.characterName.Location = New System.Drawing.Point(142, 33)
        Me.characterName.Margin = New System.Windows.Forms.Padding(0, 1, 3, 2)
        Me.characterName.Name = "characterName"
        Me.characterName.Size = New System.Drawing.Size(156, 24)
        Me.characterName.TabIndex = 303
        Me.characterName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'playerName
        '
        Me.playerName.Location = New System.Drawing.Point(142, 6)
        Me.playerName.Margin = New System.Windows.Forms.Padding(1, 3, 3, 2)
        Me.playerName.Name = "playerName"
        Me.playerName.Size = New System.Drawing.Size(156, 24)
        Me.playerName.TabIndex = 300
        Me.playerName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(31, 169)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 15)
        Me.Label5.TabIndex = 309
        Me.Label5.Text = "Character's Gender:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(8, 191)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(137, 15)
        Me.Label4.TabIndex = 307
        Me.Label4.Text = "Character's Description:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(49, 142)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 15)
        Me.Label3.TabIndex = 304
        Me.Label3.Text = "Character's Age:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(75, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
    End Sub
End Class
