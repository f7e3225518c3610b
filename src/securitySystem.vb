' Generates a randomized security-system write-up for a location, and lets the user save it to or
' load it from a .gmf text file. On load the form reads a tables file into a DataSet. Clicking
' generate turns the checked radio buttons into a 1-10 rating, stored in
' securitySystemOverallRating, and a location type; generateSystem then rebuilds TextBox2 section
' by section. Each section rolls the one shared Random through the getRandomDn helpers and
' percentageDice, which maps a d100 roll to a rating-dependent band number matched against column
' 1 of the loaded tables. ssPath ties generating, opening and saving together: when it is empty,
' the next save asks for a name.
Imports System.IO

Public Class securitySystem
    ''' <summary>
    ''' Full path of the file the text box is tied to. It is set by opening or by a first named save
    ''' and cleared by generate_Click; empty means saveCurrent_Click must ask for a name.
    ''' </summary>
    Dim ssPath As String = ""
    ''' <summary>
    ''' One generator shared by every dice helper and by percentageDice, so each call draws the next
    ''' value from the same sequence. Ticks Mod 2147483647 keeps the seed within Integer range, so
    ''' CInt cannot overflow.
    ''' </summary>
    Dim d6Random As New Random(CInt(Date.Now.Ticks Mod 2147483647))
    ''' <summary>
    ''' Filled in securitySystem_Load. Each table is read by generateSystem as rows whose column 0
    ''' is the printed name and whose column 1 is the band number that a percentageDice result is
    ''' compared with.
    ''' </summary>
    Dim securityDS As New DataSet
    Dim fenceDT As New DataTable
    Dim wallDT As New DataTable
    Dim lockDT As New DataTable
    Dim cameraTypeDT As New DataTable
    Dim cameraLayoutDT As New DataTable
    Dim wardDT As New DataTable
    ''' <summary>
    ''' Shared loop variable for every For Each over table rows in generateSystem; it holds no state
    ''' between loops.
    ''' </summary>
    Dim securityDataRow As DataRow
    ''' <summary>
    ''' Set only while a first save is in progress, when the user declines to overwrite an existing
    ''' file; it is reset to False at the end of that save so later saves are not blocked.
    ''' </summary>
    Dim stophere As Boolean = False

    ''' <summary>
    ''' Current 1-10 rating. generateSystem's branches and percentageDice both read this field
    ''' rather than a parameter, so generate_Click must set it before generateSystem runs.
    ''' </summary>
    Dim securitySystemOverallRating As Integer = 0


    ''' <summary>
    ''' Each getRandomDn returns 1 to n inclusive, because Random.Next excludes its upper bound;
    ''' getRandomD2, for example, calls Next(1, 3) and yields 1 or 2.
    ''' </summary>
    Public Function getRandomD2() As Integer
        Return d6Random.Next(1, 3)
    End Function
    Public Function getRandomD3() As Integer
        Return d6Random.Next(1, 4)
    End Function
    Public Function getRandomD4() As Integer
        Return d6Random.Next(1, 5)
    End Function
    Public Function getRandomD5() As Integer
        Return d6Random.Next(1, 6)
    End Function
    Public Function getRandomD6() As Integer
        Return d6Random.Next(1, 7)
    End Function
    Public Function getRandomD7() As Integer
        Return d6Random.Next(1, 8)
    End Function
    Public Function getRandomD8() As Integer
        Return d6Random.Next(1, 9)
    End Function
    Public Function getRandomD9() As Integer
        Return d6Random.Next(1, 10)
    End Function
    Public Function getRandomD10() As Integer
        Return d6Random.Next(1, 11)
    End Function
    ''' <summary>
    ''' Returns 1 to 100. percentageDice compares this roll with cumulative percentage thresholds.
    ''' </summary>
    Public Function getRandomD100() As Integer
        Return d6Random.Next(1, 101)
    End Function

    ''' <summary>
    ''' Checks rating 1 and the Home type so generate_Click always finds a rating and a type
    ''' selected, then loads the lookup tables that generateSystem needs.
    ''' </summary>
    Private Sub securitySystem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioButton1.Checked = True
        RadioButtonHome.Checked = True

        ' InferSchema builds the tables and columns from the XML elements themselves, so the names
        ' fence, wall, lock, camera, cameraLayout and ward must appear in the file for the lookups
        ' below to find them.
        securityDS.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Stuff.jpf", XmlReadMode.InferSchema)

        ' Each assignment replaces the empty DataTable created at declaration with the table of
        ' that name from the loaded DataSet.
        fenceDT = securityDS.Tables("fence")
        wallDT = securityDS.Tables("wall")
        lockDT = securityDS.Tables("lock")
        cameraTypeDT = securityDS.Tables("camera")
        cameraLayoutDT = securityDS.Tables("cameraLayout")
        wardDT = securityDS.Tables("ward")
    End Sub

    ''' <summary>
    ''' Shows a .gmf text file in the text box and binds the form to that file, so the next Save
    ''' writes back to it without asking for a name.
    ''' </summary>
    Private Sub openExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openExisting.Click
        Dim myStream As Stream
        Dim fileText As StreamReader
        Dim fileTextString As String

        OpenFileDialog1.Filter = "Game Master Files (*.gmf)|*.gmf"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory & "Game Master Files"

        ' On Cancel nothing changes: the text, ssPath and the name label keep their previous
        ' values.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            myStream = OpenFileDialog1.OpenFile()

            fileText = New StreamReader(myStream)
            fileTextString = fileText.ReadToEnd

            TextBox2.Text = fileTextString
            ' Storing the path here sends later saves through the Else branch of
            ' saveCurrent_Click, which overwrites this file directly.
            ssPath = OpenFileDialog1.FileName
            ssNameLabel.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName) & ":"
            ' Closing the StreamReader also closes the stream returned by OpenFile.
            fileText.Close()
        End If
    End Sub

    ''' <summary>
    ''' Has two paths. With no bound file it asks for a name through the contacts dialog, confirms
    ''' any overwrite, writes the file and binds to it. With a bound file it overwrites that file
    ''' and confirms with a message box.
    ''' </summary>
    Private Sub saveCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveCurrent.Click
        Dim fileText As StreamWriter

        If ssPath = "" Then
            ' menuOne.tempTypeHolder is set to "security" only while the contacts dialog is open,
            ' and it is cleared again below whether or not the dialog returned OK.
            menuOne.tempTypeHolder = "security"
            If contacts.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The file name is built from the dialog's SStypeName text inside the Game Master
                ' Files folder under the application directory, with .gmf appended.
                If IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & "Game Master Files\" & contacts.SStypeName.Text & ".gmf") Then
                    If MsgBox(contacts.SStypeName.Text & " already exists.  Do you want to overwrite it?", MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.No Then
                        stophere = True
                    End If
                End If

                ' stophere is True only when the file exists and the user answered No. In that
                ' case nothing is written and ssPath stays empty, so the next save asks again.
                If Not stophere Then
                    ssPath = AppDomain.CurrentDomain.BaseDirectory & "Game Master Files\" & contacts.SStypeName.Text & ".gmf"
                    ' The StreamWriter(path) constructor replaces any existing file content rather
                    ' than appending.
                    fileText = New StreamWriter(ssPath)
                    fileText.Write(TextBox2.Text)
                    fileText.Close()
                    ssNameLabel.Text = contacts.SStypeName.Text & ".gmf:"
                End If
            End If
            menuOne.tempTypeHolder = ""
            ' Reset here so the declined-overwrite state does not carry over into the next save.
            stophere = False
        Else
            ' Bound-file path: writes without any overwrite prompt, since the file is the one
            ' opened or named earlier.
            fileText = New StreamWriter(ssPath)
            fileText.Write(TextBox2.Text)
            fileText.Close()
            MsgBox("Your security system has been successfully saved.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Woo-Hoo!")
        End If
    End Sub

    ''' <summary>
    ''' Turns the form's choices into a rating and a type and rebuilds the whole report. Every click
    ''' produces a fresh random result.
    ''' </summary>
    Private Sub generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles generate.Click
        ' A new result has not been saved yet, so its first Save asks for a name.
        ssPath = ""
        ' The radio buttons form one group, so exactly one of these assignments applies. The Load
        ' handler checks RadioButton1, which keeps the rating between 1 and 10.
        If RadioButton1.Checked Then securitySystemOverallRating = 1
        If RadioButton2.Checked Then securitySystemOverallRating = 2
        If RadioButton3.Checked Then securitySystemOverallRating = 3
        If RadioButton4.Checked Then securitySystemOverallRating = 4
        If RadioButton5.Checked Then securitySystemOverallRating = 5
        If RadioButton6.Checked Then securitySystemOverallRating = 6
        If RadioButton7.Checked Then securitySystemOverallRating = 7
        If RadioButton8.Checked Then securitySystemOverallRating = 8
        If RadioButton9.Checked Then securitySystemOverallRating = 9
        If RadioButton10.Checked Then securitySystemOverallRating = 10

        ' Each type button maps to the type string that generateSystem compares against: "Home",
        ' "Urban", "Industrial" or "Remote".
        If RadioButtonHome.Checked Then generateSystem("Home", securitySystemOverallRating)
        If RadioButtonUrbanCorp.Checked Then generateSystem("Urban", securitySystemOverallRating)
        If RadioButtonIndustrialCorp.Checked Then generateSystem("Industrial", securitySystemOverallRating)
        If RadioButtonRemoteCorp.Checked Then generateSystem("Remote", securitySystemOverallRating)
    End Sub
    ''' <summary>
    ''' Rolls a d10 against the rating to choose the perimeter barrier. A tie on ratings below 8
    ''' gives "None", a higher roll gives "Fence", and anything else gives "Wall". At threshold 4,
    ''' for example, a roll of 4 gives None (10%), 5-10 give Fence (60%) and 1-3 give Wall (30%). At
    ''' 10 no roll can exceed the threshold and a tie does not count, so the result is always Wall.
    ''' </summary>
    Public Function fenceDecisionTree(ByVal threshold As Integer) As String
        Dim tempThreshold As Integer = getRandomD10()
        ' Parsed as (tempThreshold = threshold) And (threshold < 8). For ratings 8 and up a tie
        ' therefore falls through to Wall.
        If tempThreshold = threshold And threshold < 8 Then
            Return "None"
        Else
            If tempThreshold > threshold Then
                Return "Fence"
            Else
                Return "Wall"
            End If
        End If
    End Function
    ''' <summary>
    ''' Writes the report into TextBox2 in fixed order: physical security (perimeter, patrol, locks,
    ''' alarms, cameras), magical security (wards, biotech, spirits), Matrix security, and a
    ''' miscellaneous section with a host-topology diagram. Each choice rolls the shared Random, so
    ''' the order of the rolls fixes which values come out for a given seed. The variable i is
    ''' reused as scratch for several rolls and later as the For loop counter.
    ''' </summary>
    Public Sub generateSystem(ByVal type As String, ByVal rating As Integer)
        Dim i As Integer

        'Physical Security
        If type = "Home" Then TextBox2.Text = "Home or Apartment" & vbCrLf & vbCrLf
        If type = "Urban" Then TextBox2.Text = "Corporation Located in an Urban Area" & vbCrLf & vbCrLf
        If type = "Industrial" Then TextBox2.Text = "Corporation Located in an Industrial Area" & vbCrLf & vbCrLf
        If type = "Remote" Then TextBox2.Text = "Corporation Located in a Remote Area" & vbCrLf & vbCrLf

        ' The type heading above is assigned with =, which clears any earlier report. Every later
        ' line appends with &=.
        TextBox2.Text &= "Physical Security" & vbCrLf

        'Physical Security Variables
        Dim tempHolder As String = ""
        Dim tempResult As Integer = 0
        Dim perimeterResult As Integer = 0
        ' Holds the names of the rows whose band matches the roll; index 0 up to
        ' perimeterBarrierCount - 1 is filled. The print step handles at most five matches.
        Dim perimeterBarrier(20) As String
        Dim perimeterBarrierCount As Integer = 0

        'Perimeter Security
        'Perimeter Barrier
        'Which kind?

        'Old Fence/Wall Decision Tree
        If type = "Home" Then
            ' Home always consults the decision tree. A Wall result is then turned into a Fence
            ' half the time, so at most ratings Home places favour fences.
            tempHolder = fenceDecisionTree(securitySystemOverallRating)
            If getRandomD2() = 2 And tempHolder = "Wall" Then tempHolder = "Fence"
        End If

        ' Urban locations above rating 5 always consult the tree. At rating 5 or below only a d4
        ' roll of 4 (25%) consults it; otherwise there is no barrier.
        If type = "Urban" Then
            If securitySystemOverallRating > 5 Then
                tempHolder = fenceDecisionTree(securitySystemOverallRating)
            Else
                If getRandomD4() = 4 Then
                    tempHolder = fenceDecisionTree(securitySystemOverallRating)
                Else
                    tempHolder = "None"
                End If
            End If
        End If

        ' Same as Urban, but at rating 5 or below the tree is consulted half the time (a d2 roll
        ' of 2).
        If type = "Industrial" Then
            If securitySystemOverallRating > 5 Then
                tempHolder = fenceDecisionTree(securitySystemOverallRating)
            Else
                If getRandomD2() = 2 Then
                    tempHolder = fenceDecisionTree(securitySystemOverallRating)
                Else
                    tempHolder = "None"
                End If
            End If
        End If

        ' Remote sites use a lower cutoff of 3. Even below it the tree is consulted three times in
        ' four, and only a d4 roll of 4 forces None.
        If type = "Remote" Then
            If securitySystemOverallRating > 3 Then
                tempHolder = fenceDecisionTree(securitySystemOverallRating)
            Else
                If getRandomD4() = 4 Then
                    tempHolder = "None"
                Else
                    tempHolder = fenceDecisionTree(securitySystemOverallRating)
                End If
            End If
        End If

        'Chooses between fence or wall, depending on the level of the security system and randomness
        If tempHolder = "Fence" Then
            ' Fence bands go into tempResult and wall bands into perimeterResult. Homes below
            ' rating 8 always get band 1; everything else rolls one of four bands with
            ' percentageDice(4).
            If type = "Home" And securitySystemOverallRating < 8 Then
                'Such an obvious tempResult, this is purely done for covering all the possible fences listed in the table for various tier 10 locations.
                tempResult = 1
            Else
                tempResult = percentageDice(4)
            End If
        End If

        ' Homes below rating 8 get wall band 1; all others roll one of three bands with
        ' percentageDice(3).
        If tempHolder = "Wall" Then
            If type = "Home" And securitySystemOverallRating < 8 Then
                'Such an obvious tempResult, this is purely done for covering all the possible walls listed in the table for various tier 10 locations.
                perimeterResult = 1
            Else
                perimeterResult = percentageDice(3)
            End If
        End If

        If tempHolder <> "None" Then

            'Just generates a fence or wall based on the information in the tempHolder string variable, then adds it to var_perimeterBarrier, to be chosen later and printed to screen
            If tempHolder = "Fence" Then
                ' Collects every fence row whose band column equals the rolled band, so several
                ' rows in the same band become candidates for the random pick below.
                For Each securityDataRow In fenceDT.Rows
                    If securityDataRow(1) = tempResult Then
                        perimeterBarrier(perimeterBarrierCount) = CStr(securityDataRow(0))
                        perimeterBarrierCount += 1
                    End If
                Next
            Else
                For Each securityDataRow In wallDT.Rows
                    If securityDataRow(1) = perimeterResult Then
                        perimeterBarrier(perimeterBarrierCount) = CStr(securityDataRow(0))
                        perimeterBarrierCount += 1
                    End If
                Next
            End If

            'Prints the choosen fence or wall in the TextBox
            If perimeterBarrierCount = 1 Then
                TextBox2.Text &= vbTab & "Perimeter Barrier:  " & perimeterBarrier(0) & ".  Full or partial coverage is dependant on GM discretion." & vbCrLf
            End If
            If perimeterBarrierCount = 2 Then
                ' With n candidates, a dn roll minus 1 gives an index from 0 to n-1, so each
                ' candidate is equally likely. If no row or more than five rows match, no barrier
                ' line is written.
                TextBox2.Text &= vbTab & "Perimeter Barrier:  " & perimeterBarrier(getRandomD2() - 1) & ".  Full or partial coverage is dependant on GM discretion." & vbCrLf
            End If
            If perimeterBarrierCount = 3 Then
                TextBox2.Text &= vbTab & "Perimeter Barrier:  " & perimeterBarrier(getRandomD3() - 1) & ".  Full or partial coverage is dependant on GM discretion." & vbCrLf
            End If
            If perimeterBarrierCount = 4 Then
                TextBox2.Text &= vbTab & "Perimeter Barrier:  " & perimeterBarrier(getRandomD4() - 1) & ".  Full or partial coverage is dependant on GM discretion." & vbCrLf
            End If
            If perimeterBarrierCount = 5 Then
                TextBox2.Text &= vbTab & "Perimeter Barrier:  " & perimeterBarrier(getRandomD5() - 1) & ".  Full or partial coverage is dependant on GM discretion." & vbCrLf
            End If
        Else
            ' Reached when the decision logic produced "None", whether from the tree itself or
            ' from the type-specific skip rolls above.
            TextBox2.Text &= vbTab & "Perimeter Barrier:  None.  Full or partial coverage is dependant on GM discretion." & vbCrLf
        End If

        'Perimeter Patrol? By what?
        TextBox2.Text &= vbTab & "Perimeter Patrol:  " & vbCrLf

        ' Home patrols by rating: below 5, drones only, with a 1-in-5 chance and no animal line;
        ' 5-7, drones 1 in 4 and untrained dogs 1 in 4; 8 and up, drones 1 in 2 and trained dogs 1
        ' in 4.
        If type = "Home" Then
            If securitySystemOverallRating < 5 Then
                If getRandomD5() = 5 Then
                    TextBox2.Text &= vbTab & vbTab & "Drones:  Recon Drones of GM's Choosing." & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Drones:  None" & vbCrLf
                End If
            ElseIf securitySystemOverallRating < 8 Then
                If getRandomD4() = 4 Then
                    TextBox2.Text &= vbTab & vbTab & "Drones:  Recon Drones of GM's Choosing." & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Drones:  None" & vbCrLf
                End If

                If getRandomD4() = 4 Then
                    TextBox2.Text &= vbTab & vbTab & "Animals:  Untrained Dog(s)" & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Animals:  None" & vbCrLf
                End If
            Else
                If getRandomD2() = 2 Then
                    TextBox2.Text &= vbTab & vbTab & "Drones:  Recon Drones of GM's Choosing." & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Drones:  None" & vbCrLf
                End If

                If getRandomD4() = 4 Then
                    TextBox2.Text &= vbTab & vbTab & "Animals:  Trained Dog(s)" & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Animals:  None" & vbCrLf
                End If
            End If
        Else
            ' Urban, Industrial and Remote share one patrol table. Below 5, recon drones come 1 in
            ' 3 and trained dogs 1 in 4.
            If securitySystemOverallRating < 5 Then
                If getRandomD3() = 3 Then
                    TextBox2.Text &= vbTab & vbTab & "Drones:  Recon Drones of GM's Choosing." & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Drones:  None" & vbCrLf
                End If

                If getRandomD4() = 4 Then
                    TextBox2.Text &= vbTab & vbTab & "Animals:  Trained Dogs" & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Animals:  None" & vbCrLf
                End If
            ElseIf securitySystemOverallRating < 8 Then
                ' At ratings 5-7 drones appear half the time, and a third of those add attack
                ' drones, so recon-and-attack comes out 1 time in 6 overall.
                If getRandomD2() = 2 Then
                    If getRandomD3() = 3 Then
                        TextBox2.Text &= vbTab & vbTab & "Drones:  Recon and Attack Drones of GM's Choosing." & vbCrLf
                    Else
                        TextBox2.Text &= vbTab & vbTab & "Drones:  Recon Drones of GM's Choosing." & vbCrLf
                    End If
                Else
                    TextBox2.Text &= vbTab & vbTab & "Drones:  None" & vbCrLf
                End If

                If getRandomD3() = 3 Then
                    TextBox2.Text &= vbTab & vbTab & "Animals:  Trained Dogs" & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Animals:  None" & vbCrLf
                End If
            Else
                ' At 8 and up there are always drones: recon only on a d3 roll of 3, otherwise
                ' recon and attack.
                If getRandomD3() = 3 Then
                    TextBox2.Text &= vbTab & vbTab & "Drones:  Recon Drones of GM's Choosing." & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Drones:  Recon and Attack Drones of GM's Choosing." & vbCrLf
                End If

                ' Dogs appear 1 time in 3. Each ElseIf rolls a fresh d3, so within that third
                ' trained dogs come 1/3, dual-natured 2/9 and cybered 4/9.
                If getRandomD3() = 3 Then
                    If getRandomD3() = 3 Then
                        TextBox2.Text &= vbTab & vbTab & "Animals:  Trained Dogs" & vbCrLf
                    ElseIf getRandomD3() = 3 Then
                        TextBox2.Text &= vbTab & vbTab & "Animals:  Trained and Dual-Natured Dogs" & vbCrLf
                    Else
                        TextBox2.Text &= vbTab & vbTab & "Animals:  Trained and Cybered Dogs" & vbCrLf
                    End If
                Else
                    TextBox2.Text &= vbTab & vbTab & "Animals:  None" & vbCrLf
                End If
            End If
        End If

        'Intrusion Countermeasures
        TextBox2.Text &= vbTab & "Intrusion Countermeasures:  " & vbCrLf
        ' tempResult and tempHolder are reused from the perimeter step and are reset so the lock
        ' band starts from a clean value.
        tempResult = 0
        Dim lockCount As Integer = 0
        Dim locks(20) As String
        Dim lockResult As Integer = 0
        tempHolder = ""
        Dim tempLocks As String = ""

        'Locks
        If type = "Home" And securitySystemOverallRating < 5 Then
            ' Lock band: Homes below 5 choose from 2 bands and other Homes from 3. Other types use
            ' 2 bands below 4, 3 bands at 4-6 and 5 bands at 7 and up. The band probabilities come
            ' from percentageDice's table for the current rating.
            tempResult = percentageDice(2)
        ElseIf type = "Home" Then
            tempResult = percentageDice(3)
        Else
            If securitySystemOverallRating < 4 Then
                tempResult = percentageDice(2)
            ElseIf securitySystemOverallRating < 7 Then
                tempResult = percentageDice(3)
            Else
                tempResult = percentageDice(5)
            End If
        End If

        ' Gathers every lock row in the rolled band; the lock printed below is picked from these
        ' candidates.
        For Each securityDataRow In lockDT.Rows
            If securityDataRow(1) = tempResult Then
                locks(lockCount) = CStr(securityDataRow(0))
                lockCount += 1
            End If
        Next

        'Rating does NOT go above 10
        If securitySystemOverallRating > 8 Then
            ' lockResult starts at 0, so each loop runs at least once and rerolls until it reaches
            ' its floor. Ratings 9-10 give a uniform 8-10 from a d10, and 5-8 give 6-8 from a d8.
            Do While lockResult < 8
                lockResult = getRandomD10()
            Loop
        Else
            If securitySystemOverallRating > 4 Then
                Do While lockResult < 6
                    lockResult = getRandomD8()
                Loop
            Else
                If securitySystemOverallRating > 2 Then
                    ' Ratings 3-4 reroll a d5 to 2-5. Ratings 1-2 reroll a d4 to 2-4, so a lock
                    ' rating is never 1.
                    Do While lockResult < 2
                        lockResult = getRandomD5()
                    Loop
                Else
                    Do While lockResult < 2
                        lockResult = getRandomD4()
                    Loop
                End If
            End If
        End If

        ' For a non-Deadbolts lock there is an extra chance of adding outside-door deadbolts: 1 in
        ' 3 above rating 6, otherwise 1 in 4. If the lock is Deadbolts, tempLocks stays empty.
        If lockCount = 1 Then
            If locks(0) <> "Deadbolts" Then
                If securitySystemOverallRating > 6 Then
                    If getRandomD3() = 3 Then tempLocks = " plus Deadbolts on the Outside Doors"
                Else
                    If getRandomD4() = 4 Then tempLocks = " plus Deadbolts on the Outside Doors"
                End If
            End If
            TextBox2.Text &= vbTab & vbTab & "Locks (Type/Rating):  " & locks(0) & tempLocks & "/" & lockResult.ToString & vbCrLf
        End If

        If lockCount = 2 Then
            ' With two candidates the pick is a plain coin flip, and Deadbolts can be chosen at
            ' any rating.
            i = getRandomD2() - 1
            If locks(i) <> "Deadbolts" Then
                If securitySystemOverallRating > 6 Then
                    If getRandomD3() = 3 Then tempLocks = " plus Deadbolts on the Outside Doors"
                Else
                    If getRandomD4() = 4 Then tempLocks = " plus Deadbolts on the Outside Doors"
                End If
            End If
            TextBox2.Text &= vbTab & vbTab & "Locks (Type/Rating):  " & locks(i) & tempLocks & "/" & lockResult.ToString & vbCrLf
        End If

        If lockCount = 3 Then
            ' Index 0-2 from a d3, one slot per candidate.
            i = getRandomD3() - 1

            'Determines the existence of Deadbolts.  If rating is greater than 2, while the roll lands on Deadbolts as it's lock, the result will reroll until a new lock is found
            If securitySystemOverallRating > 2 Then
                Do While locks(i) = "Deadbolts"
                    i = getRandomD3() - 1
                Loop
            End If

            'If the roll lands on Deadbolts, then Sec Dev = 3 or less
            If locks(i) <> "Deadbolts" Then
                If securitySystemOverallRating > 6 Then
                    If getRandomD3() = 3 Then tempLocks = " plus Deadbolts on the Outside Doors"
                Else
                    If getRandomD4() = 4 Then tempLocks = " plus Deadbolts on the Outside Doors"
                End If
            End If
            TextBox2.Text &= vbTab & vbTab & "Locks (Type/Rating):  " & locks(i) & tempLocks & "/" & lockResult.ToString & vbCrLf
        End If

        If lockCount = 4 Then
            i = getRandomD4() - 1
            ' Same rule as the three-candidate case, with both conditions combined in the loop
            ' test: from rating 3 up the d4 pick is rerolled until it lands on a non-Deadbolts
            ' lock.
            Do While locks(i) = "Deadbolts" And securitySystemOverallRating > 2
                i = getRandomD4() - 1
            Loop

            If locks(i) <> "Deadbolts" Then
                If securitySystemOverallRating > 6 Then
                    If getRandomD3() = 3 Then tempLocks = " plus Deadbolts on the Outside Doors"
                Else
                    If getRandomD4() = 4 Then tempLocks = " plus Deadbolts on the Outside Doors"
                End If
            End If
            TextBox2.Text &= vbTab & vbTab & "Locks (Type/Rating):  " & locks(i) & tempLocks & "/" & lockResult.ToString & vbCrLf
        End If

        If lockCount = 5 Then
            i = getRandomD5() - 1
            ' Five candidates use a d5 pick with the same Deadbolts reroll from rating 3 up.
            Do While locks(i) = "Deadbolts" And securitySystemOverallRating > 2
                i = getRandomD5() - 1
            Loop

            If locks(i) <> "Deadbolts" Then
                If securitySystemOverallRating > 6 Then
                    If getRandomD3() = 3 Then tempLocks = " plus Deadbolts on the Outside Doors"
                Else
                    If getRandomD4() = 4 Then tempLocks = " plus Deadbolts on the Outside Doors"
                End If
            End If
            TextBox2.Text &= vbTab & vbTab & "Locks (Type/Rating):  " & locks(i) & tempLocks & "/" & lockResult.ToString & vbCrLf
        End If

        'Alarms
        Dim daBool As Boolean = False
        Dim msBool As Boolean = False
        Dim daResult As Integer = 0
        Dim msResult As Integer = 0
        'Door and Window Sensors
        If securitySystemOverallRating > 7 Then
            daBool = True
            ' Above 7 door and window alarms are always present, rated 6-10: a d10 is rerolled
            ' until it reaches at least 6.
            Do While daResult < 6
                daResult = getRandomD10()
            Loop
        Else
            If securitySystemOverallRating > 4 Then
                ' Ratings 5-7 get door and window alarms half the time, rated 2-6. Ratings 3-4 get
                ' them one time in three, rated 3-4. Ratings 1-2 never get them.
                i = getRandomD2()
                If i = 2 Then
                    daBool = True
                    Do While daResult < 2
                        daResult = getRandomD6()
                    Loop
                End If
            Else
                If securitySystemOverallRating > 2 Then
                    i = getRandomD3()
                    If i = 3 Then
                        daBool = True
                        Do While daResult < 3
                            daResult = getRandomD4()
                        Loop
                    End If
                End If
            End If
        End If

        'Motion Sensors
        If securitySystemOverallRating > 7 Then
            ' Motion sensors follow the same rating rules as door and window alarms but roll
            ' independently, so a system can have one kind of alarm without the other.
            msBool = True
            Do While msResult < 6
                msResult = getRandomD10()
            Loop
        Else
            If securitySystemOverallRating > 4 Then
                i = getRandomD2()
                If i = 2 Then
                    msBool = True
                    Do While msResult < 2
                        msResult = getRandomD6()
                    Loop
                End If
            Else
                If securitySystemOverallRating > 2 Then
                    i = getRandomD3()
                    If i = 3 Then
                        msBool = True
                        Do While msResult < 3
                            msResult = getRandomD4()
                        Loop
                    End If
                End If
            End If
        End If

        'Print to box
        'Doors and Windows
        If daBool Then
            ' daBool records whether the alarm exists at all, since daResult is only rolled when
            ' it does.
            TextBox2.Text &= vbTab & vbTab & "Door and Window Alarms:  " & "Rating " & daResult.ToString & vbCrLf
        Else
            TextBox2.Text &= vbTab & vbTab & "Door and Window Alarms:  None" & vbCrLf
        End If

        'Motion
        If msBool Then
            TextBox2.Text &= vbTab & vbTab & "Motion Sensor Alarms:  " & "Rating " & msResult.ToString & vbCrLf
        Else
            TextBox2.Text &= vbTab & vbTab & "Motion Sensor Alarms:  None" & vbCrLf
        End If

        ' cameraTrio says whether a camera system exists; cameraResult is its rating and
        ' cameraResult1 is a 1-based row number in cameraLayoutDT. cameraRating is the camera-type
        ' band, not the printed rating.
        Dim cameraTrio As Boolean = False
        Dim cameraType(20) As String
        Dim cameraRating As Integer = 0
        Dim cameraTypeCount As Integer = 0
        Dim cameraResult As Integer = 0
        Dim cameraResult1 As Integer = 0


        ' Above 7 cameras are always present, rated 6-10. Homes get layout row 2, and other types
        ' a layout from 2 to 4 (a d4 rerolled until at least 2).
        If securitySystemOverallRating > 7 Then
            cameraTrio = True
            Do While cameraResult < 6
                cameraResult = getRandomD10()
            Loop
            If type = "Home" Then
                cameraResult1 = 2
            Else
                Do While cameraResult1 < 2
                    cameraResult1 = getRandomD4()
                Loop
            End If
        Else
            If securitySystemOverallRating > 4 Then
                i = getRandomD2()
                If i = 2 Then
                    cameraTrio = True
                    ' Ratings 5-7 have cameras half the time, rated 2-6. The layout is row 1 or 2
                    ' for Homes and 2-4 for other types.
                    Do While cameraResult < 2
                        cameraResult = getRandomD6()
                    Loop
                    If type = "Home" Then
                        cameraResult1 = getRandomD2()
                    Else
                        Do While cameraResult1 <= 1
                            cameraResult1 = getRandomD4()
                        Loop
                    End If
                End If
            Else
                ' Ratings 3-4 have cameras one time in three, rated 3-4, with layout 1 or 2. At
                ' ratings 1-2 only non-Home types can have cameras, again one time in three, with
                ' a d3 rating and layout 1 or 2.
                If securitySystemOverallRating > 2 Then
                    i = getRandomD3()
                    If i = 3 Then
                        cameraTrio = True
                        Do While cameraResult < 3
                            cameraResult = getRandomD4()
                        Loop
                        cameraResult1 = getRandomD2()
                    End If
                Else
                    If type <> "Home" Then
                        i = getRandomD3()
                        If i = 3 Then
                            cameraTrio = True
                            cameraResult = getRandomD3()
                            cameraResult1 = getRandomD2()
                        End If
                    End If
                End If
            End If
        End If

        If type = "Home" Then
            ' Single-line If with a nested If in its Else. Homes below 6 use type band 1, ratings
            ' 6-8 roll one of 3 bands, and 9-10 roll one of 5.
            If securitySystemOverallRating < 6 Then cameraRating = 1 Else If securitySystemOverallRating < 9 Then cameraRating = percentageDice(3) Else cameraRating = percentageDice(5)
        Else
            If securitySystemOverallRating < 4 Then
                cameraRating = 1
            ElseIf securitySystemOverallRating < 7 Then
                cameraRating = percentageDice(3)
            Else
                ' For other types at 7 and up the five-band roll is repeated until it is 2 or
                ' more, so band 1 camera types never appear there.
                Do While cameraRating < 2
                    cameraRating = percentageDice(5)
                Loop
            End If
        End If

        ' The type band is looked up even when no camera exists; the candidates are used only if
        ' cameraTrio is True.
        For Each securityDataRow In cameraTypeDT.Rows
            If securityDataRow(1) = cameraRating Then
                cameraType(cameraTypeCount) = CStr(securityDataRow(0))
                cameraTypeCount += 1
            End If
        Next

        'Camera
        TextBox2.Text &= vbTab & "Camera System:  " & vbCrLf

        'Print to box
        If cameraTrio Then
            ' The same uniform pick as for barriers: a dn roll minus 1 indexes one of n matching
            ' camera types. If no type or more than five types match, the rating line is skipped
            ' but the layout and mobility lines are still written.
            If cameraTypeCount = 1 Then
                TextBox2.Text &= vbTab & vbTab & "Camera System (Type/Rating):  " & cameraType(0) & "/" & cameraResult.ToString & vbCrLf
            End If
            If cameraTypeCount = 2 Then
                TextBox2.Text &= vbTab & vbTab & "Camera System (Type/Rating):  " & cameraType(getRandomD2() - 1) & "/" & cameraResult.ToString & vbCrLf
            End If
            If cameraTypeCount = 3 Then
                TextBox2.Text &= vbTab & vbTab & "Camera System (Type/Rating):  " & cameraType(getRandomD3() - 1) & "/" & cameraResult.ToString & vbCrLf
            End If
            If cameraTypeCount = 4 Then
                TextBox2.Text &= vbTab & vbTab & "Camera System (Type/Rating):  " & cameraType(getRandomD4() - 1) & "/" & cameraResult.ToString & vbCrLf
            End If
            If cameraTypeCount = 5 Then
                TextBox2.Text &= vbTab & vbTab & "Camera System (Type/Rating):  " & cameraType(getRandomD5() - 1) & "/" & cameraResult.ToString & vbCrLf
            End If
            ' Layout rows are 1-based in cameraResult1, hence the -1. The layout table must have
            ' as many rows as the largest layout rolled, which is 4 for non-Home types.
            TextBox2.Text += vbTab + vbTab + "Camera System Layout:  " + cameraLayoutDT.Rows(cameraResult1 - 1).Item(0) + vbCrLf

            ' Camera mobility: below 5 the cameras are movable 1 time in 4, at 9-10 they are
            ' always movable, and in between it is a coin flip.
            If securitySystemOverallRating < 5 Then
                If getRandomD4() = 4 Then
                    TextBox2.Text &= vbTab & vbTab & "Camera System Mobility:  Movable" & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Camera System Mobility:  Stable" & vbCrLf
                End If
            ElseIf securitySystemOverallRating > 8 Then
                TextBox2.Text &= vbTab & vbTab & "Camera System Mobility:  Movable" & vbCrLf
            Else
                If getRandomD2() = 2 Then
                    TextBox2.Text &= vbTab & vbTab & "Camera System Mobility:  Movable" & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Camera System Mobility:  Stable" & vbCrLf
                End If
            End If
        Else
            TextBox2.Text &= vbTab & vbTab & "Camera System:  None" & vbCrLf
        End If

        'Magical Security
        TextBox2.Text &= vbCrLf & "Magical Security" & vbCrLf
        TextBox2.Text &= vbTab & "Magical Barriers:  " & vbCrLf

        ' maxMoldOne is the elemental count, mcResult the elemental force and mcpResult the ward
        ' rating. mcpResult2 is the ward type name; moldRes and moldRes1 are the watcher count and
        ' force.
        Dim maxMoldOne As Integer = 0
        Dim mcpResult As Integer = 0
        Dim mcResult As Integer = 0
        Dim mcpResult2 As String = ""
        Dim wardResult As Integer = 0
        Dim biotech As Boolean = False
        Dim fab3 As Boolean = False
        Dim moldRes As Integer = 0
        Dim moldRes1 As Integer = 0
        Dim guardianVines As Boolean = False

        ' Force and ward rating start from the overall rating. Homes below 7 usually drop one
        ' point (2 times in 3), and Homes at 7 and up drop one point 1 time in 3. The two values
        ' are rolled separately.
        If type = "Home" Then
            If securitySystemOverallRating < 7 Then
                If getRandomD3() = 3 Then mcResult = securitySystemOverallRating Else mcResult = securitySystemOverallRating - 1
                If getRandomD3() = 3 Then mcpResult = securitySystemOverallRating Else mcpResult = securitySystemOverallRating - 1
            Else
                If getRandomD3() = 3 Then mcResult = securitySystemOverallRating - 1 Else mcResult = securitySystemOverallRating
                If getRandomD3() = 3 Then mcpResult = securitySystemOverallRating - 1 Else mcpResult = securitySystemOverallRating
            End If
        Else
            ' Non-Home types raise force and ward rating by one 1 time in 3; for example, an Urban
            ' site at rating 6 gets 7 a third of the time and 6 otherwise.
            If getRandomD3() = 3 Then mcResult = securitySystemOverallRating + 1 Else mcResult = securitySystemOverallRating
            If getRandomD3() = 3 Then mcpResult = securitySystemOverallRating + 1 Else mcpResult = securitySystemOverallRating
        End If

        wardResult = percentageDice(4)
        ' Every matching row overwrites mcpResult2, so the last ward row in the rolled band is the
        ' one used. If no row matches, the ward type prints as an empty string.
        For Each securityDataRow In wardDT.Rows
            If securityDataRow(1) = wardResult Then
                mcpResult2 = CStr(securityDataRow(0))
            End If
        Next

        'Wards
        If securitySystemOverallRating < 4 Then
            ' A ward is present 1 time in 6 below rating 4, 1 time in 4 at ratings 4-7, half the
            ' time at 8-9 and always at rating 10.
            If getRandomD6() = 6 Then
                TextBox2.Text &= vbTab & vbTab & "Wards (Type/Placement/Rating):  " & mcpResult2 & "/Only Around High-Security Rooms/" & mcpResult.ToString & vbCrLf
            Else
                TextBox2.Text &= vbTab & vbTab & "Wards (Type/Placement/Rating):  None" & vbCrLf
            End If
        ElseIf securitySystemOverallRating > 7 Then
            If securitySystemOverallRating = 10 Then
                TextBox2.Text &= vbTab & vbTab & "Wards (Type/Placement/Rating):  " & mcpResult2 & "/Only Around High-Security Rooms/" & mcpResult.ToString & vbCrLf
            Else
                If getRandomD2() = 2 Then
                    TextBox2.Text &= vbTab & vbTab & "Wards (Type/Placement/Rating):  " & mcpResult2 & "/Only Around High-Security Rooms/" & mcpResult.ToString & vbCrLf
                Else
                    TextBox2.Text &= vbTab & vbTab & "Wards (Type/Placement/Rating):  None" & vbCrLf
                End If
            End If
        Else
            If getRandomD4() = 4 Then
                TextBox2.Text &= vbTab & vbTab & "Wards (Type/Placement/Rating):  " & mcpResult2 & "/Only Around High-Security Rooms/" & mcpResult.ToString & vbCrLf
            Else
                TextBox2.Text &= vbTab & vbTab & "Wards (Type/Placement/Rating):  None" & vbCrLf
            End If
        End If

        'Biotechnological Security
        If type <> "Home" Then
            ' Biofiber is possible only for non-Home types above rating 6, with a 1-in-7 chance.
            ' biotech and fab3 stay False for Homes, so Homes can reach only the guardian vines
            ' branch below.
            If securitySystemOverallRating > 6 Then
                If getRandomD7() = 7 Then
                    biotech = True
                    TextBox2.Text &= vbTab & vbTab & "Biotechnological:  Biofiber in the building's outer walls.  (MitS page 90)" & vbCrLf
                End If
            End If
            ' FAB III is rolled only when biofiber was not chosen, so at most one of the two is
            ' printed. It needs a rating above 5 and has a 1-in-5 chance.
            If securitySystemOverallRating > 5 Then
                If Not biotech Then
                    If getRandomD5() = 5 Then
                        fab3 = True
                        TextBox2.Text &= vbTab & vbTab & "Biotechnological:  FAB III located in High-Security Areas.  (MitS page 90)" & vbCrLf
                    End If
                End If
            End If
        End If

        'Home/Apartment Vine Once Decision Tree
        If Not biotech And Not fab3 And type <> "Urban" Then
            ' Vines are offered only when neither biotech was chosen and the site is not Urban.
            ' Homes need a rating above 3; Industrial and Remote sites get them 1 time in 4 at any
            ' rating.
            If type = "Home" Then
                If securitySystemOverallRating > 3 Then
                    If getRandomD4() = 4 Then
                        guardianVines = True
                        TextBox2.Text &= vbTab & vbTab & "Biotechnological:  Guardian Vines covering the building's outer walls.  (MitS page 91)" & vbCrLf
                    End If
                End If
            Else
                If getRandomD4() = 4 Then
                    guardianVines = True
                    TextBox2.Text &= vbTab & vbTab & "Biotechnological:  Guardian Vines covering the building's outer walls.  (MitS page 91)" & vbCrLf
                End If
            End If

        End If

        ' The None line is written only when none of the three biotechnological options was
        ' printed.
        If Not biotech And Not fab3 And Not guardianVines Then
            TextBox2.Text &= vbTab & vbTab & "Biotechnological:  None" & vbCrLf
        End If

        TextBox2.Text &= vbTab & "Spirits:  " & vbCrLf
        ' Elemental count: ratings 4-5 have a 1-in-3 chance of 1-2 elementals, ratings 6-7 a
        ' 1-in-2 chance of 1-3, and 8 and up always get 1-5.
        If securitySystemOverallRating > 3 Then
            'Spirits
            If securitySystemOverallRating < 6 Then
                If getRandomD3() = 3 Then
                    ' getRandomD2 already returns a whole number, so Math.Floor leaves it
                    ' unchanged and CInt only converts the Double result back to Integer.
                    maxMoldOne = CInt(Math.Floor(getRandomD2()))
                End If
            ElseIf securitySystemOverallRating < 8 Then
                If getRandomD2() = 2 Then
                    maxMoldOne = CInt(Math.Floor(getRandomD3()))
                End If
            Else
                maxMoldOne = CInt(Math.Floor(getRandomD5()))
            End If
        Else
            ' Ratings 2-3 get a single elemental 1 time in 4, and rating 1 never gets one.
            If securitySystemOverallRating <> 1 Then
                If getRandomD4() = 4 Then
                    maxMoldOne = 1
                End If
            End If
        End If

        ' A count of 0 means no elemental was rolled. Otherwise the force shown is mcResult from
        ' the ward-rating step.
        If maxMoldOne = 0 Then
            TextBox2.Text &= vbTab & vbTab & "Elementals (Amount/Force):  None" & vbCrLf
        Else
            TextBox2.Text &= vbTab & vbTab & "Elementals (Amount/Force):  " & maxMoldOne.ToString & "/" & mcResult.ToString & vbCrLf
        End If

        ' Watchers are always listed. The count is 1-2 at ratings up to 4, 1-4 at ratings 5-7 and
        ' 1-6 at 8 and up.
        If securitySystemOverallRating > 4 Then
            If securitySystemOverallRating > 7 Then
                moldRes = getRandomD6()
            Else
                moldRes = getRandomD4()
            End If
        Else
            moldRes = getRandomD2()
        End If

        ' Watcher force is 3 above rating 6. Otherwise a d3 is rerolled until it reaches 2, giving
        ' 2 or 3.
        If securitySystemOverallRating > 6 Then
            moldRes1 = 3
        Else
            Do While moldRes1 < 2
                moldRes1 = getRandomD3()
            Loop
        End If

        TextBox2.Text &= vbTab & vbTab & "Watchers (Amount/Force):  " & moldRes.ToString & "/" & moldRes1.ToString & vbCrLf

        'Matrix Security
        TextBox2.Text &= vbCrLf & "Matrix Security" & vbCrLf
        Dim sCodeCName As String = ""
        Dim sCode As Integer = 0
        Dim aSec As Integer = 0
        Dim cSec As Integer = 0
        Dim iSec As Integer = 0
        Dim fSec As Integer = 0
        Dim sSec As Integer = 0
        ' Six slots, of which only indexes 0-4 are filled and read: one value each for Access,
        ' Control, Index, Files and Slave.
        Dim aSubs(5) As Integer
        Dim aSubsI As Integer = 0
        ' Defaults: reachable from the Matrix, sensitive data reachable, physical security not
        ' reachable. The rolls below can only flip each of these once.
        Dim computerAccessibleByMatrix As Boolean = True
        Dim busAccessed As Boolean = True
        Dim physAccessed As Boolean = False
        Dim hostTopology As String = ""
        Dim dDatabase As Boolean = False

        ' Below rating 4 the code color is Green 1 time in 4 and Blue otherwise. The value is 4-6
        ' and each subsystem gets 8-10.
        If securitySystemOverallRating < 4 Then
            If getRandomD4() = 4 Then
                sCodeCName = "Green"
            Else
                sCodeCName = "Blue"
            End If

            sCode = getRandomD3() + 3
            For i = 0 To 4
                aSubs(i) = getRandomD3() + 7
            Next
        ElseIf securitySystemOverallRating < 7 Then
            If getRandomD3() = 3 Then
                sCodeCName = "Orange"
            Else
                sCodeCName = "Green"
            End If
            ' At ratings 4-6 the value is 7-9 and each subsystem sums two d3s plus 9, giving 11-15
            ' with 13 the most common.
            sCode = getRandomD3() + 6
            For i = 0 To 4
                aSubs(i) = getRandomD3() + getRandomD3() + 9
            Next
        Else
            If getRandomD2() = 2 Then
                sCodeCName = "Red"
            Else
                sCodeCName = "Orange"
            End If
            ' Rating 10 always overrides the coin flip to Red; ratings 7-9 get Red or Orange
            ' equally.
            If securitySystemOverallRating = 10 Then
                sCodeCName = "Red"
            End If
            ' At 7 and up the value is 8-12 from two d3s plus 6, and each subsystem is 13-18 from
            ' a d6 plus 12.
            sCode = getRandomD3() + getRandomD3() + 6
            For i = 0 To 4
                aSubs(i) = getRandomD6() + 12
            Next
        End If
        ' aSubsI walks the array in order, so Access gets slot 0 and Slave gets slot 4.
        aSec = aSubs(aSubsI)
        aSubsI += 1
        cSec = aSubs(aSubsI)
        aSubsI += 1
        iSec = aSubs(aSubsI)
        aSubsI += 1
        fSec = aSubs(aSubsI)
        aSubsI += 1
        sSec = aSubs(aSubsI)

        Dim hostTopologyNUM As Integer

        ' Up to rating 6 the network is always reachable. Non-Home sites go offline half the time
        ' at 10 and 1 time in 4 at 7-9.
        If type <> "Home" Then
            If securitySystemOverallRating > 6 Then
                If securitySystemOverallRating = 10 Then
                    If getRandomD2() = 2 Then
                        computerAccessibleByMatrix = False
                    End If
                Else
                    If getRandomD4() = 4 Then
                        computerAccessibleByMatrix = False
                    End If
                End If
            End If
        Else
            ' Homes are cut off less often: 1 time in 4 at rating 10 and 1 time in 6 at 7-9.
            If securitySystemOverallRating > 6 Then
                If securitySystemOverallRating = 10 Then
                    If getRandomD4() = 4 Then
                        computerAccessibleByMatrix = False
                    End If
                Else
                    If getRandomD6() = 6 Then
                        computerAccessibleByMatrix = False
                    End If
                End If
            End If
        End If

        If computerAccessibleByMatrix Then

            ' Sensitive data stays reachable up to rating 5. It is always cut off at 10, and cut
            ' off 1 time in 3 at ratings 6-7 and half the time at 8-9.
            If securitySystemOverallRating > 5 Then
                If securitySystemOverallRating = 10 Then
                    busAccessed = False
                ElseIf securitySystemOverallRating < 8 Then
                    If getRandomD3() = 3 Then busAccessed = False
                Else
                    If getRandomD2() = 2 Then busAccessed = False
                End If
            End If

            ' For Homes, physical security becomes reachable 1 time in 5 below rating 5, half the
            ' time at 9-10 and 1 time in 4 otherwise.
            If type = "Home" Then
                If securitySystemOverallRating < 5 Then
                    If getRandomD5() = 5 Then physAccessed = True
                ElseIf securitySystemOverallRating > 8 Then
                    If getRandomD2() = 2 Then physAccessed = True
                Else
                    If getRandomD4() = 4 Then physAccessed = True
                End If
            Else
                ' For other types: 1 time in 3 below 5, 1 time in 5 at 8-9, 1 time in 4 at 5-7,
                ' and never at rating 10.
                If securitySystemOverallRating < 5 Then
                    If getRandomD3() = 3 Then physAccessed = True
                Else
                    If securitySystemOverallRating <> 10 Then
                        If securitySystemOverallRating > 7 Then
                            If getRandomD5() = 5 Then physAccessed = True
                        Else
                            If getRandomD4() = 4 Then physAccessed = True
                        End If
                    End If
                End If
            End If
        End If

        hostTopologyNUM = 0
        ' Rolled for every type, Homes included, so the draw advances the random sequence even
        ' when the result is unused. At rating 5, for example, a roll of 1-50 gives 1 (Tiered),
        ' 51-80 gives 2 (Host-to-Host) and 81-100 gives 3 (Hybrid).
        hostTopologyNUM = percentageDice(3)
        'Host Topology

        If type = "Home" Then
            ' Homes always use the Open topology whatever the roll was.
            hostTopology = "Open"
        Else
            ' Only the hybrid topology sets distributed databases to True.
            If hostTopologyNUM = 1 Then
                hostTopology = "Tiered"
            End If
            If hostTopologyNUM = 2 Then
                hostTopology = "Host-to-Host"
            End If
            If hostTopologyNUM = 3 Then
                hostTopology = "Hybrid - Tiered/Host-to-Host"
                dDatabase = True
            End If
        End If

        ' The code prints as color, a hyphen and the value, for example Orange-8.
        TextBox2.Text &= vbTab & "Security Code/Value:  " & sCodeCName & "-" & sCode.ToString & vbCrLf
        TextBox2.Text &= vbTab & "Subsystem Security Codes:" & vbCrLf
        TextBox2.Text &= vbTab & vbTab & "Access:  " & aSec.ToString & vbCrLf
        TextBox2.Text &= vbTab & vbTab & "Control:  " & cSec.ToString & vbCrLf
        TextBox2.Text &= vbTab & vbTab & "Index:  " & iSec.ToString & vbCrLf
        TextBox2.Text &= vbTab & vbTab & "Files:  " & fSec.ToString & vbCrLf
        TextBox2.Text &= vbTab & vbTab & "Slave:  " & sSec.ToString & vbCrLf
        TextBox2.Text &= vbTab & "Computer Network is Matrix Accessable:  " & computerAccessibleByMatrix.ToString & vbCrLf
        ' The physical and sensitive-data lines appear only when the network is reachable, and the
        ' sensitive-data line only for non-Home types.
        If computerAccessibleByMatrix Then
            TextBox2.Text &= vbTab & "Physical Security (i.e. Camera System) is Matrix Accessable:  " & physAccessed.ToString & vbCrLf
            If type <> "Home" Then
                TextBox2.Text &= vbTab & "Sensitive Information (i.e. R&D Documentation) is Matrix Accessable:  " & busAccessed.ToString & vbCrLf
            End If
        End If
        TextBox2.Text &= vbTab & "Host Topology:  " & hostTopology & ".  (See diagram below or SR3 page 204)" & vbCrLf
        ' Distributed databases are reported only for non-Home types; for Homes the flag is never
        ' set.
        If type <> "Home" Then
            TextBox2.Text &= vbTab & "System Uses Distributed Databases:  " & dDatabase.ToString & ".  (SR3 page 205)" & vbCrLf
        End If

        'Miscellaneous
        TextBox2.Text &= vbCrLf & "Miscellaneous" & vbCrLf
        ' Home social engineering TN: below 6 it is the rating, plus one 1 time in 3; from 6 up it
        ' is rating+1, or rating+2 1 time in 3.
        If type = "Home" Then
            If securitySystemOverallRating < 6 Then
                If getRandomD3() = 3 Then
                    TextBox2.Text &= vbTab & "Social Engineering TN:  " & (securitySystemOverallRating + 1).ToString & vbCrLf
                Else
                    TextBox2.Text &= vbTab & "Social Engineering TN:  " & securitySystemOverallRating.ToString & vbCrLf
                End If
            Else
                If getRandomD3() = 3 Then
                    TextBox2.Text &= vbTab & "Social Engineering TN:  " & (securitySystemOverallRating + 2).ToString & vbCrLf
                Else
                    TextBox2.Text &= vbTab & "Social Engineering TN:  " & (securitySystemOverallRating + 1).ToString & vbCrLf
                End If
            End If
        Else
            ' For other types the TN is the rating below 6. From 6 up it is either the rating or
            ' one less, with equal odds.
            If securitySystemOverallRating < 6 Then
                TextBox2.Text &= vbTab & "Social Engineering TN:  " & securitySystemOverallRating.ToString & vbCrLf
            Else
                If getRandomD2() = 2 Then
                    TextBox2.Text &= vbTab & "Social Engineering TN:  " & securitySystemOverallRating.ToString & vbCrLf
                Else
                    TextBox2.Text &= vbTab & "Social Engineering TN:  " & (securitySystemOverallRating - 1).ToString & vbCrLf
                End If
            End If
        End If
        TextBox2.Text &= vbCrLf & vbTab & "Host Topology:" & vbCrLf
        ' The diagram is chosen by comparing against the exact hostTopology strings assigned
        ' above, so renaming one of them also requires changing the matching comparison here.
        If hostTopology = "Open" Then
            TextBox2.Text &= vbCrLf & vbTab & vbTab & "MATRIX --> Host" & vbCrLf
        End If
        If hostTopology = "Tiered" Then
            TextBox2.Text &= vbCrLf & vbTab & vbTab & "                                    /--> etc." & vbCrLf
            TextBox2.Text &= vbTab & vbTab & "                                   /--> Host B" & vbCrLf
            TextBox2.Text &= vbTab & vbTab & "MATRIX --> Host A --> Host C" & vbCrLf
            TextBox2.Text &= vbTab & vbTab & "                                   \--> Host D" & vbCrLf
            TextBox2.Text &= vbTab & vbTab & "                                    \--> etc." & vbCrLf
        End If
        If hostTopology = "Host-to-Host" Then
            TextBox2.Text &= vbCrLf & vbTab & vbTab & "MATRIX --> Host A --> Host B --> Host C --> etc." & vbCrLf
        End If
        If hostTopology = "Hybrid - Tiered/Host-to-Host" Then
            TextBox2.Text &= vbCrLf & vbTab & vbTab & "                                    /--> etc." & vbCrLf
            TextBox2.Text &= vbTab & vbTab & "                                   /--> Host B --> Host C --> etc." & vbCrLf
            TextBox2.Text &= vbTab & vbTab & "MATRIX --> Host A --> Host D --> etc." & vbCrLf
            TextBox2.Text &= vbTab & vbTab & "                                   \--> Host E --> Host F --> Host G --> etc." & vbCrLf
            TextBox2.Text &= vbTab & vbTab & "                                    \--> etc." & vbCrLf
        End If


    End Sub

    ''' <summary>
    ''' Turns one d100 roll into a band number from 1 to numberOfDice, using cumulative thresholds
    ''' that depend on securitySystemOverallRating. Higher ratings move the thresholds down, which
    ''' makes the higher bands more likely. Callers compare the result with column 1 of the lookup
    ''' tables. Callers pass only 2 to 5.
    ''' </summary>
    Public Function percentageDice(ByVal numberOfDice As Integer) As Integer
        ' Declares indexes 0 to numberOfDice. Every slot starts at 0, so any threshold a rating
        ' block leaves unset stays 0.
        Dim percentageArray(numberOfDice) As Integer
        ' The roll is drawn before the thresholds are chosen and is then overwritten in place with
        ' the band number.
        Dim randomResult As Integer = getRandomD100()

        ' Each rating block fills the thresholds for every numberOfDice value. A threshold of 100
        ' or a trailing 0 makes the bands after it unreachable; at rating 1 with four bands (90,
        ' 100, 0), for example, only bands 1 and 2 can occur.
        If securitySystemOverallRating = 1 Then
            If numberOfDice = 2 Then percentageArray(0) = 90
            If numberOfDice = 3 Then
                percentageArray(0) = 90
                percentageArray(1) = 100
            End If
            ' The explicit zeros only restate the defaults, but they mark bands 3 and 4 as unused
            ' at this rating.
            If numberOfDice = 4 Then
                percentageArray(0) = 90
                percentageArray(1) = 100
                percentageArray(2) = 0
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 90
                percentageArray(1) = 100
                percentageArray(2) = 0
                percentageArray(3) = 0
            End If
        End If
        If securitySystemOverallRating = 2 Then
            If numberOfDice = 2 Then percentageArray(0) = 80
            If numberOfDice = 3 Then
                percentageArray(0) = 80
                percentageArray(1) = 95
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 80
                percentageArray(1) = 90
                percentageArray(2) = 95
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 85
                percentageArray(1) = 100
                percentageArray(2) = 0
                percentageArray(3) = 0
            End If
        End If
        If securitySystemOverallRating = 3 Then
            If numberOfDice = 2 Then percentageArray(0) = 70
            If numberOfDice = 3 Then
                percentageArray(0) = 70
                percentageArray(1) = 90
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 70
                percentageArray(1) = 85
                percentageArray(2) = 95
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 80
                percentageArray(1) = 95
                percentageArray(2) = 100
                percentageArray(3) = 0
            End If
        End If
        If securitySystemOverallRating = 4 Then
            If numberOfDice = 2 Then percentageArray(0) = 60
            If numberOfDice = 3 Then
                percentageArray(0) = 60
                percentageArray(1) = 85
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 60
                percentageArray(1) = 80
                percentageArray(2) = 95
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 75
                percentageArray(1) = 95
                percentageArray(2) = 100
                percentageArray(3) = 0
            End If
        End If
        If securitySystemOverallRating = 5 Then
            If numberOfDice = 2 Then percentageArray(0) = 50
            If numberOfDice = 3 Then
                percentageArray(0) = 50
                percentageArray(1) = 80
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 50
                percentageArray(1) = 70
                percentageArray(2) = 90
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 70
                percentageArray(1) = 90
                percentageArray(2) = 95
                percentageArray(3) = 100
            End If
        End If
        If securitySystemOverallRating = 6 Then
            If numberOfDice = 2 Then percentageArray(0) = 40
            If numberOfDice = 3 Then
                percentageArray(0) = 40
                percentageArray(1) = 75
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 40
                percentageArray(1) = 65
                percentageArray(2) = 90
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 65
                percentageArray(1) = 90
                percentageArray(2) = 95
                percentageArray(3) = 100
            End If
        End If
        If securitySystemOverallRating = 7 Then
            If numberOfDice = 2 Then percentageArray(0) = 30
            If numberOfDice = 3 Then
                percentageArray(0) = 30
                percentageArray(1) = 70
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 30
                percentageArray(1) = 55
                percentageArray(2) = 85
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 60
                percentageArray(1) = 85
                percentageArray(2) = 90
                percentageArray(3) = 95
            End If
        End If
        If securitySystemOverallRating = 8 Then
            If numberOfDice = 2 Then percentageArray(0) = 20
            If numberOfDice = 3 Then
                percentageArray(0) = 20
                percentageArray(1) = 65
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 20
                percentageArray(1) = 50
                percentageArray(2) = 85
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 55
                percentageArray(1) = 85
                percentageArray(2) = 90
                percentageArray(3) = 95
            End If
        End If
        If securitySystemOverallRating = 9 Then
            If numberOfDice = 2 Then percentageArray(0) = 10
            If numberOfDice = 3 Then
                percentageArray(0) = 10
                percentageArray(1) = 60
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 10
                percentageArray(1) = 40
                percentageArray(2) = 80
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 50
                percentageArray(1) = 80
                percentageArray(2) = 90
                percentageArray(3) = 95
            End If
        End If
        ' At rating 10 the first threshold is 0, and a d100 roll is never at or below 0, so band 1
        ' cannot come out for two, three or four bands.
        If securitySystemOverallRating = 10 Then
            If numberOfDice = 2 Then percentageArray(0) = 0
            If numberOfDice = 3 Then
                percentageArray(0) = 0
                percentageArray(1) = 55
            End If
            If numberOfDice = 4 Then
                percentageArray(0) = 0
                percentageArray(1) = 35
                percentageArray(2) = 80
            End If
            If numberOfDice = 5 Then
                percentageArray(0) = 45
                percentageArray(1) = 80
                percentageArray(2) = 90
                percentageArray(3) = 95
            End If
        End If

        ' Two bands: a roll at or below the single threshold gives 1 and anything above gives 2.
        ' At rating 7, for example, 1-30 gives 1 and 31-100 gives 2.
        If numberOfDice = 2 Then
            If randomResult <= percentageArray(0) Then
                randomResult = 1
            Else
                randomResult = 2
            End If
        End If
        ' Three bands. For example, at rating 8 (thresholds 20 and 65), a roll of 40 fails the
        ' first test, matches the second and becomes 2. The third test then compares 2 with 65 and
        ' leaves it at 2.
        If numberOfDice = 3 Then
            If randomResult <= percentageArray(0) Then randomResult = 1
            If (randomResult > percentageArray(0)) And (randomResult <= percentageArray(1)) Then randomResult = 2
            If (randomResult > percentageArray(1)) And percentageArray(1) <> 0 Then randomResult = 3
        End If
        ' Four bands. The last test requires a non-zero third threshold, so at rating 1 (90, 100,
        ' 0) a roll of 95 stays band 2 instead of moving to 4.
        If numberOfDice = 4 Then
            If randomResult <= percentageArray(0) Then randomResult = 1
            If (randomResult > percentageArray(0)) And (randomResult <= percentageArray(1)) Then randomResult = 2
            If (randomResult > percentageArray(1)) And (randomResult <= percentageArray(2)) Then randomResult = 3
            If (randomResult > percentageArray(2)) And percentageArray(2) <> 0 Then randomResult = 4
        End If
        ' Five bands. For example, at rating 7 (60, 85, 90, 95), a roll of 88 falls between 85 and
        ' 90 and gives band 3, and a roll of 97 gives band 5.
        If numberOfDice = 5 Then
            If randomResult <= percentageArray(0) Then randomResult = 1
            If (randomResult > percentageArray(0)) And (randomResult <= percentageArray(1)) Then randomResult = 2
            If (randomResult > percentageArray(1)) And (randomResult <= percentageArray(2)) Then randomResult = 3
            If (randomResult > percentageArray(2)) And (randomResult <= percentageArray(3)) Then randomResult = 4
            If (randomResult > percentageArray(3)) And percentageArray(3) <> 0 Then randomResult = 5
        End If

        ' For the numberOfDice values callers use (2 to 5), the result is a band number rather
        ' than the raw roll.
        Return randomResult
    End Function

End Class
