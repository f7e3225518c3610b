Partial Class gmConsole
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Private charactersDS As New DataSet
    Private charactersDT As New DataTable
    Private skillsDT As New DataTable
    Private specialDT As New DataTable
    Private weaponDT As New DataTable
    Private cyberDT As New DataTable
    Private spellsDT As New DataTable
    Private edgesFlawsDT As New DataTable
    Private contactsDT As New DataTable
    Private vehiclesDT As New DataTable
    Private gearDT As New DataTable
    Private deckDT As New DataTable
    Private powersDT As New DataTable
    Private spiritsDS As New DataSet
    Private spiritsDT As New DataTable
    Private geasDT2 As New DataTable
    Private credstickDT As New DataTable

    Private PCcount As Integer = 1
    Private d6Random As Random = New Random(CInt(DateTime.Now.Ticks Mod Int32.MaxValue))

    Private failedTotal As Integer = 0
    Private poolFailedTotal As Integer = 0
    Private numOfRerolls As Integer = 0

    Private numOfPooldice As Integer = 0
    Private charIdCount As Integer = 0
    Private characterChangedAuto As Boolean = False
    Private enhancedArticulation As Boolean = False
    Private cyberlimbCount As Integer = 0
    Private mnemonicEnhancer As Integer = 0
    Private damageComp As Integer = 0
    Private hasAPainEditor As Boolean = False
    Private painEditor As Boolean = False
    Private hasAdrenalPump As Boolean = False
    Private adrenalPumpLevel As Integer = 0
    Private adrenalinWillLast As Integer = 0
    Private traumaDamper As Boolean = False
    Private stophere As Boolean = False
    Private journalPath As String = ""
    Private willToLive As Integer = 0
    Private highPainTolerance As Object = 0
    Private lowPainTolerance As Object = False
    Private characterToSelect As Integer = 0
    Private showContacts As Boolean = True

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
