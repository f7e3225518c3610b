''' <summary>
''' Shows one person's details, copied from menuOne's shared crossPerson values, and lets the user
''' toggle that person's used flag. Load sets the checkbox while autoGenerate is True, so the change
''' handler does nothing then. A user toggle updates column 11 of the matching rows in
''' menuOne.peopleDT2 and rewrites the whole table to the Random People XML file.
''' </summary>
Public Class secondRandomPerson
    ''' <summary>
    ''' While True, CheckBox1_CheckedChanged neither edits rows nor writes the file.
    ''' </summary>
    Dim autoGenerate As Boolean = False
    Dim peopleDR As DataRow

    Private Sub secondRandomPerson_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nameTextBox.Text = menuOne.crossPersonName
        RaceTextBox.Text = menuOne.crossPersonRace
        GenderTextBox.Text = menuOne.crossPersonGender
        AgeTextBox.Text = menuOne.crossPersonAge
        TextBox1.Text = menuOne.crossPersonDescript
        ' Setting Checked raises CheckedChanged only if the value changes; the flag turns that
        ' event into a no-op.
        autoGenerate = True
        CheckBox1.Checked = menuOne.crossPersonUsed
        autoGenerate = False
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If autoGenerate = False Then
            For Each peopleDR In menuOne.peopleDT2.Rows
                ' Matches on the name box text, so every row with that name gets the same flag.
                If peopleDR(0) = nameTextBox.Text Then
                    If CheckBox1.Checked = True Then
                        peopleDR(11) = "True"
                    Else
                        peopleDR(11) = "False"
                    End If
                End If
            Next
            ' XmlWriter.Create replaces the file, so all rows must be written back, not only the
            ' changed one.
            Dim xmlWriter As Xml.XmlWriter = Xml.XmlWriter.Create(AppDomain.CurrentDomain.BaseDirectory & "Jackpoint Files\DBs\Random People.jpf")
            xmlWriter.WriteStartDocument()
            xmlWriter.WriteStartElement("people")
            For Each peopleDR In menuOne.peopleDT2.Rows
                xmlWriter.WriteStartElement("person", Nothing)
                xmlWriter.WriteAttributeString("name", peopleDR(0))
                xmlWriter.WriteAttributeString("gender", peopleDR(1))
                xmlWriter.WriteAttributeString("age", peopleDR(2))
                xmlWriter.WriteAttributeString("race", peopleDR(3))
                xmlWriter.WriteAttributeString("cat1", peopleDR(4))
                xmlWriter.WriteAttributeString("special1", peopleDR(5))
                xmlWriter.WriteAttributeString("cat2", peopleDR(6))
                xmlWriter.WriteAttributeString("special2", peopleDR(7))
                xmlWriter.WriteAttributeString("cat3", peopleDR(8))
                xmlWriter.WriteAttributeString("special3", peopleDR(9))
                xmlWriter.WriteAttributeString("descript", peopleDR(10))
                ' Holds the string "True" or "False" set above.
                xmlWriter.WriteAttributeString("used", peopleDR(11))
                xmlWriter.WriteEndElement()
                xmlWriter.Flush()
            Next
            xmlWriter.WriteEndElement()
            xmlWriter.Flush()
            xmlWriter.WriteEndDocument()
            xmlWriter.Close()
        End If
        autoGenerate = False
    End Sub

End Class
