<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control field is Friend and WithEvents. VB therefore turns it into a property, and its
    ''' setter unhooks every Handles-clause handler from the old control and hooks it to the new
    ''' one. Assigning a new control to one of these fields carries its event wiring along with it.
    ''' </summary>
    Friend WithEvents Label9722 As System.Windows.Forms.Label
    ''' <summary>
    ''' Checked is True for both the Checked and the Indeterminate states. Code that must tell those
    ''' two apart has to read CheckState instead.
    ''' </summary>
    Friend WithEvents GhoulCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    ''' <summary>
    ''' When DataSource is a DataTable, the grid shows that table's DefaultView. Rows added to or
    ''' deleted from the table appear in the grid. Sorting the grid reorders only the view, so grid
    ''' row indexes can stop matching the table's row indexes.
    ''' </summary>
    Friend WithEvents cyberdeckDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents addDeck As System.Windows.Forms.Button
    ''' <summary>
    ''' SelectedRows holds only whole-row selections. In the default cell-select mode it can be
    ''' empty while a cell is highlighted, so removal based on it should check Count before
    ''' indexing.
    ''' </summary>
    Friend WithEvents removeDeck As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing when no entry is chosen. With the editable
    ''' DropDown style, Text can hold typed text that matches no entry in Items.
    ''' </summary>
    Friend WithEvents carsComBox As System.Windows.Forms.ComboBox
    Friend WithEvents removeVehicle As System.Windows.Forms.Button
    Friend WithEvents addVehicle As System.Windows.Forms.Button
    Friend WithEvents deckingComBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    ''' <summary>
    ''' When AllowUserToAddRows is True, the trailing blank row counts in Rows.Count. Three data
    ''' rows then give a count of 4. CurrentRow is Nothing while the grid has no rows.
    ''' </summary>
    Friend WithEvents vehiclesDataGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' SelectedIndexChanged fires when SelectedIndex is set from code as well as by the user.
    ''' Resetting a box to -1 therefore also runs its handler.
    ''' </summary>
    Friend WithEvents watercraftComBox As System.Windows.Forms.ComboBox
    Friend WithEvents aircraftComBox As System.Windows.Forms.ComboBox
    Friend WithEvents bikesComBox As System.Windows.Forms.ComboBox
    Friend WithEvents dronesComBox As System.Windows.Forms.ComboBox
    Friend WithEvents trucksComBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents spiritsDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents powersDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents spellsDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents addSpell As System.Windows.Forms.Button
    Friend WithEvents addPower As System.Windows.Forms.Button
    Friend WithEvents PPtsLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Text is always a String. CInt throws InvalidCastException on empty or non-numeric text,
    ''' while Integer.TryParse reports failure by returning False.
    ''' </summary>
    Friend WithEvents PowerPoints As System.Windows.Forms.TextBox
    Friend WithEvents changePowerLevel As System.Windows.Forms.Button
    Friend WithEvents removePower As System.Windows.Forms.Button
    Friend WithEvents totemsComBox As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Changing SelectedIndex or SelectedTab from code raises the same Selecting and
    ''' SelectedIndexChanged events as clicking a tab.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents removeGeas As System.Windows.Forms.Button
    Friend WithEvents buyGeasPowerCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents buyGeasaBtn As System.Windows.Forms.Button
    Friend WithEvents geasaDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label112 As System.Windows.Forms.Label
    ''' <summary>
    ''' Val and CInt treat the same text differently. Val("") returns 0 and Val("3a") returns 3, but
    ''' CInt("") and CInt("3a") both throw.
    ''' </summary>
    Friend WithEvents initiateGrade As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents initiateBtn As System.Windows.Forms.Button
    Friend WithEvents changeSpiritForce As System.Windows.Forms.Button
    Friend WithEvents removeSpirit As System.Windows.Forms.Button
    Friend WithEvents totemsLabel As System.Windows.Forms.Label
    Friend WithEvents changeSpellForce As System.Windows.Forms.Button
    Friend WithEvents saveCharacter As System.Windows.Forms.Button
    Friend WithEvents loadCharacter As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged just as a click does, so any handler on
    ''' these boxes also runs on programmatic changes.
    ''' </summary>
    Friend WithEvents availCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents limitsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SICheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents spendingCheckBox As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Setting Text from code raises TextChanged, and so does setting it by typing.
    ''' </summary>
    Friend WithEvents magicTypeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents raceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    ''' <summary>
    ''' The DropDownList style allows only entries from Items. The DropDown style lets Text differ
    ''' from every entry.
    ''' </summary>
    Friend WithEvents raceComBox As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    ''' <summary>
    ''' DataGridView raises CellValueChanged when an edited cell is committed, not on each
    ''' keystroke. A pending edit can be pushed through with EndEdit.
    ''' </summary>
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Value is a Decimal. Setting it from code outside Minimum..Maximum, which default to 0..100,
    ''' throws ArgumentOutOfRangeException. ValueChanged fires only when the value actually changes.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents Label100 As System.Windows.Forms.Label
    ''' <summary>
    ''' An Integer holds at most 2,147,483,647. Larger text such as "3000000000" makes CInt throw
    ''' OverflowException, and Long is needed for amounts that size.
    ''' </summary>
    Friend WithEvents nuyenTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label108 As System.Windows.Forms.Label
    ''' <summary>
    ''' The same Decimal range rule applies here. Note that CInt on a Decimal rounds half to even,
    ''' so 2.5 becomes 2 and 3.5 becomes 4.
    ''' </summary>
    Friend WithEvents goodKarma As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label109 As System.Windows.Forms.Label
    ''' <summary>
    ''' ShowDialog returns DialogResult.OK only when the user confirms a file, and FileName is
    ''' meaningful only after that result.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label113 As System.Windows.Forms.Label
    ''' <summary>
    ''' The text of two boxes must be converted before it is added. With "5" and "3", Text + Text
    ''' concatenates to "53" instead of giving 8.
    ''' </summary>
    Friend WithEvents totalKarma As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Typed input is parsed when focus leaves or Enter is pressed, and it is clamped into
    ''' Minimum..Maximum. Typing 150 with the default range leaves 100, whereas assigning 150 in
    ''' code throws.
    ''' </summary>
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' Increment sets the step used by the arrow buttons and the Up and Down keys. DecimalPlaces,
    ''' which defaults to 0, sets how many fraction digits are shown.
    ''' </summary>
    Friend WithEvents bodyNat2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' These unqualified Label and Button types resolve only through a project-level import of
    ''' System.Windows.Forms, since this file has no Imports statement; the fields above spell out
    ''' the full namespace.
    ''' </summary>
    Friend WithEvents Label62 As Label
    Friend WithEvents Label63 As Label
    Friend WithEvents Label64 As Label
    Friend WithEvents Label65 As Label
    Friend WithEvents Label88 As Label
    Friend WithEvents Label97 As Label
    ''' <summary>
    ''' Click fires only while Enabled is True. A disabled button ignores both mouse clicks and
    ''' PerformClick.
    ''' </summary>
    Friend WithEvents removeCredstick As Button

    'Variables for Basic Augs/Mods



    ''' <summary>
    ''' A DataRow belongs to the table whose NewRow created it. Adding it to a different table
    ''' throws ArgumentException, and so does adding it twice to its own table. To move a row's data
    ''' between a table and its DT2 counterpart, copy the values or use ImportRow.
    ''' </summary>
    Dim skillsDR As DataRow
    ''' <summary>
    ''' A Dim at class level declares a Private field. These rows are visible only to this class and
    ''' its other partial parts.
    ''' </summary>
    Dim spellsDR As DataRow
    Dim powersDR As DataRow
    Dim spiritsDR As DataRow
    Dim vehiclesDR As DataRow
    Dim edgesFlawsDR As DataRow
    Dim contactsDR As DataRow
    ''' <summary>
    ''' A row made by NewRow stays Detached until it is added to its table. Until then its values do
    ''' not appear in the table's Rows or in any bound grid.
    ''' </summary>
    Dim deckDR As DataRow
    Dim cyberWeaponDR As DataRow
    Dim geasaDR As DataRow
    ''' <summary>
    ''' Calling Delete on an Added row removes it at once. On an Unchanged row it only marks the row
    ''' Deleted until AcceptChanges, and reading its fields meanwhile throws
    ''' DeletedRowInaccessibleException.
    ''' </summary>
    Dim credstickDR As DataRow

    'Fence Variables
    ''' <summary>
    ''' This row can be added only to the table that created it, under the same rule as the rows
    ''' above.
    ''' </summary>
    Dim securityDataRow As DataRow

End Class
