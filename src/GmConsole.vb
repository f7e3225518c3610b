<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gmConsole
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents cyberDataGrid As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Because these controls are declared WithEvents, any handler in this partial class that names
    ''' one of them in a Handles clause follows whatever instance the field holds, and assigning a
    ''' different control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents gearDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents vehiclesDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents contactsDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents refreshCharacters As System.Windows.Forms.Button
    ''' <summary>
    ''' Friend access lets any code in the same assembly reach these controls directly, not only
    ''' code inside gmConsole.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents addSpiritToPlay As System.Windows.Forms.Button
    Friend WithEvents addCritterToPlay As System.Windows.Forms.Button
    ''' <summary>
    ''' A CheckBox reports its state through the Boolean Checked property, so these two boxes give
    ''' simple on/off flags rather than values.
    ''' </summary>
    Friend WithEvents editingPainCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents newJournal As System.Windows.Forms.Button
    Friend WithEvents openJournal As System.Windows.Forms.Button
    Friend WithEvents saveJournal As System.Windows.Forms.Button
    Friend WithEvents journalNameLabel As System.Windows.Forms.Label
    Friend WithEvents spiritsDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents securitySystemGenerator As System.Windows.Forms.Button
    Friend WithEvents adrenalinCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents idiot As System.Windows.Forms.CheckBox
    Friend WithEvents magicalGroupBtn As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents geasaDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents Label112 As System.Windows.Forms.Label
    ''' <summary>
    ''' Text on a TextBox is always a String, so any arithmetic on initiateGrade or adeptMagic first
    ''' needs a conversion, for example "3" to 3; empty or non-numeric text would make a strict
    ''' conversion fail.
    ''' </summary>
    Friend WithEvents initiateGrade As System.Windows.Forms.TextBox
    Friend WithEvents adeptMagic As System.Windows.Forms.TextBox
    Friend WithEvents credstickDataGrid As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents magicTypeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents characterName As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AgeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents playerName As System.Windows.Forms.TextBox
    Friend WithEvents GenderTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RaceTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A class-level Dim is Private to gmConsole. Each DataRow field holds Nothing until a row is
    ''' assigned, and every method of the partial class shares it, so a row left here by one method
    ''' is what the next reader sees.
    ''' </summary>
    Dim charactersDR As DataRow

    Dim skillsDR As DataRow

    Dim specialDR As DataRow

    Dim weaponDR As DataRow

    Dim cyberDR As DataRow

    Dim spellsDR As DataRow

    Dim edgesFlawsDR As DataRow

    Dim contactsDR As DataRow

    Dim vehiclesDR As DataRow

    Dim gearDR As DataRow

    Dim deckDR As DataRow

    Dim powersDR As DataRow

    Dim spiritsDR As DataRow

    Dim geasaDR As DataRow

    ''' <summary>
    ''' A member call on this field before any row is assigned throws NullReferenceException, the
    ''' same as for the other DataRow fields.
    ''' </summary>
    Dim credstickDR As DataRow
    ''' <summary>
    ''' Integer fields start at 0, not Nothing, so reading PCNPCnum, skillNum or specialNum before
    ''' any assignment returns 0 and raises no exception.
    ''' </summary>
    Dim PCNPCnum As Integer

    Dim skillNum As Integer
    Dim specialNum As Integer

    ''' <summary>
    ''' These are typed as System.Array rather than as typed arrays, so their elements come back as
    ''' Object. Both stay Nothing until an array is assigned, and reading one before that throws
    ''' NullReferenceException.
    ''' </summary>
    Dim GlobalDice2 As Array
    Dim GlobalDice3 As Array

    ''' <summary>
    ''' This starts as Nothing. Calling a member on it before the first assignment throws
    ''' NullReferenceException.
    ''' </summary>
    Dim skipPool As String

End Class
