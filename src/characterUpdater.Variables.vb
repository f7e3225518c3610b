Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

#Region "Variables"
    'variables for totalling a characters points
    Private totalPointsSpent As Integer = 0
    ''' <summary>
    ''' Dim at class level makes the field Private, the same as the declarations around it.
    ''' </summary>
    Dim numOfPtResets As Integer = 0
    ''' <summary>
    ''' The nuyen and magic point totals are Integer; power points come in quarters, so theirs is a
    ''' Double. With the default overflow checking, an Integer sum past 2,147,483,647 raises an
    ''' OverflowException instead of wrapping.
    ''' </summary>
    Private totalNuyenSpent As Integer = 0
    Private totalMagicPointsSpent As Integer = 0
    Private totalPowerPointsSpent As Double = 0
    ''' <summary>
    ''' Essence totals are Double, so sums of fractional costs can drift. For example, 0.1 + 0.2
    ''' gives 0.30000000000000004, and an exact equality test against 0.3 fails. Round first, or
    ''' compare with a small tolerance.
    ''' </summary>
    Private totalEssenceSpent As Double = 0.0
    Private totalBioIndexSpent As Double = 0.0
    Private bioIndexAboveEssIndex As Boolean = False
    ''' <summary>
    ''' These flags are strings that start as "No", not Booleans. Tests against them compare text,
    ''' and under the default binary comparison "no" or "NO" would not match.
    ''' </summary>
    Private resetAfterSpending As String = "No"
    Private resetAfterSpending2 As String = "No"

    ''' <summary>
    ''' Declared as a string, so the Integer 0 is converted on assignment and the field starts as
    ''' the text "0". Arithmetic on it needs a conversion back from text.
    ''' </summary>
    Private nuyenAmount As String = 0
    Private wasSpendingTurnedOff As String = "No"
    Private wereLimitsTurnedOff As String = "No"
    Private howManyTimesLimitsTurnedOff As Integer = 0
    Private howManyTimesSpendingTurnedOff As Integer = 0


    'variables for which level the race, ss, magic, resources method is at.
    Private racePts As Integer = 0
    Private raceTheyWere As String = "Human"
    Private magicPts As Integer = 0

    Private bodyPts As Integer = 0
    Private quickPts As Integer = 0
    Private strPts As Integer = 0
    Private charPts As Integer = 0
    Private intelPts As Integer = 0
    Private willPts As Integer = 0
    Private reactPts As Integer = 0
    Private animalBodyPts As Integer = 0
    Private animalQuickPts As Integer = 0
    Private animalStrPts As Integer = 0


    Private raceSelection As Integer = 0
    Private ssSelection As Integer = 0
    Private magicSelection As Integer = 0
    Private totemSelection As Integer = 0
    Private resourcesSelection As Integer = 1
    Private resourcePts As Integer = 0

    ' variables that track the augments same as limits
    Private totalBodyAugments As Integer = 0
    Private totalQuickAugments As Integer = 0
    Private totalStrAugments As Integer = 0
    Private totalCharAugments As Integer = 0
    Private totalIntelAugments As Integer = 0
    Private totalWillAugments As Integer = 0
    Private totalReactAugments As Integer = 0
    Private totalInitAugments As Integer = 0

    Private magicType As String = "none"
    Private stopHere As Boolean = False

    Private boughtFree As Boolean = False

    Private givenToLanguage As Integer = 0
    Private raceChangeOK As Boolean = False
    Private doTheRaceChange As Boolean = False
    Private resetAtt As Boolean = False

    ' variable for the limit numbers
    Private bodyLimitNum As Integer = 6
    Private strLimitNum As Integer = 6
    Private quickLimitNum As Integer = 6
    Private intelLimitNum As Integer = 6
    Private charLimitNum As Integer = 6
    Private willLimitNum As Integer = 6
    Private animalBodyLimitNum As Integer = 6
    Private animalStrLimitNum As Integer = 6
    Private animalQuickLimitNum As Integer = 6

    ''' <summary>
    ''' Starting limits are kept apart from the working limits above. A working limit can then
    ''' change and still be compared with its starting value. Both sets start at 6.
    ''' </summary>
    Private originalBodyLimitNum As Integer = 6
    Private originalStrLimitNum As Integer = 6
    Private originalQuickLimitNum As Integer = 6
    Private originalIntelLimitNum As Integer = 6
    Private originalCharLimitNum As Integer = 6
    Private originalWillLimitNum As Integer = 6
    Private originalAnimalBodyLimitNum As Integer = 6
    Private originalAnimalStrLimitNum As Integer = 6
    Private originalAnimalQuickLimitNum As Integer = 6

    ' variable for the max numbers
    Private bodyMax As Integer = 9
    Private strMax As Integer = 9
    Private quickMax As Integer = 9
    Private intelMax As Integer = 9
    Private charMax As Integer = 9
    Private willMax As Integer = 9
    ''' <summary>
    ''' Animal-form maximums start at 1, while the ordinary attribute maximums above start at 9.
    ''' </summary>
    Private animalBodyMax As Integer = 1
    Private animalQuickMax As Integer = 1
    Private animalStrMax As Integer = 1

    ' variable for numbers created with dice selection
    Private bodyAugNum As Integer = 0
    Private strAugNum As Integer = 0
    Private quickAugNum As Integer = 0
    Private intelAugNum As Integer = 0
    Private charAugNum As Integer = 0
    Private willAugNum As Integer = 0
    Private reactAugNum As Integer = 0

    Private magicNumber As Integer = 0

    Private animalBodyAugNum As Integer = 0
    Private animalStrAugNum As Integer = 0
    Private animalQuickAugNum As Integer = 0

    Private kSkillPtsNum As Integer = 0
    Private lSkillPtsNum As Integer = 0
    ' all stats augNum above begin as 0 but raise depending on dice selection

    'a class that you create for the d6s you will use in this form, as we use this form every time we change a value
    'we want to minimize the number of random number generator classes we use
    Private d6Random As New Random(System.DateTime.Now.Ticks Mod 2147483647)

    Private essenceNumber As Double = 6.0
    Private startingEssenceNumber As Double = 6.0

    Private bodyEdgeHolder As Integer = 0
    Private quickEdgeHolder As Integer = 0
    Private strEdgeHolder As Integer = 0
    Private intelEdgeHolder As Integer = 0
    Private charEdgeHolder As Integer = 0
    Private willEdgeHolder As Integer = 0
    Private animalBodyEdgeHolder As Integer = 0
    Private animalQuickEdgeHolder As Integer = 0
    Private animalStrEdgeHolder As Integer = 0

    'variables that only work if sensitives, or sprites charcters skills recieve the 2 points at the beggining. due to the incompatibility
    'with this poerwr set.
    Private bodyEdgeHolder2 As Integer = 0
    Private quickEdgeHolder2 As Integer = 0
    Private strEdgeHolder2 As Integer = 0
    Private intelEdgeHolder2 As Integer = 0
    Private charEdgeHolder2 As Integer = 0
    Private willEdgeHolder2 As Integer = 0
    Private animalBodyEdgeHolder2 As Integer = 0
    Private animalQuickEdgeHolder2 As Integer = 0
    Private animalStrEdgeHolder2 As Integer = 0

    Private sensSystem As Boolean = False
    Private bioReject As Boolean = False

    Private educated As Boolean = False
    Private uneducated As Boolean = False
    Private totemText As String = ""
    Private ghoulText As String = ""
    Private essHolder As Double = 0

    Private illiterate As Boolean = False

    Private infirmOne As Boolean = False
    Private infirmTwo As Boolean = False
    Private infirmThree As Boolean = False
    Private infirmFour As Boolean = False
    Private infirmFive As Boolean = False

    Private shapeshifter As Boolean = False

    Private contactsCount As Integer = 0
    Private freeContactsAmount As Integer = 2

    Private albinismOn As Boolean = False
    Private ghoulOn As Boolean = False
    Private skipGhoul As Boolean = False
    ' True from the ghoul's essence charge until a failed purchase gives it back.
    Private ghoulEssencePaid As Boolean = False
    Private kskillptsbought As Integer = 0
    Private bonusAttPtRaisedAttAboveLimit As Boolean = False
    Private whichBonusAttPt As String = ""

    Private bonusBodyPtUsed As Boolean = False
    Private bonusQuickPtUsed As Boolean = False
    Private bonusStrPtUsed As Boolean = False
    Private bonusIntelPtUsed As Boolean = False
    Private bonusCharPtUsed As Boolean = False
    Private bonusWillPtUsed As Boolean = False
    Private bonusAnimalBodyPtUsed As Boolean = False
    Private bonusAnimalQuickPtUsed As Boolean = False
    Private bonusAnimalStrPtUsed As Boolean = False
    ' int to see how much essence used in eyes variable
    Private totalEssenceUsedInEyes As Double = 0.0

    ' int to count how much essense is used in left eye
    Private totalEssenceUsedInLeftEye As Double = 0.0
    ' int to count how much essense is used in right eye
    Private totalEssenceUsedInRightEye As Double = 0.0
    ' int to count how much essense is used in ears
    Private totalEssenceUsedInEars As Double = 0.0

    Private stopRaceCusOfGhoul As Boolean = False

    ' integer that keeps track of the sum of mathSpu %1's
    Private mathSpu As Integer = 0
    ' integer that keeps track of the sum of reaction enhancers %1's
    Private reactEnhance As Integer = 0
    'variable that tell if you've ever bought muscle aug
    Private muscleAugmentation As Boolean = False

    'tracks if you've bought replacement
    Private muscleReplace As Boolean = False
    'tracks what level you get from replacement
    Private muscleReplaceAmount As Integer = 0

    'tracks if youv'e bought toner
    Private muscleToner As Boolean = False
    'tracks what level you get from toner
    Private muscleTonerAmount As Integer = 0
    Private symbiotesLevel As Integer = 0
    Private suprathyroid As Boolean = False
    Private moveByWire As Boolean = False
    Private moveByWireAmount As Integer = 0
    Private adrenalPump As Boolean = False
    Private cyberEyes As Boolean = False
    Private cyberEyeMods As Integer = 0
    Private catsEyes As Boolean = False
    Private flareComp As Boolean = False
    Private nictitatingMembranes As Boolean = False
    Private wiredReflexes As Boolean = False
    Private synapticAccelerator As Boolean = False
    Private digestiveExpansion As Boolean = False
    Private toxinFilter As Boolean = False
    Private internalAirTank As Boolean = False
    Private extendedVolume As Boolean = False
    Private dermalSheathing As Boolean = False
    Private dermalPlating As Boolean = False
    Private orthoskin As Boolean = False
    Private chloroplast As Boolean = False
    Private sensitiveSkin As Boolean = False
    Private skinPigment As Boolean = False
    Private skillwires As Boolean = False
    Private reflexRecorder As Boolean = False

    Private trachealFilter As Boolean = False

    Private airFilter As Boolean = False

    Private oxsys As Boolean = False
    Private isAFocus As Boolean = False
    Private whichWeaponIsFocus As String = ""
    Private adaptReactionImprovement As Integer = 0
    Private adaptReactionImprovementOnOff As Boolean = False
    Private enhancedArticulation As Boolean = False
    Private boostedReflexes As Boolean = False
    Private spiritOrSpell As String = ""

    Private cyberlimbCount As Integer = 0
    ' variable to hold the number of limbs replaced with cyberlimbs
    Private partialCyberlimbCount As Integer = 0
    Private fullCyberLeftLeg As Boolean = False
    Private fullCyberRightLeg As Boolean = False
    Private fullCyberLeftArm As Boolean = False
    Private fullCyberRightArm As Boolean = False
    Private availability As Boolean = True
    Private skipItemFromDisallowedBook As Boolean = False

    Private orientationSystem As Boolean = False
    Private highFreqHearing As Boolean = False
    Private geasaUsedToBuyPower As Boolean = False
    Private autoChanged As Boolean = False
    Private spendingIsChecked As Boolean = True
    Private limitsIsChecked As Boolean = True
    Private isACredstick As Boolean = False
    Private selectedCredstickFunds As Integer = 0

    ' the datasets I take in and count as stuffDS and the character I save to text is characterDS.
    'declare all datasets here
    Dim stuffDS As New DataSet
    Dim spiritsDS As New DataSet
    Dim characterDS As New DataSet

    ' declare all datatables here
    ' the first datatable is the master file, the second is for user manipulation
    Dim characterDT As New DataTable
    Dim skillsDT As New DataTable
    Dim spellsDT As New DataTable
    Dim powersDT As New DataTable
    Dim spiritsDT As New DataTable
    Dim vehiclesDT As New DataTable
    Dim edgesFlawsDT As New DataTable
    Dim contactsDT As New DataTable
    Dim deckDT As New DataTable
    Dim cyberWeaponDT As New DataTable

    Dim skillsDT2 As New DataTable
    Dim spellsDT2 As New DataTable
    Dim powersDT2 As New DataTable
    Dim spiritsDT2 As New DataTable
    Dim vehiclesDT2 As New DataTable
    Dim edgesFlawsDT2 As New DataTable
    Dim contactsDT2 As New DataTable
    Dim deckDT2 As New DataTable
    Dim geasDT2 As New DataTable
    Dim credstickDT2 As New DataTable
    Dim fenceDT As New DataTable
    Dim wallDT As New DataTable
    Dim lockDT As New DataTable
    Dim cameraTypeDT As New DataTable
    Dim cameraLayoutDT As New DataTable
    Dim wardDT As New DataTable
#End Region

    'Required by the Windows Form Designer

    ''' <summary>
    ''' InitializeComponent creates the form's controls, so any setup that touches a control has to
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is disposed only when disposing is True. On a finalizer call other managed
        ' objects may already be finalized, so they are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Kept outside the If so the base form's cleanup runs on both paths.
        MyBase.Dispose(disposing)
    End Sub
End Class
