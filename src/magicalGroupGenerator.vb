' Builds a random description of a magical group in TextBox1 from dice rolls, and lets the user
' save it to a .gmf text file or load one from the application's Game Master Files folder.
' generate_Click rolls three 2d6 values that pick the membership count, the restrictions and the
' resources. It also draws strictures from a 13-name table, and which of RadioButton1 to
' RadioButton3 is checked decides both how they are chosen and their odds of being kept. mgPath is
' the shared state: generate_Click clears it, openExisting_Click sets it to the loaded file, and
' saveCurrent_Click either asks for a name when it is empty or overwrites the file it holds. Every
' die comes from the single d6Random instance.
Imports System.IO

Public Class magicalGroupGenerator

    ''' <summary>
    ''' Set only when the user declines to overwrite an existing file during a first save, which
    ''' skips the write; saveCurrent_Click puts it back to False before leaving that branch so the
    ''' next save starts clear.
    ''' </summary>
    Private stophere As Boolean = False
    ''' <summary>
    ''' Full path of the file the current text belongs to. An empty string means the text has been
    ''' neither saved nor loaded, which makes Save prompt for a name. It is set by opening a file
    ''' and by a first save, and cleared by generating.
    ''' </summary>
    Private mgPath As String = ""
    ''' <summary>
    ''' One generator is shared by all dice methods. Its seed is the clock ticks reduced below
    ''' Int32.MaxValue, so CInt receives a value that fits in an Integer.
    ''' </summary>
    Private d6Random As System.Random = New System.Random(CInt(System.DateTime.Now.Ticks Mod 2147483647))

    Private Sub magicalGroupGenerator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Makes the first mode the default, so generate_Click has a checked option on first use;
        ' the mode decides how the first stricture is picked and which keep-odds apply.
        RadioButton1.Checked = True
    End Sub

    Public Function getRandomD3() As Integer
        Dim toReturn As Integer
        ' Random.Next excludes its upper bound, so this yields 1 to 3.
        toReturn = d6Random.Next(1, 4)
        Return toReturn
    End Function

    Public Function getRandomD6() As Integer
        Dim toReturn As Integer
        ' The upper bound is excluded, giving 1 to 6.
        toReturn = d6Random.Next(1, 7)
        Return toReturn
    End Function

    Public Function getRandomD12() As Integer
        Dim toReturn As Integer
        ' Yields 0 to 12, thirteen values, which generate_Click uses directly as an index into the
        ' thirteen filled slots of stricMatrix.
        toReturn = d6Random.Next(0, 13)
        Return toReturn
    End Function

    Private Sub openExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openExisting.Click
        ' Only .gmf files are offered, starting in the Game Master Files folder beside the
        ' executable, which is the same folder saveCurrent_Click writes to.
        OpenFileDialog1.Filter = "Game Master Files (*.gmf)|*.gmf"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory & "Game Master Files"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The whole file goes into the text box unparsed, so any loaded text can be edited
            ' freely before it is saved again.
            Dim srReader As StreamReader = New StreamReader(OpenFileDialog1.OpenFile)
            Dim content As String = srReader.ReadToEnd
            TextBox1.Text = content
            ' Remembering the path makes the next Save overwrite this file without asking for a
            ' name.
            mgPath = OpenFileDialog1.FileName

            ' Shows the file name followed by a colon, the same format a first save writes into
            ' the label.
            ssNameLabel.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName) & ":"
            srReader.Close()
        End If
    End Sub

    Private Sub saveCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveCurrent.Click

        ' No path yet means this is the first save of a generated result, so a name is requested
        ' through the contacts dialog.
        If mgPath = "" Then
            ' This value is set only while the contacts dialog is shown, and it is reset to an
            ' empty string after the dialog closes, whatever the dialog returns.
            menuOne.tempTypeHolder = "mageGroup"
            If contacts.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The target is the dialog's text plus .gmf inside Game Master Files; if that file
                ' already exists, the user must confirm the overwrite.
                If System.IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & "Game Master Files\" & contacts.SStypeName.Text & ".gmf") Then
                    If MsgBox(contacts.SStypeName.Text & " already exists.  Do you want to overwrite it?", MsgBoxStyle.YesNo, "Warning") = MsgBoxResult.No Then
                        stophere = True
                    End If
                End If
                ' Answering No leaves mgPath empty and writes nothing, so the success message
                ' below is skipped and the next Save asks for a name again.
                If Not stophere Then
                    mgPath = AppDomain.CurrentDomain.BaseDirectory & "Game Master Files\" & contacts.SStypeName.Text & ".gmf"
                    ' A StreamWriter opened on a path creates the file or truncates an existing
                    ' one, so the text box replaces the whole file content.
                    Dim saveFile As StreamWriter = New StreamWriter(mgPath)
                    saveFile.Write(TextBox1.Text)
                    saveFile.Close()
                    ssNameLabel.Text = contacts.SStypeName.Text & ".gmf:"
                End If
            End If
            menuOne.tempTypeHolder = ""
            ' Cleared here so that a declined overwrite does not block the next save attempt.
            stophere = False
        Else
            ' The path is known from an earlier save or open, so the file is overwritten without a
            ' prompt.
            Dim saveFile As StreamWriter = New StreamWriter(mgPath)
            saveFile.Write(TextBox1.Text)
            saveFile.Close()
        End If
        ' mgPath is still empty only when the name dialog was cancelled or the overwrite was
        ' declined, so the message appears only after a write.
        If mgPath <> "" Then MsgBox("Your magical group has been successfully saved.", MsgBoxStyle.Information, "Woo-Hoo!")
    End Sub

    Private Sub generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles generate.Click
        ' A new result has not been saved yet, so its first Save asks for a name.
        mgPath = ""


        '================================================= Some D66s ============================================================================

        Dim memNum As Integer = getRandomD6() + getRandomD6()
        ' Each of the three values, memNum included, is the sum of two d6, ranging 2 to 12 with 7
        ' the most likely; they select rows of the tables below.
        Dim memRestricts As Integer = getRandomD6() + getRandomD6()
        Dim memResources As Integer = getRandomD6() + getRandomD6()


        '================================================== GO... ===============================================================================

        TextBox1.Text = "Magical Group" & vbCrLf

        '=============== First do some number crunching to determine membership numbers...
        If memNum < 4 Then
            ' A roll of 2 or 3 gives 2 to 4 members.
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Number of Members:  " & (getRandomD3() + 1).ToString & vbCrLf
        ElseIf memNum < 6 Then
            ' A roll of 4 or 5 gives 2 to 7 members.
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Number of Members:  " & (getRandomD6() + 1).ToString & vbCrLf
        ElseIf memNum < 9 Then
            ' A roll of 6 to 8 gives 8 to 13 members.
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Number of Members:  " & (getRandomD6() + 7).ToString & vbCrLf
        ElseIf memNum < 12 Then
            ' A roll of 9 to 11 gives 12 to 22 members.
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Number of Members:  " & (getRandomD6() + getRandomD6() + 10).ToString & vbCrLf
        Else
            ' Only a 12 lands here. Multiplication binds tighter than addition, so this is one d6
            ' plus five times another, 6 to 36; rolls of 3 and 4 give 3 + 20 = 23.
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Number of Members:  " & (getRandomD6() + getRandomD6() * 5).ToString & vbCrLf
        End If

        '============== Determine Strictures here... 
        If memRestricts = 2 Then
            ' Only a roll of 2 gives no restriction; 3 or 4 gives biological, 5 or 6 religious, 7
            ' or 8 tradition, and 9 or 10 social.
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Membership Restrictions:  None" & vbCrLf
        ElseIf memRestricts < 5 Then
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Membership Restrictions:  Biological Limitation - A member must be a specific race or gender." & vbCrLf
        ElseIf memRestricts < 7 Then
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Membership Restrictions:  Religious/Moral Limitation - A member must subscribe to a specific religion or moral code.  This would include members of political activist groups." & vbCrLf
        ElseIf memRestricts < 9 Then
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Membership Restrictions:  Magical Tradition - This group is limited to a specific magical tradition.  It can be broad as in -Hermetic Mages only- or specific as in -Snake Shamen only-." & vbCrLf
        ElseIf memRestricts < 11 Then
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Membership Restrictions:  Social Limitation - Members must maintain a specific lifestyle, whether based on a specific culture or work for a given corp, for example." & vbCrLf
        Else
            ' A roll of 11 or 12 lists all four limitations and leaves the choice of two to the
            ' reader.
            TextBox1.Text = TextBox1.Text & vbTab & "Membership Restrictions:  Any two - Game Master's choice." & vbCrLf
            TextBox1.Text = TextBox1.Text & vbTab & vbTab & "Biological Limitation - A member must be a specific race or gender." & vbCrLf
            TextBox1.Text = TextBox1.Text & vbTab & vbTab & "Religious/Moral Limitation - A member must subscribe to a specific religion or moral code.  This would include members of political activist groups." & vbCrLf
            TextBox1.Text = TextBox1.Text & vbTab & vbTab & "Magical Tradition - This group is limited to a specific magical tradition.  It can be broad as in -Hermetic Mages only- or specific as in -Snake Shamen only-." & vbCrLf
            TextBox1.Text = TextBox1.Text & vbTab & vbTab & "Social Limitation - Members must maintain a specific lifestyle, whether based on a specific culture or work for a given corp, for example." & vbCrLf
        End If

        '================ Strictures!

        Dim stricNum As Integer = getRandomD6()
        ' Declared with an upper bound of 13, so it has 14 slots; only 0 to 12 are filled, and
        ' getRandomD12 never returns 13, so every roll names a stricture.
        Dim stricMatrix(13) As String
        stricMatrix(0) = "Attendance"
        stricMatrix(1) = "Belief"
        stricMatrix(2) = "Deed"
        stricMatrix(3) = "Exclusive Membership"
        stricMatrix(4) = "Exclusive Ritual"
        stricMatrix(5) = "Fraternity"
        stricMatrix(6) = "Geasa"
        stricMatrix(7) = "Limited Membership"
        stricMatrix(8) = "Material Link"
        stricMatrix(9) = "Oath"
        stricMatrix(10) = "Obedience"
        stricMatrix(11) = "Sacrifice"
        stricMatrix(12) = "Secrecy"
        Dim counter As Integer = 0
        ' An upper bound of stricNum gives one more slot than there are strictures; every loop
        ' below uses only indices 0 to stricNum - 1, and stricNum is 1 to 6.
        Dim rolledLimitations(stricNum) As String

        ' Prefilling with "None" gives the duplicate scan a value that never equals a table name;
        ' "None" is also the marker the later steps use for a dropped stricture.
        For counter = 0 To (stricNum - 1)
            rolledLimitations(counter) = "None"
        Next

        ' Fills each slot with a distinct stricture. In the first mode slot 0 is random; in the
        ' second it is always Belief; when neither of those two is checked it is always Oath.
        ' Later slots are random and avoid any name already placed.
        For counter = 0 To (stricNum - 1)
            If counter = 0 Then
                If RadioButton1.Checked Then
                    Dim stricRoll As Integer = getRandomD12()
                    Dim limitCheck As Boolean = True
                    Dim limitCounter As Integer = 0
                    ' While slot 0 is being filled, every other slot still holds "None", so this
                    ' scan never finds a match and the first roll stands.
                    While limitCheck
                        limitCheck = False
                        For limitCounter = 0 To (stricNum - 1)
                            If rolledLimitations(limitCounter) = stricMatrix(stricRoll) Then
                                limitCheck = True
                            End If
                        Next
                        If limitCheck Then
                            stricRoll = getRandomD12()
                        End If
                    End While
                    rolledLimitations(counter) = stricMatrix(stricRoll)
                ElseIf RadioButton2.Checked Then
                    rolledLimitations(counter) = "Belief"
                Else
                    rolledLimitations(counter) = "Oath"
                End If
            Else
                Dim stricRoll As Integer = getRandomD12()
                Dim limitCheck As Boolean = True
                Dim limitCounter As Integer = 0
                ' Rerolls until the name is in no slot yet. At most five other slots are filled,
                ' so at least eight of the thirteen names are free, and each reroll ends the loop
                ' with probability above one half.
                While limitCheck
                    limitCheck = False
                    For limitCounter = 0 To (stricNum - 1)
                        If rolledLimitations(limitCounter) = stricMatrix(stricRoll) Then
                            limitCheck = True
                        End If
                    Next
                    If limitCheck Then
                        stricRoll = getRandomD12()
                    End If
                End While
                rolledLimitations(counter) = stricMatrix(stricRoll)
            End If
        Next

        ' Second pass: one d6 per slot decides whether its stricture survives. It is kept when the
        ' roll is at or below the threshold for that name in the checked mode, and otherwise
        ' becomes "None"; in the first mode Belief survives only on a 1 and Geasa on 1 to 5.
        For counter = 0 To (stricNum - 1)
            Dim deterMineNow As Integer = getRandomD6()
            ' The name tests are separate Ifs, but once a slot becomes "None" no later test in the
            ' block matches it, so each slot is judged by at most one threshold per mode.
            If RadioButton1.Checked Then
                If rolledLimitations(counter) = "Attendance" Then
                    If deterMineNow > 2 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Belief" Then
                    If deterMineNow > 1 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Deed" Then
                    If deterMineNow > 3 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Exclusive Membership" Then
                    If deterMineNow > 2 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Exclusive Ritual" Then
                    If deterMineNow > 3 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Fraternity" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Geasa" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Limited Membership" Then
                    If deterMineNow > 1 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Material Link" Then
                    If deterMineNow > 2 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Oath" Then
                    If deterMineNow > 2 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Obedience" Then
                    If deterMineNow > 1 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Sacrifice" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Secrecy" Then
                    If deterMineNow > 2 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
            End If
            ' This mode has no Belief test, so the Belief forced into slot 0 always survives, and
            ' the duplicate check keeps Belief out of the later random slots.
            If RadioButton2.Checked Then
                If rolledLimitations(counter) = "Attendance" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Deed" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Exclusive Membership" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Exclusive Ritual" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Fraternity" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Geasa" Then
                    If deterMineNow > 3 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Limited Membership" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Material Link" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Oath" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Obedience" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Sacrifice" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Secrecy" Then
                    If deterMineNow > 3 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
            End If
            ' This mode has no Oath test, so the Oath forced into slot 0 when this mode is checked
            ' always survives, and no later slot can hold Oath.
            If RadioButton3.Checked Then
                If rolledLimitations(counter) = "Attendance" Then
                    If deterMineNow > 3 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Belief" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Deed" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Exclusive Membership" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Exclusive Ritual" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Fraternity" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Geasa" Then
                    If deterMineNow > 3 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Limited Membership" Then
                    If deterMineNow > 2 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Material Link" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Obedience" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Sacrifice" Then
                    If deterMineNow > 4 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
                If rolledLimitations(counter) = "Secrecy" Then
                    If deterMineNow > 5 Then
                        rolledLimitations(counter) = "None"
                    End If
                End If
            End If
        Next
        ' Surviving strictures follow on their own indented lines beneath this header.
        TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Strictures:  "
        Dim secondCounter As Integer = 0
        For counter = 0 To (stricNum - 1)
            If rolledLimitations(counter) <> "None" Then
                TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & vbTab & rolledLimitations(counter)
            Else
                ' Counts dropped slots so the case where all of them were dropped can be
                ' recognised.
                secondCounter = secondCounter + 1
            End If
        Next
        ' If every slot was dropped, "None" goes on the header line. Example: stricNum 3 with all
        ' three rolls above their thresholds gives secondCounter 3 and the text "Strictures:
        ' None".
        If secondCounter = stricNum Then
            TextBox1.Text = TextBox1.Text & "None" & vbCrLf
        Else
            TextBox1.Text = TextBox1.Text & vbCrLf
        End If

        '================ Determine Resources and Patron
        If memResources = 2 Then
            ' Resources use the same 2d6 roll bands as restrictions; a roll of 2 is Street, with
            ' no patron possible.
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Resources:  Street"
            TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  None"
        ElseIf memResources < 5 Then
            ' A roll of 3 or 4 gives Squatter and never a patron.
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Resources:  Squatter"
            TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  No"
        ElseIf memResources < 7 Then
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Resources:  Low"
            ' A roll of 5 or 6 gives a patron on a d6 of 1, one chance in six; a roll of 7 or 8
            ' uses the same odds.
            If getRandomD6() = 1 Then
                TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  Yes"
            Else
                TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  No"
            End If
        ElseIf memResources < 9 Then
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Resources:  Middle"
            If getRandomD6() = 1 Then
                TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  Yes"
            Else
                TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  No"
            End If
        ElseIf memResources < 12 Then
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Resources:  High"
            ' A roll of 9 to 11 gives a patron on a d6 of 1 or 2, one chance in three.
            If getRandomD6() < 3 Then
                TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  Yes"
            Else
                TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  No"
            End If
        Else
            TextBox1.Text = TextBox1.Text & vbCrLf & vbTab & "Resources:  Luxury"
            ' Only a roll of 12 reaches here, and it gives a patron on a d6 of 1 to 4, two chances
            ' in three.
            If getRandomD6() < 5 Then
                TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  Yes"
            Else
                TextBox1.Text = TextBox1.Text & vbCrLf & vbCrLf & vbTab & "Patron:  No"
            End If
        End If

    End Sub

End Class
