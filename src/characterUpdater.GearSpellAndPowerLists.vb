' Fills the form's gear, spell and adept-power combo boxes from data tables. populateGear and
' populatePowers call checkBooks with each row's "book" value and read the shared flag
' skipItemFromDisallowedBook right afterwards to decide whether to list the row, then reset that
' flag to False when done. Gear rows come from menuOne.gearDT, with the category in column 6 and
' the name in column 0. Cyberware comes from menuOne.cyberDT and decks from deckDT. populateSpells
' chooses spell groups from magicType and, for shamanists, the totem index, and hands the loading
' to addAllSpells and addSpellsOfType.
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills one group of gear lists when all is False, or every gear list when all is True. The
    ''' category must match one of the literal strings exactly, and any other value changes nothing.
    ''' For example, populateGear("Tools", False) clears survivalToolsComBox and lists every allowed
    ''' row whose column 6 is "Survival" or "Tools".
    ''' </summary>
    Public Sub populateGear(ByVal catagory As String, ByVal all As Boolean)
        ' These category blocks are separate Ifs, not ElseIf, but their strings do not overlap, so
        ' at most one block runs on a call.
        If all = False Then
            If catagory = "Electronics: Personal" Or catagory = "Electronics: Communication" Then
                EPerComComBox.Items.Clear()
                ' The loop variable is the shared field menuOne.gearDR, so after the loop that
                ' field holds the last row of gearDT.
                For Each menuOne.gearDR In menuOne.gearDT.Rows
                    If menuOne.gearDR(6) = "Electronics: Personal" Or menuOne.gearDR(6) = "Electronics: Communication" Then
                        ' The flag is read immediately after checkBooks runs for this row, so each
                        ' row is judged on its own book.
                        checkBooks(menuOne.gearDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EPerComComBox.Items.Add(menuOne.gearDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Electronics: Surveillance" Or catagory = "Electronics: Security" Then
                ESuSeComBox.Items.Clear()
                For Each menuOne.gearDR In menuOne.gearDT.Rows
                    If menuOne.gearDR(6) = "Electronics: Surveillance" Or menuOne.gearDR(6) = "Electronics: Security" Then
                        checkBooks(menuOne.gearDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            ESuSeComBox.Items.Add(menuOne.gearDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Survival" Or catagory = "Tools" Then
                survivalToolsComBox.Items.Clear()
                For Each menuOne.gearDR In menuOne.gearDT.Rows
                    If menuOne.gearDR(6) = "Survival" Or menuOne.gearDR(6) = "Tools" Then
                        checkBooks(menuOne.gearDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            survivalToolsComBox.Items.Add(menuOne.gearDR(0))
                        End If
                    End If
                Next
            End If
            ' "Deck" reads from deckDT, not gearDT, and lists every allowed deck without a
            ' category test. Gear rows tagged "Decking" go to riggingComBox instead.
            If catagory = "Deck" Then
                deckingComBox.Items.Clear()
                For Each deckDR In deckDT.Rows
                    checkBooks(deckDR("book"))
                    If skipItemFromDisallowedBook = False Then
                        deckingComBox.Items.Add(deckDR(0))
                    End If
                Next
            End If
            ' Three categories share one list, so asking for any one of them rebuilds the list for
            ' all three.
            If catagory = "Rigging" Or catagory = "Chip" Or catagory = "Decking" Then
                riggingComBox.Items.Clear()
                For Each menuOne.gearDR In menuOne.gearDT.Rows
                    If menuOne.gearDR(6) = "Rigging" Or menuOne.gearDR(6) = "Chip" Or menuOne.gearDR(6) = "Decking" Then
                        checkBooks(menuOne.gearDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            riggingComBox.Items.Add(menuOne.gearDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Magical" Then
                magicGearComBox.Items.Clear()
                For Each menuOne.gearDR In menuOne.gearDT.Rows
                    If menuOne.gearDR(6) = "Magical" Then
                        checkBooks(menuOne.gearDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            magicGearComBox.Items.Add(menuOne.gearDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Miscellaneous" Then
                miscGearComBox.Items.Clear()
                For Each menuOne.gearDR In menuOne.gearDT.Rows
                    If menuOne.gearDR(6) = "Miscellaneous" Then
                        checkBooks(menuOne.gearDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            miscGearComBox.Items.Add(menuOne.gearDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Chemistry" Then
                ChemComBox.Items.Clear()
                For Each menuOne.gearDR In menuOne.gearDT.Rows
                    If menuOne.gearDR(6) = "Chemistry" Then
                        checkBooks(menuOne.gearDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            ChemComBox.Items.Add(menuOne.gearDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Armor" Then
                armorComBox.Items.Clear()
                For Each menuOne.gearDR In menuOne.gearDT.Rows
                    If menuOne.gearDR(6) = "Armor" Then
                        checkBooks(menuOne.gearDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            armorComBox.Items.Add(menuOne.gearDR(0))
                        End If
                    End If
                Next
            End If
            ' All three categories rebuild CyberComBox from every allowed row of cyberDT, with no
            ' per-category filter.
            If catagory = "Cyberware" Or catagory = "Bioware" Or catagory = "Nanoware" Then
                CyberComBox.Items.Clear()
                For Each menuOne.cyberDR In menuOne.cyberDT.Rows
                    checkBooks(menuOne.cyberDR("book"))
                    If skipItemFromDisallowedBook = False Then
                        CyberComBox.Items.Add(menuOne.cyberDR(0))
                    End If
                Next
            End If
        Else
            ' All ten lists are cleared first, so the single pass below can append without
            ' creating duplicates.
            EPerComComBox.Items.Clear()
            ESuSeComBox.Items.Clear()
            survivalToolsComBox.Items.Clear()
            deckingComBox.Items.Clear()
            riggingComBox.Items.Clear()
            magicGearComBox.Items.Clear()
            ChemComBox.Items.Clear()
            miscGearComBox.Items.Clear()
            armorComBox.Items.Clear()
            CyberComBox.Items.Clear()
            For Each menuOne.gearDR In menuOne.gearDT.Rows
                ' Here checkBooks runs for every gear row before the category test, whereas the
                ' single-category branch checks only rows of the wanted category. Rows in a
                ' category not tested below are dropped.
                checkBooks(menuOne.gearDR("book"))
                If skipItemFromDisallowedBook = False Then
                    ' A row's column 6 holds one value and the tests below use disjoint strings,
                    ' so each row lands in at most one list.
                    If menuOne.gearDR(6) = "Electronics: Personal" Or menuOne.gearDR(6) = "Electronics: Communication" Then
                        EPerComComBox.Items.Add(menuOne.gearDR(0))
                    End If
                    If menuOne.gearDR(6) = "Electronics: Surveillance" Or menuOne.gearDR(6) = "Electronics: Security" Then
                        ESuSeComBox.Items.Add(menuOne.gearDR(0))
                    End If
                    If menuOne.gearDR(6) = "Survival" Or menuOne.gearDR(6) = "Tools" Then
                        survivalToolsComBox.Items.Add(menuOne.gearDR(0))
                    End If
                    If menuOne.gearDR(6) = "Rigging" Or menuOne.gearDR(6) = "Chip" Or menuOne.gearDR(6) = "Decking" Then
                        riggingComBox.Items.Add(menuOne.gearDR(0))
                    End If
                    If menuOne.gearDR(6) = "Magical" Then
                        magicGearComBox.Items.Add(menuOne.gearDR(0))
                    End If
                    If menuOne.gearDR(6) = "Miscellaneous" Then
                        miscGearComBox.Items.Add(menuOne.gearDR(0))
                    End If
                    If menuOne.gearDR(6) = "Chemistry" Then
                        ChemComBox.Items.Add(menuOne.gearDR(0))
                    End If
                    If menuOne.gearDR(6) = "Armor" Then
                        armorComBox.Items.Add(menuOne.gearDR(0))
                    End If
                End If
            Next
            ' Cyberware and decks have their own tables, so they are loaded in separate passes
            ' after the gear pass.
            For Each menuOne.cyberDR In menuOne.cyberDT.Rows
                checkBooks(menuOne.cyberDR("book"))
                If skipItemFromDisallowedBook = False Then
                    CyberComBox.Items.Add(menuOne.cyberDR(0))
                End If
            Next
            For Each deckDR In deckDT.Rows
                checkBooks(deckDR("book"))
                If skipItemFromDisallowedBook = False Then
                    deckingComBox.Items.Add(deckDR(0))
                End If
            Next
        End If
        ' The flag may still be True from the last row checked. Clearing it keeps a later reader
        ' that does not call checkBooks first from skipping an item.
        skipItemFromDisallowedBook = False

    End Sub
    ''' <summary>
    ''' Rebuilds spellsComBox for the current magicType. A magicType not matched below leaves the
    ''' list empty after the Clear.
    ''' </summary>
    Public Sub populateSpells()
        spellsComBox.Items.Clear()
        ' These three types take the whole spell table through addAllSpells. Each elementalist
        ' type below takes one spell type.
        If magicType = "full" Or magicType = "hsorcerer" Or magicType = "ssorcerer" Then
            addAllSpells()
        End If
        If magicType = "aelementalist" Then
            addSpellsOfType("Detection", "yes")
        End If
        If magicType = "felementalist" Then
            addSpellsOfType("Combat", "yes")
        End If
        If magicType = "welementalist" Then
            addSpellsOfType("Illusion", "yes")
        End If
        If magicType = "eelementalist" Then
            addSpellsOfType("Manipulation", "yes")
        End If
        ' For shamanists the spells depend on the position of the selected totem, not its text.
        ' Indices 0, 4 and 11, any index above 18, and -1 (no selection) match no block and add
        ' nothing.
        If magicType = "shamanist" Then
            ' Indices 1 and 2 load the same spell type, as do 5, 6 and 7.
            If totemsComBox.SelectedIndex = 1 Then
                addSpellsOfType("Health", "yes")
            End If
            If totemsComBox.SelectedIndex = 2 Then
                addSpellsOfType("Health", "yes")
            End If
            If totemsComBox.SelectedIndex = 3 Then
                addSpellsOfType("Illusion", "yes")
            End If
            If totemsComBox.SelectedIndex = 5 Then
                addSpellsOfType("Detection", "yes")
            End If
            If totemsComBox.SelectedIndex = 6 Then
                addSpellsOfType("Detection", "yes")
            End If
            If totemsComBox.SelectedIndex = 7 Then
                addSpellsOfType("Detection", "yes")
            End If
            ' Several totems make a second call with "no" for another spell type after the "yes"
            ' call. For example, index 16 calls Detection with "yes", then Illusion and Health
            ' with "no".
            If totemsComBox.SelectedIndex = 8 Then
                addSpellsOfType("Combat", "yes")
                addSpellsOfType("Detection", "no")
            End If
            If totemsComBox.SelectedIndex = 9 Then
                addSpellsOfType("Combat", "yes")
            End If
            If totemsComBox.SelectedIndex = 10 Then
                addSpellsOfType("Detection", "yes")
                addSpellsOfType("Health", "no")
            End If
            If totemsComBox.SelectedIndex = 12 Then
                addSpellsOfType("Manipulation", "yes")
            End If
            If totemsComBox.SelectedIndex = 13 Then
                addSpellsOfType("Detection", "yes")
                addSpellsOfType("Illusion", "no")
            End If
            If totemsComBox.SelectedIndex = 14 Then
                addSpellsOfType("Manipulation", "yes")
            End If
            If totemsComBox.SelectedIndex = 15 Then
                addSpellsOfType("Combat", "yes")
                addSpellsOfType("Detection", "no")
            End If
            If totemsComBox.SelectedIndex = 16 Then
                addSpellsOfType("Detection", "yes")
                addSpellsOfType("Illusion", "no")
                addSpellsOfType("Health", "no")
            End If
            If totemsComBox.SelectedIndex = 17 Then
                addSpellsOfType("Combat", "yes")
                addSpellsOfType("Detection", "no")
            End If
            ' Index 18 is the only totem index that loads the whole spell table, as the full-magic
            ' types do.
            If totemsComBox.SelectedIndex = 18 Then
                addAllSpells()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds powersComBox from every row of powersDT whose book passes checkBooks, listing the
    ''' value in column 0.
    ''' </summary>
    Public Sub populatePowers()
        powersComBox.Items.Clear()
        For Each powersDR In powersDT.Rows
            checkBooks(powersDR("book"))
            If skipItemFromDisallowedBook = False Then
                powersComBox.Items.Add(powersDR(0))
            End If
        Next
        ' Reset for the same reason as at the end of populateGear, because the last powers row
        ' checked may have left the flag True.
        skipItemFromDisallowedBook = False
    End Sub

End Class
