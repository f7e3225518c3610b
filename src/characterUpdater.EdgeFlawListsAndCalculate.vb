Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column 2 of each row is the category and column 0 is the name shown in the list. A catagory
    ''' string matching none of the eight names clears and fills nothing when all is False.
    ''' </summary>
    Public Sub populateEdgesFlaws(ByVal catagory As String, ByVal all As Boolean)
        If all = False Then    'if they're not adding all, but populating the appropriate catagory in the search box
            If catagory = "Attributes" Then
                EFAttribComBox.Items.Clear()
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(2) = "Attributes" Then
                        ' checkBooks runs before each flag test because skipItemFromDisallowedBook
                        ' is read fresh for every row, and the flag decides whether this row is
                        ' added.
                        checkBooks(edgesFlawsDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EFAttribComBox.Items.Add(edgesFlawsDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Skills" Then
                EFSkillsComBox.Items.Clear()
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(2) = "Skills" Then
                        checkBooks(edgesFlawsDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EFSkillsComBox.Items.Add(edgesFlawsDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Physical" Then
                EFPhysicalComBox.Items.Clear()
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(2) = "Physical" Then
                        checkBooks(edgesFlawsDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EFPhysicalComBox.Items.Add(edgesFlawsDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Mental" Then
                EFMentalComBox.Items.Clear()
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(2) = "Mental" Then
                        checkBooks(edgesFlawsDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EFMentalComBox.Items.Add(edgesFlawsDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Social" Then
                EFSocialComBox.Items.Clear()
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(2) = "Social" Then
                        checkBooks(edgesFlawsDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EFSocialComBox.Items.Add(edgesFlawsDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Magical" Then
                EFMagicalComBox.Items.Clear()
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(2) = "Magical" Then
                        checkBooks(edgesFlawsDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EFMagicalComBox.Items.Add(edgesFlawsDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Matrix" Then
                EFMatrixComBox.Items.Clear()
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(2) = "Matrix" Then
                        checkBooks(edgesFlawsDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EFMatrixComBox.Items.Add(edgesFlawsDR(0))
                        End If
                    End If
                Next
            End If
            If catagory = "Miscellaneous" Then
                EFMiscComBox.Items.Clear()
                For Each edgesFlawsDR In edgesFlawsDT.Rows
                    If edgesFlawsDR(2) = "Miscellaneous" Then
                        checkBooks(edgesFlawsDR("book"))
                        If skipItemFromDisallowedBook = False Then
                            EFMiscComBox.Items.Add(edgesFlawsDR(0))
                        End If
                    End If
                Next
            End If
        Else            'add all is selected
            EFAttribComBox.Items.Clear()  'clear all of them
            EFSkillsComBox.Items.Clear()
            EFPhysicalComBox.Items.Clear()
            EFMentalComBox.Items.Clear()
            EFSocialComBox.Items.Clear()
            EFMagicalComBox.Items.Clear()
            EFMatrixComBox.Items.Clear()
            EFMiscComBox.Items.Clear()
            ' In add-all mode a row whose category matches none of the eight names is dropped
            ' silently.
            For Each edgesFlawsDR In edgesFlawsDT.Rows      'then just pop them all in
                checkBooks(edgesFlawsDR("book"))
                If skipItemFromDisallowedBook = False Then
                    If edgesFlawsDR(2) = "Attributes" Then
                        EFAttribComBox.Items.Add(edgesFlawsDR(0))
                    End If
                    If edgesFlawsDR(2) = "Skills" Then
                        EFSkillsComBox.Items.Add(edgesFlawsDR(0))
                    End If
                    If edgesFlawsDR(2) = "Physical" Then
                        EFPhysicalComBox.Items.Add(edgesFlawsDR(0))
                    End If
                    If edgesFlawsDR(2) = "Mental" Then
                        EFMentalComBox.Items.Add(edgesFlawsDR(0))
                    End If
                    If edgesFlawsDR(2) = "Social" Then
                        EFSocialComBox.Items.Add(edgesFlawsDR(0))
                    End If
                    If edgesFlawsDR(2) = "Magical" Then
                        EFMagicalComBox.Items.Add(edgesFlawsDR(0))
                    End If
                    If edgesFlawsDR(2) = "Matrix" Then
                        EFMatrixComBox.Items.Add(edgesFlawsDR(0))
                    End If
                    If edgesFlawsDR(2) = "Miscellaneous" Then
                        EFMiscComBox.Items.Add(edgesFlawsDR(0))
                    End If
                End If
            Next
        End If

        ' The flag is cleared so a value left by the last row checked cannot carry into the next
        ' caller.
        skipItemFromDisallowedBook = False

    End Sub

    Public Sub setMax()     'handles setting max for various statistics, with conditionals for spells and conjure that can exceed the limit for various attributes

        ' Limits are restored from the originals on every call, so repeated calls never stack
        ' reductions or conjured raises on top of each other.
        bodyLimitNum = originalBodyLimitNum         'set limit to original limit with no modifications, for every attribute
        quickLimitNum = originalQuickLimitNum
        strLimitNum = originalStrLimitNum
        charLimitNum = originalCharLimitNum
        intelLimitNum = originalIntelLimitNum
        willLimitNum = originalWillLimitNum

        If raceComBox.SelectedIndex = 19 Then                   'set additional animal attribute limts if they are selected
            animalBodyLimitNum = originalAnimalBodyLimitNum
            animalQuickLimitNum = originalAnimalQuickLimitNum
            animalStrLimitNum = originalAnimalStrLimitNum
        End If

        Dim infirmCount As Integer

        ' Later checks overwrite earlier ones, so with several flags set the highest level taken
        ' wins; with none set the count stays 0.
        infirmCount = 0                             'gets the infirmity level taken, which is subtracted from the max physical attributes
        If infirmOne = True Then
            infirmCount = 1
        End If
        If infirmTwo = True Then
            infirmCount = 2
        End If
        If infirmThree = True Then
            infirmCount = 3
        End If
        If infirmFour = True Then
            infirmCount = 4
        End If
        If infirmFive = True Then
            infirmCount = 5
        End If

        ' The max is the original limit plus 50%, rounded up, less the infirmity level. For
        ' example a limit of 5 gives Ceiling(7.5) = 8, and infirmity level 2 brings it to 6. Only
        ' body, quickness and strength lose the infirmity.
        bodyMax = CInt(Math.Ceiling(originalBodyLimitNum * 1.5) - infirmCount)          'then creates a MAX number to be used in the max statisitc numeric up down
        quickMax = CInt(Math.Ceiling(originalQuickLimitNum * 1.5) - infirmCount)
        strMax = CInt(Math.Ceiling(originalStrLimitNum * 1.5) - infirmCount)
        intelMax = CInt(Math.Ceiling(originalIntelLimitNum * 1.5))
        charMax = CInt(Math.Ceiling(originalCharLimitNum * 1.5))
        willMax = CInt(Math.Ceiling(originalWillLimitNum * 1.5))

        If raceComBox.SelectedIndex = 19 Then               'sets the extra animal attribute max if needed
            animalBodyMax = CInt(Math.Ceiling(originalAnimalBodyLimitNum * 1.5) - infirmCount)
            animalQuickMax = CInt(Math.Ceiling(originalAnimalQuickLimitNum * 1.5) - infirmCount)
            animalStrMax = CInt(Math.Ceiling(originalAnimalStrLimitNum * 1.5) - infirmCount)
        End If

        ' Only the physical limits can exceed their max, since infirmity lowers just those;
        ' intelligence, charisma and willpower maxes are never below their limits for non-negative
        ' limits.
        If bodyMax < bodyLimitNum Then                  'if the body limit is greater than the max, set the body limit equal to the max, stops some odd glitches with the numeric up down and conjuration
            bodyLimitNum = bodyMax
        End If

        If strMax < strLimitNum Then
            strLimitNum = strMax
        End If

        If quickMax < quickLimitNum Then
            quickLimitNum = quickMax
        End If

        If raceComBox.SelectedIndex = 19 Then               'if the animal max is less than the animal limit, set them equal, same as for standard attributes
            If animalBodyMax < animalBodyLimitNum Then
                animalBodyLimitNum = animalBodyMax
            End If
            If animalQuickMax < animalQuickLimitNum Then
                animalQuickLimitNum = animalQuickMax
            End If
            If animalStrMax < animalStrLimitNum Then
                animalStrLimitNum = animalStrMax
            End If
        End If

        If limitsCheckBox.Checked = True Then
            ' Setting a NumericUpDown Maximum below its Value pulls the Value down to it. When the
            ' value is already above limit plus edges, using the full max keeps the entered value.
            ' For example, with a limit of 6, edge 1 and max 9, a value of 8 keeps Maximum 9,
            ' while a value of 6 gets Maximum 7.
            If bodyNat.Value > bodyLimitNum + bodyEdgeHolder Then           'checks the box, and if the numeric up down value is higher than the limit + edges, run the next code
                bodyNat.Maximum = bodyMax                                       'sets the numeric up max to bodymax, which is the current limit plus 50%. This allows the numericup
            Else                                                                'down box to remain higher than the limit, and lets the user to keep from accidentally going back
                bodyNat.Maximum = bodyLimitNum + bodyEdgeHolder                 'down to the limit without the box
            End If
            If quickNat.Value > quickLimitNum + quickEdgeHolder Then
                quickNat.Maximum = quickMax
            Else
                quickNat.Maximum = quickLimitNum + quickEdgeHolder
            End If
            If strNat.Value > strLimitNum + strEdgeHolder Then
                strNat.Maximum = strMax
            Else
                strNat.Maximum = strLimitNum + strEdgeHolder
            End If
            If intelNat.Value > intelLimitNum + intelEdgeHolder Then
                intelNat.Maximum = intelMax
            Else
                intelNat.Maximum = intelLimitNum + intelEdgeHolder
            End If
            If charNat.Value > charLimitNum + charEdgeHolder Then
                charNat.Maximum = charMax
            Else
                charNat.Maximum = charLimitNum + charEdgeHolder
            End If
            If willNat.Value > willLimitNum + willEdgeHolder Then
                willNat.Maximum = willMax
            Else
                willNat.Maximum = willLimitNum + willEdgeHolder
            End If
            If animalBodyNat.Value > animalBodyLimitNum + animalBodyEdgeHolder Then           'checks the animal attributes, similarly
                animalBodyNat.Maximum = animalBodyMax
            Else
                animalBodyNat.Maximum = animalBodyLimitNum + animalBodyEdgeHolder
            End If
            If animalStrNat.Value > animalStrLimitNum + animalStrEdgeHolder Then
                animalStrNat.Maximum = animalStrMax
            Else
                animalStrNat.Maximum = animalStrLimitNum + animalStrEdgeHolder
            End If
            If animalQuickNat.Value > animalQuickLimitNum + animalQuickEdgeHolder Then
                animalQuickNat.Maximum = animalQuickMax
            Else
                animalQuickNat.Maximum = animalQuickLimitNum + animalQuickEdgeHolder
            End If
            bodLimit.Text = CStr(bodyLimitNum + bodyEdgeHolder)             'need to set the limit boxes in case the form is already open and the values were increased by conjuring
            quickLimit.Text = CStr(quickLimitNum + quickEdgeHolder)
            strLimit.Text = CStr(strLimitNum + strEdgeHolder)
            charLimit.Text = CStr(charLimitNum + charEdgeHolder)
            intelLimit.Text = CStr(intelLimitNum + intelEdgeHolder)
            willLimit.Text = CStr(willLimitNum + willEdgeHolder)
            animalBodyLimit.Text = CStr(animalBodyLimitNum + animalBodyEdgeHolder)
            animalQuickLimit.Text = CStr(animalQuickLimitNum + animalQuickEdgeHolder)
            animalStrLimit.Text = CStr(animalStrLimitNum + animalStrEdgeHolder)
        Else                'if not checked, sets all maximums to standard max, allowing as high as 50% increase in attributes greater than limit
            bodyNat.Maximum = bodyMax
            quickNat.Maximum = quickMax
            strNat.Maximum = strMax
            charNat.Maximum = charMax
            intelNat.Maximum = intelMax
            willNat.Maximum = willMax

            animalBodyNat.Maximum = animalBodyMax
            animalQuickNat.Maximum = animalQuickMax
            animalStrNat.Maximum = animalStrMax
        End If
    End Sub

    Public Sub hideAnimalStats()             'hides animal stats if you're not playing as an animal
        animalLabel1.Hide()
        animalLabel2.Hide()
        animalLabel3.Hide()
        animalLabel4.Hide()
        animalLabel5.Hide()
        animalLabel6.Hide()
        animalLabel7.Hide()
        animalBodyNat.Hide()
        animalQuickNat.Hide()
        animalStrNat.Hide()
        animalReactNat.Hide()
        animalCombatP.Hide()
        animalBodyLimit.Hide()
        animalQuickLimit.Hide()
        animalStrLimit.Hide()
        ' The loop variable is shared by all three loops below and carries no value between them.
        Dim animalAttributeEraser As Integer = 0                        'handles resetting animal stats if you're playing as a dragon, and then changing back to another race
        If animalBodyNat.Value > animalBodyNat.Minimum Then         'basically lowers the animal attributes until they reach their minimum
            Dim count, add As Integer
            add = 1
            ' The value is stepped down one at a time, count = Value - Minimum times, so it ends
            ' exactly at Minimum. For example a value of 5 with minimum 1 takes four steps to
            ' reach 1.
            count = animalBodyNat.Value - animalBodyNat.Minimum
            For animalAttributeEraser = add To count
                animalBodyNat.Value = animalBodyNat.Value - 1
            Next
        End If
        If animalQuickNat.Value > animalQuickNat.Minimum Then
            Dim count, add As Integer
            add = 1
            count = animalQuickNat.Value - animalQuickNat.Minimum
            For animalAttributeEraser = add To count
                animalQuickNat.Value = animalQuickNat.Value - 1
            Next
        End If
        If animalStrNat.Value > animalStrNat.Minimum Then
            Dim count, add As Integer
            add = 1
            count = animalStrNat.Value - animalStrNat.Minimum
            For animalAttributeEraser = add To count
                animalStrNat.Value = animalStrNat.Value - 1
            Next

        End If
        ' Hiding the animal stats always ends shapeshifter mode.
        shapeshifter = False
    End Sub

    Public Sub calculate()          'this handles calculations for the form
        ' Each augmented attribute is the natural value plus its augment total, and later pools
        ' read these numbers. They must be set before the reaction and pool lines below.
        intelAugNum = CInt(intelNat.Value + totalIntelAugments)         'total attribute augments from implants and such
        IntelAug.Text = CStr(intelAugNum)
        willAugNum = CInt(willNat.Value + totalWillAugments)
        WillAug.Text = CStr(willAugNum)
        charAugNum = CInt(charNat.Value + totalCharAugments)
        CharAug.Text = CStr(charAugNum)
        strAugNum = CInt(strNat.Value + totalStrAugments)
        StrAug.Text = CStr(strAugNum)
        quickAugNum = CInt(quickNat.Value + totalQuickAugments)
        QuickAug.Text = CStr(quickAugNum)
        bodyAugNum = CInt(bodyNat.Value + totalBodyAugments)
        BodAug.Text = CStr(bodyAugNum)

        ' The "/" operator gives a Double, so Math.Floor rounds the half down. For example
        ' augmented quickness 6 and intelligence 5 with no wired or replaced muscle give Floor(11
        ' / 2) = 5, before reaction augments and adapt improvement are added.
        reactAugNum = CInt(Math.Floor((quickAugNum - moveByWireAmount - muscleReplaceAmount + intelAugNum) / 2) + totalReactAugments + adaptReactionImprovement)
        ReactAug.Text = CStr(reactAugNum)     'from edges/flaws, usually cyberware
        '       ReactNat is displayed, reactAugNum is stored as reaction.
        ReactNat.Text = CStr(Math.Floor((quickAugNum - moveByWireAmount - muscleReplaceAmount + intelAugNum) / 2) + adaptReactionImprovement)                           'displayed natural

        ' For example quickness 7, intelligence 5 and willpower 4 give Floor(16 / 2) = 8.
        CombatP.Text = CStr(Math.Floor((quickAugNum + intelAugNum + willAugNum) / 2))        'combat pool calculation
        Dim decks As Integer = 0
        Dim computerBonus As Integer
        Dim controlModifiers As Integer = 0
        computerBonus = 0
        Dim taskComputerRating As Integer = 0
        Dim computerRaters As Integer = 0
        Dim taskPoolRating As Integer = 0
        If deckDT2.Rows.Count <> 0 Then
            For Each deckDR In deckDT2.Rows                                    'gathers and totals decking pools
                decks = decks + 1
                ' Each row adds to the deck count, but computerBonus holds only the last row's
                ' column 1, not a sum.
                computerBonus = deckDR(1)
            Next
        End If
        ' controlModifiers counts rig rows, while taskComputerRating and taskPoolRating keep the
        ' value from the last matching row. Three rig rows of levels 1, 3 and 2 leave a rating of
        ' 4.
        For Each menuOne.cyberDR In menuOne.cyberDT2.Rows                              'gathers and totals control pools and task ratings
            If menuOne.cyberDR(0) = "Vehicle Control Rig, Level 1" Then
                controlModifiers = controlModifiers + 1
                taskComputerRating = 2
            End If
            If menuOne.cyberDR(0) = "Vehicle Control Rig, Level 2" Then
                controlModifiers = controlModifiers + 1
                taskComputerRating = 4
            End If
            If menuOne.cyberDR(0) = "Vehicle Control Rig, Level 3" Then
                controlModifiers = controlModifiers + 1
                taskComputerRating = 6
            End If
            If menuOne.cyberDR(0) = "Chipjack Expert Driver" Or menuOne.cyberDR(0) = "Encephalon, Rating 1" Or menuOne.cyberDR(0) = "Encephalon, Rating 2" Then
                computerRaters = computerRaters + 1
                taskPoolRating = menuOne.cyberDR(2)
            End If
        Next
        If computerRaters > 0 Then
            ' taskPoolRating is assigned to Text without CStr and relies on implicit conversion.
            TaskP.Text = taskPoolRating
        Else
            TaskP.Text = ""
        End If
        ' A blank pool means the character has no control rig, and the same rule holds for the
        ' task, decking, spell and astral pools below.
        If controlModifiers > 0 Then                                            'controlRigModifiers calculated here
            If suprathyroid = False Then
                ControlP.Text = CStr(Math.Floor((quickAugNum - moveByWireAmount - muscleTonerAmount - muscleReplaceAmount + intelAugNum) / 2) + taskComputerRating)
            Else    'adjusts control pool to boost due to suprathyroid gland
                ' The extra 1 is taken off before halving. For example quickness 7 and
                ' intelligence 5 give Floor(12 / 2) = 6 without the gland and Floor(11 / 2) = 5
                ' with it, before the rig rating is added.
                ControlP.Text = CStr(Math.Floor((quickAugNum - moveByWireAmount - 1 - muscleTonerAmount - muscleReplaceAmount + intelAugNum) / 2) + taskComputerRating)
            End If
        Else                                                                            'no control rig, so no control pool
            ControlP.Text = ""
        End If
        If decks > 0 Then               'includes deck and link computer
            ' For example intelligence 6 and a computer bonus of 3 give Floor(9 / 3) = 3, plus
            ' mathSpu.
            DeckingP.Text = CStr(Math.Floor((intelAugNum + computerBonus) / 3) + mathSpu)
        Else
            DeckingP.Text = ""
        End If
        If magicNumber > 0 Then
            ' For example intelligence 5, willpower 4 and magic 6 give Floor(15 / 3) = 5.
            SpellP.Text = CStr(Math.Floor((intelAugNum + willAugNum + magicNumber) / 3))                            'spell pool
        Else
            SpellP.Text = ""
        End If
        ' The astral pool is shown only when magicType is exactly "full".
        If magicType = "full" Then              'Astral pool calculation
            AstralP.Text = CStr(Math.Floor((charAugNum + intelAugNum + willAugNum) / 2))
        Else
            AstralP.Text = ""
        End If
        If raceComBox.SelectedIndex = 19 Then
            ' The animal pools use natural animal quickness with no augments, but augmented
            ' intelligence and willpower. For example animal quickness 8, intelligence 5 and
            ' willpower 4 give a combat pool of Floor(17 / 2) = 8.
            animalCombatP.Text = CStr(Math.Floor((animalQuickNat.Value + intelAugNum + willAugNum) / 2))            'animal combat pool and reaction calculated here
            animalReactNat.Text = CStr(Math.Floor((animalQuickNat.Value + intelAugNum) / 2) + adaptReactionImprovement)
        End If
    End Sub
End Class
