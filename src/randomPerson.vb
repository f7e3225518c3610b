' A form that draws a random person from an XML file of people, optionally filtered by up to three
' chosen categories or specializations, and shows that person's details. The file is loaded once
' into peopleDT on form load, and every later step reads or edits that in-memory table. Toggling
' the "used" check box writes the whole table back to the same file. The mark-all button does the
' same after clearing every flag. A name search copies a matching row into fields of menuOne and
' reopens secondRandomPerson. The autoGenerate flag lets code set the check box without the change
' handler rewriting the file.
Imports System.Xml
Public Class randomPerson
    ''' <summary>
    ''' Holds the tables read from the people file; only its "person" table is used afterwards.
    ''' </summary>
    Dim peopleDS As New DataSet
    Dim peopleDT As New DataTable
    ''' <summary>
    ''' Shared loop variable for the For Each loops below; it carries no state between handlers.
    ''' </summary>
    Dim peopleDR As DataRow
    ''' <summary>
    ''' While True, CheckBox1 changes are made by code rather than by the user, so the change
    ''' handler skips its update and file rewrite.
    ''' </summary>
    Dim autoGenerate As Boolean = False
    Private Sub randomPerson_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nameTextBox.Text = ""
        GenderTextBox.Text = ""
        AgeTextBox.Text = ""
        RaceTextBox.Text = ""
        TextBox1.Text = ""
        CheckBox1.Checked = False
        ' With an inferred schema the columns take the order of the attributes in the file. Every
        ' positional index in this form relies on that order: 0 name, 1 gender, 2 age, 3 race, 4
        ' cat1, 5 special1, 6 cat2, 7 special2, 8 cat3, 9 special3, 10 descript, 11 used. It is
        ' the order the writers below produce.
        peopleDS.ReadXml(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Random People.jpf", XmlReadMode.InferSchema)
        peopleDT = peopleDS.Tables("person")
        ' Setting this raises RadioButton3_CheckedChanged when the value actually changes, which
        ' hides the filter boxes. The form therefore opens with no filter.
        RadioButton3.Checked = True
    End Sub
    ''' <summary>
    ''' Category mode fills the three boxes with the same list, and generate_Click compares the
    ''' choices against the cat1 to cat3 columns.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox1.Items.Add("Salary Worker")
            ComboBox1.Items.Add("Wage Worker")
            ComboBox1.Items.Add("Healthcare Professional")
            ComboBox1.Items.Add("Civil Servant")
            ComboBox1.Items.Add("Independant")
            ComboBox1.Items.Add("SINless")
            ComboBox1.Items.Add("Socialite")
            ComboBox1.Items.Add("Outdoorsman")
            ComboBox1.Items.Add("Intellectual")
            ' Index 0 of the second and third boxes is a placeholder. It only matches a row whose
            ' field holds that exact text, so leaving it selected effectively filters on the first
            ' box alone.
            ComboBox2.Items.Add("No Second Category")
            ComboBox2.Items.Add("Salary Worker")
            ComboBox2.Items.Add("Wage Worker")
            ComboBox2.Items.Add("Healthcare Professional")
            ComboBox2.Items.Add("Civil Servant")
            ComboBox2.Items.Add("Independant")
            ComboBox2.Items.Add("SINless")
            ComboBox2.Items.Add("Socialite")
            ComboBox2.Items.Add("Outdoorsman")
            ComboBox2.Items.Add("Intellectual")
            ComboBox3.Items.Add("No Third Category")
            ComboBox3.Items.Add("Salary Worker")
            ComboBox3.Items.Add("Wage Worker")
            ComboBox3.Items.Add("Healthcare Professional")
            ComboBox3.Items.Add("Civil Servant")
            ComboBox3.Items.Add("Independant")
            ComboBox3.Items.Add("SINless")
            ComboBox3.Items.Add("Socialite")
            ComboBox3.Items.Add("Outdoorsman")
            ComboBox3.Items.Add("Intellectual")
            ' Selecting index 0 in each box means SelectedItem is never Nothing when generate runs
            ' in this mode.
            ComboBox1.SelectedIndex = 0
            ComboBox2.SelectedIndex = 0
            ComboBox3.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Specialization mode works like category mode, but generate_Click compares the choices
    ''' against the special1 to special3 columns.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            ComboBox1.Items.Clear()
            ComboBox2.Items.Clear()
            ComboBox3.Items.Clear()
            ComboBox1.Items.Add("Corporate Executive")
            ComboBox1.Items.Add("Savings and Loan")
            ComboBox1.Items.Add("Lawyer")
            ComboBox1.Items.Add("Corporate Employee")
            ComboBox1.Items.Add("Retail")
            ComboBox1.Items.Add("Service")
            ComboBox1.Items.Add("Construction/Landscaping")
            ComboBox1.Items.Add("Handyman")
            ComboBox1.Items.Add("Security")
            ComboBox1.Items.Add("Doctor")
            ComboBox1.Items.Add("Dentist")
            ComboBox1.Items.Add("Nurse")
            ComboBox1.Items.Add("Policeman")
            ComboBox1.Items.Add("Metermaid")
            ComboBox1.Items.Add("Fireman")
            ComboBox1.Items.Add("Mailman")
            ComboBox1.Items.Add("City Worker")
            ComboBox1.Items.Add("(Ex)Military Personnel")
            ComboBox1.Items.Add("Lawyer")
            ComboBox1.Items.Add("Self Employed")
            ComboBox1.Items.Add("Inventor")
            ComboBox1.Items.Add("Hobbiest")
            ComboBox1.Items.Add("Artist")
            ComboBox1.Items.Add("Volunteer")
            ComboBox1.Items.Add("Hooker")
            ComboBox1.Items.Add("Pimp")
            ComboBox1.Items.Add("Drug Dealer")
            ComboBox1.Items.Add("Bum")
            ComboBox1.Items.Add("Thief")
            ComboBox1.Items.Add("Raver")
            ComboBox1.Items.Add("Bar Fly")
            ComboBox1.Items.Add("Club Hopper")
            ComboBox1.Items.Add("Cafe Loafer")
            ComboBox1.Items.Add("Gym Member")
            ComboBox1.Items.Add("Hiker/Climber")
            ComboBox1.Items.Add("Jogger/Runner")
            ComboBox1.Items.Add("Skater")
            ComboBox1.Items.Add("Sportsman")
            ComboBox1.Items.Add("Hunter/Fisherman")
            ComboBox1.Items.Add("Student")
            ComboBox1.Items.Add("Teacher")
            ComboBox1.Items.Add("Clergyman")
            ComboBox2.Items.Add("No Second Specialization")
            ComboBox2.Items.Add("Corporate Executive")
            ComboBox2.Items.Add("Savings and Loan")
            ComboBox2.Items.Add("Lawyer")
            ComboBox2.Items.Add("Corporate Employee")
            ComboBox2.Items.Add("Retail")
            ComboBox2.Items.Add("Service")
            ComboBox2.Items.Add("Construction/Landscaping")
            ComboBox2.Items.Add("Handyman")
            ComboBox2.Items.Add("Security")
            ComboBox2.Items.Add("Doctor")
            ComboBox2.Items.Add("Dentist")
            ComboBox2.Items.Add("Nurse")
            ComboBox2.Items.Add("Policeman")
            ComboBox2.Items.Add("Metermaid")
            ComboBox2.Items.Add("Fireman")
            ComboBox2.Items.Add("Mailman")
            ComboBox2.Items.Add("City Worker")
            ComboBox2.Items.Add("(Ex)Military Personnel")
            ComboBox2.Items.Add("Lawyer")
            ComboBox2.Items.Add("Self Employed")
            ComboBox2.Items.Add("Inventor")
            ComboBox2.Items.Add("Hobbiest")
            ComboBox2.Items.Add("Artist")
            ComboBox2.Items.Add("Volunteer")
            ComboBox2.Items.Add("Hooker")
            ComboBox2.Items.Add("Pimp")
            ComboBox2.Items.Add("Drug Dealer")
            ComboBox2.Items.Add("Bum")
            ComboBox2.Items.Add("Thief")
            ComboBox2.Items.Add("Raver")
            ComboBox2.Items.Add("Bar Fly")
            ComboBox2.Items.Add("Club Hopper")
            ComboBox2.Items.Add("Cafe Loafer")
            ComboBox2.Items.Add("Gym Member")
            ComboBox2.Items.Add("Hiker/Climber")
            ComboBox2.Items.Add("Jogger/Runner")
            ComboBox2.Items.Add("Skater")
            ComboBox2.Items.Add("Sportsman")
            ComboBox2.Items.Add("Hunter/Fisherman")
            ComboBox2.Items.Add("Student")
            ComboBox2.Items.Add("Teacher")
            ComboBox2.Items.Add("Clergyman")
            ComboBox3.Items.Add("No Third Specialization")
            ComboBox3.Items.Add("Corporate Executive")
            ComboBox3.Items.Add("Savings and Loan")
            ComboBox3.Items.Add("Lawyer")
            ComboBox3.Items.Add("Corporate Employee")
            ComboBox3.Items.Add("Retail")
            ComboBox3.Items.Add("Service")
            ComboBox3.Items.Add("Construction/Landscaping")
            ComboBox3.Items.Add("Handyman")
            ComboBox3.Items.Add("Security")
            ComboBox3.Items.Add("Doctor")
            ComboBox3.Items.Add("Dentist")
            ComboBox3.Items.Add("Nurse")
            ComboBox3.Items.Add("Policeman")
            ComboBox3.Items.Add("Metermaid")
            ComboBox3.Items.Add("Fireman")
            ComboBox3.Items.Add("Mailman")
            ComboBox3.Items.Add("City Worker")
            ComboBox3.Items.Add("(Ex)Military Personnel")
            ComboBox3.Items.Add("Lawyer")
            ComboBox3.Items.Add("Self Employed")
            ComboBox3.Items.Add("Inventor")
            ComboBox3.Items.Add("Hobbiest")
            ComboBox3.Items.Add("Artist")
            ComboBox3.Items.Add("Volunteer")
            ComboBox3.Items.Add("Hooker")
            ComboBox3.Items.Add("Pimp")
            ComboBox3.Items.Add("Drug Dealer")
            ComboBox3.Items.Add("Bum")
            ComboBox3.Items.Add("Thief")
            ComboBox3.Items.Add("Raver")
            ComboBox3.Items.Add("Bar Fly")
            ComboBox3.Items.Add("Club Hopper")
            ComboBox3.Items.Add("Cafe Loafer")
            ComboBox3.Items.Add("Gym Member")
            ComboBox3.Items.Add("Hiker/Climber")
            ComboBox3.Items.Add("Jogger/Runner")
            ComboBox3.Items.Add("Skater")
            ComboBox3.Items.Add("Sportsman")
            ComboBox3.Items.Add("Hunter/Fisherman")
            ComboBox3.Items.Add("Student")
            ComboBox3.Items.Add("Teacher")
            ComboBox3.Items.Add("Clergyman")
            ComboBox1.SelectedIndex = 0
            ComboBox2.SelectedIndex = 0
            ComboBox3.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The radio buttons share one group, so this handler also runs when RadioButton1 or
    ''' RadioButton2 is chosen. The Else branch reshows the filter controls in that case.
    ''' </summary>
    Private Sub RadioButton3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        If RadioButton3.Checked = True Then
            ComboBox1.Visible = False
            ComboBox2.Visible = False
            ComboBox3.Visible = False
            Label1.Visible = False
            Label2.Visible = False
        Else
            ComboBox1.Visible = True
            ComboBox2.Visible = True
            ComboBox3.Visible = True
            Label1.Visible = True
            Label2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Picks a row by rejection sampling: draw a random index, test it against the active filter,
    ''' and redraw on a miss. The search is capped at Rows.Count * 6 misses. Example: with 50 rows,
    ''' at most 300 rows are tested before giving up.
    ''' </summary>
    Private Sub generate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles generate.Click
        ' The seed is the current tick count folded into the Integer range, so each click gets a
        ' different sequence.
        Dim randGen As New Random(CInt(Date.Now.Ticks Mod Integer.MaxValue))
        ' The upper bound of Next is exclusive. For 50 rows this yields an index from 0 to 49.
        Dim randBreak As Integer = randGen.Next(0, peopleDT.Rows.Count)
        ' Counts misses. Reaching the cap is the only way the code later tells "no match" apart
        ' from a found row.
        Dim randCounter As Integer = 0
        If RadioButton1.Checked = True Then
            Dim found As Boolean = False
            ' With an empty table the cap is 0, so the loop never runs and no row is indexed. The
            ' result block then reports no match.
            While found = False And randCounter < (peopleDT.Rows.Count * 6)
                ' Or does not short-circuit, so all nine comparisons run on each draw. The row
                ' matches if any of its three cat columns equals any of the three chosen items.
                If peopleDT.Rows(randBreak)("cat1") = ComboBox1.SelectedItem Or peopleDT.Rows(randBreak)("cat2") = ComboBox1.SelectedItem Or peopleDT.Rows(randBreak)("cat3") = ComboBox1.SelectedItem Or peopleDT.Rows(randBreak)("cat1") = ComboBox2.SelectedItem Or peopleDT.Rows(randBreak)("cat2") = ComboBox2.SelectedItem Or peopleDT.Rows(randBreak)("cat3") = ComboBox2.SelectedItem Or peopleDT.Rows(randBreak)("cat1") = ComboBox3.SelectedItem Or peopleDT.Rows(randBreak)("cat2") = ComboBox3.SelectedItem Or peopleDT.Rows(randBreak)("cat3") = ComboBox3.SelectedItem Then
                    found = True
                End If
                ' The counter only grows on a miss. A hit leaves randCounter below the cap, and
                ' the check after the loops relies on that.
                If found = False Then
                    randBreak = randGen.Next(0, peopleDT.Rows.Count)
                    randCounter += 1
                End If
            End While
        End If
        ' When RadioButton3 is checked, neither loop runs and the first random draw is used as-is.
        If RadioButton2.Checked = True Then
            Dim found As Boolean = False
            While found = False And randCounter < (peopleDT.Rows.Count * 6)
                If peopleDT.Rows(randBreak)("special1") = ComboBox1.SelectedItem Or peopleDT.Rows(randBreak)("special2") = ComboBox1.SelectedItem Or peopleDT.Rows(randBreak)("special3") = ComboBox1.SelectedItem Or peopleDT.Rows(randBreak)("special1") = ComboBox2.SelectedItem Or peopleDT.Rows(randBreak)("special2") = ComboBox2.SelectedItem Or peopleDT.Rows(randBreak)("special3") = ComboBox2.SelectedItem Or peopleDT.Rows(randBreak)("special1") = ComboBox3.SelectedItem Or peopleDT.Rows(randBreak)("special2") = ComboBox3.SelectedItem Or peopleDT.Rows(randBreak)("special3") = ComboBox3.SelectedItem Then
                    found = True
                End If
                If found = False Then
                    randBreak = randGen.Next(0, peopleDT.Rows.Count)
                    randCounter += 1
                End If
            End While
        End If
        ' Guards the CheckBox1 assignments below so that showing a person does not rewrite the
        ' file.
        autoGenerate = True
        ' True either when a row was found or when no filter was active and the table has rows.
        ' Example: with 50 rows and no filter, 0 < 300, so the first drawn row is shown.
        If randCounter < (peopleDT.Rows.Count * 6) Then
            nameTextBox.Text = peopleDT.Rows(randBreak).Item(0)
            RaceTextBox.Text = peopleDT.Rows(randBreak).Item(3)
            GenderTextBox.Text = peopleDT.Rows(randBreak).Item(1)
            AgeTextBox.Text = peopleDT.Rows(randBreak).Item(2)
            TextBox1.Text = peopleDT.Rows(randBreak).Item(10)
            ' The used flag is stored as the text "True" or "False", not as a Boolean, so it is
            ' compared as a string.
            If peopleDT.Rows(randBreak).Item(11) = "True" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False
            End If

        Else
            nameTextBox.Text = ""
            RaceTextBox.Text = ""
            GenderTextBox.Text = ""
            AgeTextBox.Text = ""
            ' The description box doubles as the place for the no-match message.
            TextBox1.Text = "A suitable match could not be found."
            CheckBox1.Checked = False
        End If
        ' Clears the guard so that later user clicks on the check box are saved.
        autoGenerate = False
    End Sub

    ''' <summary>
    ''' Runs for both user clicks and code changes. Only user changes, with autoGenerate False,
    ''' update the table and save it.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If autoGenerate = False Then
            ' Every row whose name equals the displayed name gets the flag. Duplicate names are
            ' therefore all updated together.
            For Each peopleDR In peopleDT.Rows
                If peopleDR(0) = nameTextBox.Text Then
                    If CheckBox1.Checked = True Then
                        ' Written as text to keep the same "True"/"False" form the reader and
                        ' generate_Click expect.
                        peopleDR(11) = "True"
                    Else
                        peopleDR(11) = "False"
                    End If
                End If
            Next
            ' Recreates the file from the whole table, replacing its previous contents. The
            ' element and attribute names here must match what the load and generate code look up:
            ' "person", "cat1", "special1" and so on.
            Dim people As XmlWriter = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Random People.jpf")
            people.WriteStartDocument()
            people.WriteStartElement("people")
            For Each peopleDR In peopleDT.Rows
                people.WriteStartElement("person")
                ' The attribute order written here fixes the column order the next load will
                ' infer. Changing it would shift the positional indexes used throughout the form.
                people.WriteAttributeString("name", peopleDR(0))
                people.WriteAttributeString("gender", peopleDR(1))
                people.WriteAttributeString("age", peopleDR(2))
                people.WriteAttributeString("race", peopleDR(3))
                people.WriteAttributeString("cat1", peopleDR(4))
                people.WriteAttributeString("special1", peopleDR(5))
                people.WriteAttributeString("cat2", peopleDR(6))
                people.WriteAttributeString("special2", peopleDR(7))
                people.WriteAttributeString("cat3", peopleDR(8))
                people.WriteAttributeString("special3", peopleDR(9))
                people.WriteAttributeString("descript", peopleDR(10))
                people.WriteAttributeString("used", peopleDR(11))
                people.WriteEndElement()
                people.Flush()
            Next
            people.WriteEndElement()
            ' The root element is closed before WriteEndDocument, and Close completes and releases
            ' the file.
            people.Flush()
            people.WriteEndDocument()
            people.Close()
        End If
        ' Resets the guard in every case, including after a code-driven change.
        autoGenerate = False
    End Sub

    ''' <summary>
    ''' Clears every used flag in the table and writes the table back in the same format as the
    ''' check box handler. Both the in-memory rows and the file end up all "False".
    ''' </summary>
    Private Sub markAllUnused_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles markAllUnused.Click
        Dim people As XmlWriter = XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Random People.jpf")
        people.WriteStartDocument()
        people.WriteStartElement("people")
        For Each peopleDR In peopleDT.Rows
            ' If the displayed person is in the table, the check box is cleared to match. The
            ' guard stops that change from starting a second rewrite of the same file while this
            ' writer still has it open.
            If peopleDR(0) = nameTextBox.Text Then
                autoGenerate = True
                CheckBox1.Checked = False
                autoGenerate = False
            End If
            ' The flag is set before the row is written, so the file receives the cleared value.
            peopleDR(11) = "False"
            people.WriteStartElement("person")
            people.WriteAttributeString("name", peopleDR(0))
            people.WriteAttributeString("gender", peopleDR(1))
            people.WriteAttributeString("age", peopleDR(2))
            people.WriteAttributeString("race", peopleDR(3))
            people.WriteAttributeString("cat1", peopleDR(4))
            people.WriteAttributeString("special1", peopleDR(5))
            people.WriteAttributeString("cat2", peopleDR(6))
            people.WriteAttributeString("special2", peopleDR(7))
            people.WriteAttributeString("cat3", peopleDR(8))
            people.WriteAttributeString("special3", peopleDR(9))
            people.WriteAttributeString("descript", peopleDR(10))
            people.WriteAttributeString("used", peopleDR(11))
            people.WriteEndElement()
            people.Flush()
        Next
        people.WriteEndElement()
        people.Flush()
        people.WriteEndDocument()
        people.Close()
        ' Shown only after the writer is closed, so the file is complete when the user sees this.
        MsgBox("All people are now marked as unused.", vbOKOnly + vbInformation, "Woo-Hoo!")
    End Sub

    Private Sub matchName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matchName.Click
        ' In Visual Basic an empty string equals vbNullString, so an empty box takes the warning
        ' branch.
        If matchNameTextBox.Text <> vbNullString Then
            Dim matchFound As Boolean = False
            ' The loop does not stop at the first match. If several rows share the name, each one
            ' overwrites the menuOne fields and reopens the window, so the last match is shown.
            For Each peopleDR In peopleDT.Rows
                If peopleDR(0) = matchNameTextBox.Text Then
                    ' Hands menuOne the live table and the matched row's fields; the row's text
                    ' flag is converted to a Boolean here.
                    menuOne.peopleDT2 = peopleDT
                    menuOne.crossPersonName = peopleDR(0)
                    menuOne.crossPersonRace = peopleDR(3)
                    menuOne.crossPersonGender = peopleDR(1)
                    menuOne.crossPersonAge = peopleDR(2)
                    menuOne.crossPersonDescript = peopleDR(10)
                    If peopleDR(11) = "True" Then
                        menuOne.crossPersonUsed = True
                    Else
                        menuOne.crossPersonUsed = False
                    End If
                    matchFound = True
                    ' menuOne's fields are all set before the window is closed and shown again, so
                    ' the new values are in place when it opens.
                    secondRandomPerson.Close()
                    secondRandomPerson.Show()
                End If
            Next
            ' The flag is needed because the loop runs through every row, and matches are not
            ' otherwise recorded.
            If matchFound = False Then
                MsgBox("The name " & matchNameTextBox.Text & " was not found in the database.  Please check and make sure that you typed it correctly.", vbOKOnly + vbExclamation, "Warning")
            End If
        Else
            MsgBox("Please enter a name to match.", vbOKOnly + vbExclamation, "Warning")
        End If
    End Sub
End Class
