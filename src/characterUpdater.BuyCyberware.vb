Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Convert
Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

#Region "Buy Cyberware"
    ''' <summary>
    ''' Buys the catalogue item named by cyberware. It checks availability and exclusions, asks for
    ''' rating, grade and host, charges money and essence or bio, adds the row to menuOne.cyberDT2,
    ''' and updates the character's flags and totals. Each step runs only while stopHere is False.
    ''' </summary>
    Public Sub buyCyberware(ByVal cyberware As String)
        ' One selection dialog serves three uses: the gear for a Chemical Gland, the owned implant
        ' for a repair unit, and the gear for Nantidotes. Before each ShowDialog,
        ' menuOne.focusOrCyber is set to "gland", "cyber", "bio" or "nano". The choice is read
        ' from weaponsForFocus.SelectedItem only after an OK result.
        Dim buyAugment As New multiForm
        ' Supplies the rating through its rating control and, for Skillwires, a maximum through
        ' maxRating. Later steps read rating.Value directly, so they see whatever the control
        ' holds, even when the dialog was cancelled or never shown on that path.
        Dim availabilityForm As New amounts
        ' Offers cyberware grades in cyberGradeComBox and bioware grades in bioGradeComBox; column
        ' 7 of the row being bought decides which box is read. It is shown at most once per
        ' matched row, on either the cyberware or the bioware path.
        Dim bioGradeForm As New bioGrade
        ' Its installComBox returns either "It's on its Own" or the name of an owned item. That
        ' name is then matched against column 0 of cyberDT2 to find the host row.
        Dim installz As New installIntoCyber
        ' Shown only for an item going into a host that is neither an eye nor an ear replacement
        ' and whose catalogue ECU is "0". Its two text boxes are converted to numbers when they
        ' are assigned into the row.
        Dim cyberEcuForm As New ecuEssence
        ' The a1DT columns below name the positions used throughout: 0 name, 1 essence, 2 rating,
        ' 3 ECU, 4 stress, 5 cost, 6 street index, 7 type, 8 special cost, 9 notes, 10 type2, 11
        ' in another piece, 12 piece it's in, 13 availability, 14 book. This method writes the
        ' grade name into position 9 and the chosen grade entry into position 10.
        Dim holder As DataRow = menuOne.cyberDT2.NewRow 'holder holds all of the componenst of the Cyberware being bought.
        ' Set True for any of the three eye replacement hosts, not only the pair; eyeside then
        ' picks the counter and allowance. A True value also means the ECU form and the plain
        ' spendEssence call are skipped.
        Dim eyePair As Boolean = False  'Whether or not a specific body part has been picked - determines if it is removed from that part's essence
        ' Set only for the pair of ear replacements. There is no single-ear case, so any other ear
        ' item is treated as an ordinary ECU host.
        Dim earPair As Boolean = False
        ' Stays "" for ear and ECU hosts. It is never read there, because the eye branches that
        ' test it are reached only when eyePair is True.
        Dim eyeside As String = "" 'Keeps track of if a body part was left, right, or pair.
        ' Despite its name, this holds the price from column 5, not essence. As an Integer, each
        ' fractional product stored into it rounds to the nearest whole number, with halves going
        ' to even, so 1001 * 0.8 = 800.8 is stored as 801.
        Dim cyberEssCost As Integer  'These three lines create a string of what the modified values are.
        ' Holds essence for cyberware and the bio index for bioware, both read from column 1. It
        ' is rounded to two places after each cyberware grade factor, but not after a bioware
        ' grade or a cyberlimb discount.
        Dim cyberEssModifier As Double
        ' Stays "" when the grade dialog is cancelled or the chosen grade matches none of the
        ' named cases, so column 9 is then written as "".
        Dim cyberGradeName As String = ""
        ' The loop variable is the shared field menuOne.cyberDR, so it is left on the last
        ' catalogue row afterwards.
        For Each menuOne.cyberDR In menuOne.cyberDT.Rows
            ' There is no Exit For, so the whole catalogue is scanned and the purchase runs for
            ' every row whose column 0 equals the argument. A name that matches no row still
            ' reaches the selection, reset and recalculation at the end, with nothing added.
            If menuOne.cyberDR(0) = cyberware Then
                ' availability True applies beginning-character limits. Column 13 of the catalogue
                ' row must not exceed menuOne.availabilityNumber.
                If availability = True Then
                    ' Both sides are compared through late binding. With availabilityNumber 6, a
                    ' row holding 8 in column 13 is refused and one holding 6 passes, because only
                    ' a strictly greater value blocks.
                    If menuOne.cyberDR(13) > menuOne.availabilityNumber Then
                        MsgBox("The availability of this item is too high for a begining character.", MsgBoxStyle.Exclamation, "Warning")
                        ' Setting the flag does not leave the loop. Any later catalogue row with
                        ' the same name is skipped as well, because stopHere is reset only after
                        ' the loop ends.
                        stopHere = True
                    End If
                End If
                ' stopHere is a form field. Once any check sets it, each later step is skipped,
                ' but the remaining checks still run and can show further messages.
                If stopHere = False Then
                    ' Assigning ItemArray copies values, so changes to holder leave the catalogue
                    ' row untouched. holder belongs to cyberDT2 but stays detached until Rows.Add,
                    ' so both tables need the same column layout.
                    holder.ItemArray = menuOne.cyberDR.ItemArray
                    ' Grade and discount steps work on these copies. cyberEssModifier goes back
                    ' into holder(1) and cyberEssCost into holder(5) after them.
                    cyberEssCost = holder(5)
                    ' Both paths write this copy back into holder(1) after their grade and
                    ' discount steps. An item whose essence or bio index changes earlier must
                    ' therefore update this variable, not just holder(1), or its change is
                    ' overwritten.
                    cyberEssModifier = holder(1)
                    ' Reset for each matched row, so a grade name from one pass does not carry
                    ' into the next.
                    cyberGradeName = ""
                    ' Column 7 picks one of three paths: Cyberware, Bioware or Nanoware. A row of
                    ' any other type is not bought.
                    If holder(7) = "Cyberware" Then
                        ' The adapt power Improved Reaction blocks Reaction Enhancer, Wired
                        ' Reflexes, Move-by-Wire, Boosted Reflexes, Synaptic Accelerator,
                        ' Suprathyroid Gland and Enhanced Articulation.
                        If holder(0) = "Reaction Enhancer" Then
                            ' At most six Reaction Enhancers are allowed; reactEnhance grows by
                            ' one with each one bought.
                            If reactEnhance >= 6 Then
                                MsgBox("You already have too many Reaction Enhancements.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            ElseIf adaptReactionImprovementOnOff = True Then
                                MsgBox("You already have the adapt power Improved Reaction - you cannot have any other type of reaction or initative enhancement.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Exclusions are checked from both sides: cyberware tests bioware flags
                        ' here, and bioware tests cyberware flags below. A new exclusion needs
                        ' both checks plus the flag that is set when the item is bought.
                        If holder(0) = "Eye, Cyber Replacement - Pair" Or holder(0) = "Eye, Cyber Replacement - Left" Or holder(0) = "Eye, Cyber Replacement - Right" Then
                            ' catsEyes and nictitatingMembranes are set only on the bioware path,
                            ' after a completed purchase. The Cat's Eyes check there tests
                            ' cyberEyes in return.
                            If catsEyes = True Or nictitatingMembranes = True Then
                                MsgBox("You already have either Cat's Eyes or Nictitating Membranes - you cannot also have Replacement Cybereyes.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' This name list must match the one that counts cyberEyeMods after
                        ' purchase. Cat's Eyes is refused while that count is above zero.
                        If holder(0) = "Eye, Camera" Or holder(0) = "Eye, Cosmetic Modification" Or holder(0) = "Display Link" Or holder(0) = "Eye Dart" Or holder(0) = "Eye, Datajack" Or holder(0) = "Eye Gun" Or holder(0) = "Eye Laser, Low Power" Or holder(0) = "Eye Laser, Medium Power" Or holder(0) = "Eye Laser, High Power" Or holder(0) = "Eye Laser, Designator" Or holder(0) = "Eye Laser, Microphone" Or holder(0) = "Optiscan Link" Or holder(0) = "Optiscan Remote Adapter" Or holder(0) = "Eye Tool Laser" Or holder(0) = "Eye Light System" Or holder(0) = "Image Link" Or holder(0) = "Lowlight Vision" Or holder(0) = "Microscopic Vision" Or holder(0) = "Opticam" Or holder(0) = "Retinal Clock" Or holder(0) = "Retinal Duplication" Or holder(0) = "Thermographic Vision" Or holder(0) = "Ultrasound Vision" Or holder(0) = "Electronic Vision Magnification, Level 1" Or holder(0) = "Electronic Vision Magnification, Level 2" Or holder(0) = "Electronic Vision Magnification, Level 3" Or holder(0) = "Optical Vision Magnification, Level 1" Or holder(0) = "Optical Vision Magnification, Level 2" Or holder(0) = "Optical Vision Magnification, Level 3" Or holder(0) = "Nictitating Membranes" Or holder(0) = "Flare Compensation" Then
                            ' Each of these eye modifications is refused once Cat's Eyes is owned.
                            ' The Cat's Eyes purchase, in turn, is refused while cyberEyeMods
                            ' counts any of them.
                            If catsEyes = True Then
                                MsgBox("You already have Cat's Eyes - you cannot also have any cybereye modifications.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Paired with the Nictitating Membranes check on the bioware path, which
                        ' tests flareComp. Both flags are set only after a completed purchase.
                        If holder(0) = "Flare Compensation" Then
                            If nictitatingMembranes = True Then
                                stopHere = True
                                MsgBox("You already have Nictitating Membranes - you cannot also have Flare Compensation.", MsgBoxStyle.Exclamation, "Warning")
                            End If
                        End If

                        ' Sheathing excludes four bioware skins, while plating excludes three.
                        ' Skin Pigmentation is allowed alongside plating, and its own check tests
                        ' only dermalSheathing.
                        If holder(0) = "Dermal Sheathing, Level 1" Or holder(0) = "Dermal Sheathing, Level 2" Or holder(0) = "Dermal Sheathing, Level 3" Then
                            If orthoskin = True Or chloroplast = True Or sensitiveSkin = True Or skinPigment = True Then
                                MsgBox("You already have either Orthoskin, Chloroplast Skin, Sensitive Skin or Skin Pigment - you cannot also have Dermal Sheathing.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Dermal Plating, Level 1" Or holder(0) = "Dermal Plating, Level 2" Or holder(0) = "Dermal Plating, Level 3" Then
                            If orthoskin = True Or chloroplast = True Or sensitiveSkin = True Then
                                MsgBox("You already have either Orthoskin, Chloroplast Skin or Sensitive Skin - you cannot also have Dermal Plating.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Wired Reflexes and the Synaptic Accelerator exclude each other: the
                        ' accelerator's check tests wiredReflexes. The adapt power test is reached
                        ' only when no accelerator is owned, so at most one message appears here.
                        If holder(0) = "Wired Reflexes, Level 1" Or holder(0) = "Wired Reflexes, Level 2" Or holder(0) = "Wired Reflexes, Level 3" Then
                            If synapticAccelerator = True Then
                                MsgBox("You already have a Synaptic Accelerator - you cannot also have Wired Reflexes.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            ElseIf adaptReactionImprovementOnOff = True Then
                                MsgBox("You already have the adapt power Improved Reaction - you cannot have any other type of reaction or initative enhancement.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' The bioware checks for Muscle Toner and Muscle Augmentation test
                        ' muscleReplace in return.
                        If holder(0) = "Muscle Replacement, Rating 1" Or holder(0) = "Muscle Replacement, Rating 2" Or holder(0) = "Muscle Replacement, Rating 3" Or holder(0) = "Muscle Replacement, Rating 4" Then
                            If muscleAugmentation = True Or muscleToner = True Then
                                MsgBox("You already have either Muscle Augmentation or Muscle Toner - you cannot also have Muscle Replacement.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If

                        End If
                        ' Mirrored by the Digestive Expansion check, which tests toxinFilter.
                        If holder(0) = "Filtration System, Ingested Toxin" Then
                            If digestiveExpansion = True Then
                                MsgBox("You already have Digestive Expansion - you cannot also have an Ingested Toxin Filtration System.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Each excluded item tests moveByWire on its own path: the Suprathyroid
                        ' Gland and the Adrenal Pump on the bioware path, and the Synaptic
                        ' Accelerator together with wiredReflexes.
                        If holder(0) = "Move-by-Wire, Level 1" Or holder(0) = "Move-by-Wire, Level 2" Or holder(0) = "Move-by-Wire, Level 3" Or holder(0) = "Move-by-Wire, Level 4" Then
                            If adrenalPump = True Or suprathyroid = True Or synapticAccelerator = True Then
                                MsgBox("You already have either the Adrenal Pump, a Synaptic Accelerator or a Suprathyroid Gland - you cannot also have a Move-by-Wire System.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            ElseIf adaptReactionImprovementOnOff = True Then
                                MsgBox("You already have the adapt power Improved Reaction - you cannot have any other type of reaction or initative enhancement.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Mirrored by the Extended Volume check, which tests internalAirTank.
                        If holder(0) = "Internal Air Tank" Then
                            If extendedVolume = True Then
                                MsgBox("You already have Extended Volume - you cannot also have an Internal Air Tank.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Mirrored by the Reflex Recorder check, which tests skillwires.
                        If holder(0) = "Skillwires" Then
                            If reflexRecorder = True Then
                                MsgBox("You already have a Reflex Recorder - you cannot also have Skillwires.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' The air filtration system and the gill both exclude the Tracheal Filter.
                        ' Its bioware check tests airFilter and oxsys together.
                        If holder(0) = "Filtration System, Air" Then
                            If trachealFilter = True Then
                                MsgBox("You already have a Tracheal Filter - you cannot also have an Air Filtration System.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "OXSYS Cybergill" Then
                            If trachealFilter = True Then
                                MsgBox("You already have a Tracheal Filter - you cannot also have an OXSYS Cybergill.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Boosted Reflexes is blocked only by the adapt power. No cyberware or
                        ' bioware flag is tested for it.
                        If holder(0) = "Boosted Reflexes, Level 1" Or holder(0) = "Boosted Reflexes, Level 2" Or holder(0) = "Boosted Reflexes, Level 3" Then
                            If adaptReactionImprovementOnOff = True Then
                                MsgBox("You already have the adapt power Improved Reaction - you cannot have any other type of reaction or initative enhancement.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Column 8 "Yes" marks an item whose price depends on a rating chosen in
                        ' availabilityForm. Items priced below switch it to "No". Any other rated
                        ' item keeps "Yes" and reaches spendNuyen with its rating in holder(2).
                        If holder(8) = "Yes" Then
                            ' Set only for Skillwires before the rating dialog opens. It is reset
                            ' to "0" at the end of this method.
                            If holder(0) = "Skillwires" Then menuOne.whatNeedsARating = "1"
                            ' On Cancel none of the limit checks run and holder(2) keeps the
                            ' catalogue rating. The price formulas below still read the rating
                            ' control, whatever it holds.
                            If availabilityForm.ShowDialog() = DialogResult.OK Then
                                If availability = True Then
                                    ' For these four items the chosen rating is itself the
                                    ' availability. With availabilityNumber 6, rating 7 is refused
                                    ' and rating 6 passes.
                                    If holder(0) = "RC Encryption Module" Or holder(0) = "Skillwires" Or holder(0) = "Eye Laser, Microphone" Or holder(0) = "Body Compartment Scanner Accessory" Then
                                        If availabilityForm.rating.Value > menuOne.availabilityNumber Then
                                            MsgBox("The availability of this item is too high for a begining character.", MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                        End If
                                    End If
                                    ' The availability is twice the rating. With a limit of 6,
                                    ' rating 3 passes (6) and rating 4 is refused (8).
                                    If holder(0) = "Body Compartment Synthetic Fingerprint" Then
                                        If availabilityForm.rating.Value * 2 > menuOne.availabilityNumber Then
                                            MsgBox("The availability of this item is too high for a begining character.", MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                        End If
                                    End If
                                    ' The availability is the rating plus two. With a limit of 6,
                                    ' rating 4 passes and rating 5 is refused.
                                    If holder(0) = "Rigger Decryption Module" Or holder(0) = "Protocol Emulation Module" Then
                                        If availabilityForm.rating.Value + 2 > menuOne.availabilityNumber Then
                                            MsgBox("The availability of this item is too high for a begining character.", MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                        End If
                                    End If
                                End If
                                ' The rating is stored even when a limit check above has just set
                                ' stopHere. The row is then not added, so the value is not kept.
                                holder(2) = availabilityForm.rating.Value
                            End If
                            ' These pricing steps run whether or not the dialog returned OK, using
                            ' whatever value the rating control holds.
                            If holder(0) = "Headware Memory" Then
                                ' Rating 100 gives a cost of 15000 and an essence of Round(100 /
                                ' 300, 2) = 0.33.
                                holder(5) = availabilityForm.rating.Value * 150
                                holder(1) = Math.Round(availabilityForm.rating.Value / 300, 2)
                                ' The copy in cyberEssModifier was taken before the rating was
                                ' known. Without this line, the grade step would scale the
                                ' catalogue essence and overwrite this rated value in holder(1).
                                cyberEssModifier = holder(1)
                                holder(8) = "No"
                            End If
                            If holder(0) = "Voice Modulator Secondary Pattern Addon" Then
                                ' Rating 2 gives 2*20000 + 30000 = 70000.
                                holder(5) = availabilityForm.rating.Value * 20000 + 30000
                                ' Only the price depends on the rating here; the essence stays at
                                ' its catalogue value.
                                holder(8) = "No"
                            End If
                            If holder(0) = "Data Lock, Encryption Rating 10+" Then
                                ' The price grows with the square of the rating: rating 10 gives
                                ' 10*10*500 + 1000 = 51000.
                                holder(5) = availabilityForm.rating.Value * availabilityForm.rating.Value * 500 + 1000
                                holder(8) = "No"
                            End If
                            If holder(0) = "Skillwires" Then
                                ' Skillwires record the maximum rating rather than the rating. A
                                ' maximum of 4 costs 4*4*500 = 8000.
                                holder(2) = availabilityForm.maxRating.Value
                                ' Uses the same square rule as the Data Lock, but without the
                                ' added 1000. The plain rating control plays no part in this
                                ' price.
                                holder(5) = availabilityForm.maxRating.Value * availabilityForm.maxRating.Value * 500
                                holder(8) = "No"
                            End If
                            If holder(0) = "Chemical Analyzer/Gas Spectrometer, Built-In Program" Then
                                ' Rating 3 costs 3*150*200 = 90000.
                                holder(5) = availabilityForm.rating.Value * 150 * 200
                                holder(8) = "No"
                            End If
                            If holder(0) = "Chemical Analyzer/Gas Spectrometer, External Program" Then
                                ' Rating 3 costs 3*20*150 = 9000.
                                holder(5) = availabilityForm.rating.Value * 20 * 150
                                holder(8) = "No"
                            End If

                        End If
                        ' The grade, install and flag steps all sit inside this test. Any
                        ' exclusion, limit or rating failure above therefore skips the rest of the
                        ' cyberware path.
                        If stopHere = False Then
                            ' Tells the grade dialog that the item is cyberware. It is cleared to
                            ' Nothing at the end.
                            menuOne.tempGradeHolder = "cyber"
                            ' Taken again here, after the rating prices above.
                            cyberEssCost = holder(5)
                            ' Cancelling this dialog skips every grade and discount step down to
                            ' the writes of holder(1) and holder(5). The item then keeps its
                            ' catalogue essence and price and the purchase continues.
                            If bioGradeForm.ShowDialog() = DialogResult.OK Then
                                ' Alphaware doubles the price: a 1000 item becomes 2000, and its
                                ' 0.5 essence becomes 0.4. The selected entry is compared as text,
                                ' so a grade missing from these cases leaves price and essence as
                                ' they were.
                                If bioGradeForm.cyberGradeComBox.SelectedItem = "Alphaware" Then
                                    cyberEssCost = cyberEssCost * 2
                                    ' Alphaware keeps 80% of the essence, so 0.5 becomes 0.4.
                                    ' Betaware keeps 60% (0.3) and Deltaware 50% (0.25). Each
                                    ' result is rounded to two places.
                                    cyberEssModifier = Math.Round((cyberEssModifier * 0.8), 2)
                                    cyberGradeName = "Alphaware"
                                End If
                                If bioGradeForm.cyberGradeComBox.SelectedItem = "Betaware" Then
                                    ' Betaware quadruples the price and takes essence to 60%: 1000
                                    ' and 0.5 become 4000 and 0.3.
                                    cyberEssCost = cyberEssCost * 4
                                    cyberEssModifier = Math.Round((cyberEssModifier * 0.6), 2)
                                    cyberGradeName = "Betaware"
                                    If availability = True Then
                                        ' The multipliers above are already applied when this
                                        ' blocks; stopHere then skips every later step.
                                        MsgBox("Betaware and Deltware are not available to new characters.", MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If
                                If bioGradeForm.cyberGradeComBox.SelectedItem = "Deltaware" Then
                                    ' Deltaware multiplies the price by eight and halves essence:
                                    ' 1000 and 0.5 become 8000 and 0.25. For a beginning character
                                    ' it is refused just as Betaware is.
                                    cyberEssCost = cyberEssCost * 8
                                    cyberEssModifier = Math.Round((cyberEssModifier * 0.5), 2)
                                    cyberGradeName = "Deltaware"
                                    If availability = True Then
                                        MsgBox("Betaware and Deltware are not available to new characters.", MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If
                                ' Used Standard halves the price and leaves the essence unchanged.
                                If bioGradeForm.cyberGradeComBox.SelectedItem = "Used Standard" Then
                                    ' cyberEssCost is an Integer, so an odd half is rounded to
                                    ' even: 1255 / 2 = 627.5 is stored as 628.
                                    cyberEssCost = cyberEssCost / 2
                                    ' Used grades record a D3 roll in column 4.
                                    holder(4) = (rollD3())
                                    cyberGradeName = "Used Standard"
                                End If
                                ' Used Alphaware keeps the catalogue price and cuts essence by
                                ' 20%, so 0.5 becomes 0.4. It is not refused for beginning
                                ' characters.
                                If bioGradeForm.cyberGradeComBox.SelectedItem = "Used Alphaware" Then
                                    cyberEssModifier = Math.Round((cyberEssModifier * 0.8), 2)
                                    holder(4) = (rollD3())
                                    cyberGradeName = "Used Alphaware"
                                End If
                                If bioGradeForm.cyberGradeComBox.SelectedItem = "Used Betaware" Then
                                    ' Used Betaware doubles the price and takes essence to 60%:
                                    ' 1000 and 0.5 become 2000 and 0.3.
                                    cyberEssCost = cyberEssCost * 2
                                    cyberEssModifier = Math.Round((cyberEssModifier * 0.6), 2)
                                    holder(4) = (rollD3())
                                    cyberGradeName = "Used Betaware"
                                    If availability = True Then
                                        MsgBox("Betaware and Deltware are not available to new characters.", MsgBoxStyle.Exclamation, "Warning")
                                        stopHere = True
                                    End If
                                End If
                                ' Only these bone, skin and muscle items get the cyberlimb
                                ' discount.
                                If holder(0) = "Bone Lacing, Plastic" Or holder(0) = "Bone Lacing, Aluminum" Or holder(0) = "Bone Lacing, Ceramic" Or holder(0) = "Bone Lacing, Kevlar" Or holder(0) = "Bone Lacing, Kevlar" Or holder(0) = "Bone Lacing, Titanium" Or holder(0) = "Dermal Sheathing, Level 1" Or holder(0) = "Dermal Sheathing, Level 2" Or holder(0) = "Dermal Sheathing, Level 2" Or holder(0) = "Dermal Sheathing, Level 3" Or holder(0) = "Dermal Plating, Level 1" Or holder(0) = "Dermal Plating, Level 2" Or holder(0) = "Dermal Plating, Level 3" Or holder(0) = "Muscle Replacement, Rating 1" Or holder(0) = "Muscle Replacement, Rating 2" Or holder(0) = "Muscle Replacement, Rating 3" Or holder(0) = "Muscle Replacement, Rating 4" Then
                                    ' These discounts run after the grade factors, so the
                                    ' percentages come off the graded price. An Alphaware item of
                                    ' 1000 with one cyberlimb costs 2000 - 200 = 1800.
                                    If cyberlimbCount > 0 Then
                                        ' Each full cyberlimb takes 10% off and each partial one
                                        ' 5%, applied to the graded values. Example: cost 1000 and
                                        ' essence 0.5 with two cyberlimbs give 1000 - 100*2 = 800
                                        ' and 0.5 - 0.5*0.1*2 = 0.4.
                                        Dim cyberEcCostModifier As Integer = Math.Floor(cyberEssCost * 0.1) * cyberlimbCount
                                        Dim cyberEssModifierModifier = cyberEssModifier * 0.1 * cyberlimbCount
                                        cyberEssCost = cyberEssCost - cyberEcCostModifier
                                        cyberEssModifier = cyberEssModifier - cyberEssModifierModifier
                                    End If
                                    If partialCyberlimbCount > 0 Then
                                        ' The partial discount applies to the already reduced
                                        ' values. One partial limb then takes Floor(800*0.05) =
                                        ' 40, leaving 760, and essence becomes 0.4 - 0.02 = 0.38,
                                        ' with no rounding.
                                        Dim cyberEcCostModifier As Integer = Math.Floor(cyberEssCost * 0.05) * partialCyberlimbCount
                                        Dim cyberEssModifierModifier = cyberEssModifier * 0.05 * partialCyberlimbCount
                                        cyberEssCost = cyberEssCost - cyberEcCostModifier
                                        cyberEssModifier = cyberEssModifier - cyberEssModifierModifier
                                    End If
                                End If
                                ' Orientation System halves BattleTac essence, so 0.4 becomes 0.2.
                                If holder(0) = "BattleTac Cyberlink" Then
                                    If orientationSystem = True Then
                                        ' The halved price goes back into the Integer with halves
                                        ' rounded to even: 1250 becomes 625, and 625 becomes 312.
                                        cyberEssCost = cyberEssCost / 2
                                        cyberEssModifier = Math.Round((cyberEssModifier / 2), 2)
                                    End If
                                End If
                                ' High Frequency Ear Modification takes 20% off, so 0.5 becomes
                                ' 0.4.
                                If holder(0) = "Ultrasound Vision" Then
                                    If highFreqHearing = True Then
                                        ' The product is stored back into the Integer price, so
                                        ' 1003 * 0.8 = 802.4 becomes 802.
                                        cyberEssCost = cyberEssCost * 0.8
                                        cyberEssModifier = Math.Round((cyberEssModifier * 0.8), 2)
                                    End If
                                End If
                                ' Column 10 receives the selected entry itself. A grade that
                                ' matches none of the cases above is still recorded here, while
                                ' column 9 gets "".
                                holder(10) = bioGradeForm.cyberGradeComBox.SelectedItem
                                ' The graded and discounted essence and price replace the catalogue
                                ' values here. Every later check, charge and refund reads them.
                                holder(1) = cyberEssModifier
                                holder(5) = cyberEssCost
                            End If
                            If stopHere = False Then
                                ' Cancelling this dialog skips charging and adding without a
                                ' message and leaves stopHere False.
                                If installz.ShowDialog() = DialogResult.OK Then
                                    ' Column 12 keeps the host name, or "It's on its Own" for a
                                    ' standalone item.
                                    holder(12) = installz.installComBox.SelectedItem
                                    ' "It's on its Own" marks a standalone item; any other choice
                                    ' names an owned item to install into.
                                    If installz.installComBox.SelectedItem <> "It's on its Own" Then
                                        ' Marks the item as installed in another piece; the
                                        ' standalone branch writes "No" instead.
                                        holder(11) = "Yes"
                                        Dim index As Integer = 0
                                        Dim cyberosRow As Integer = 0
                                        Dim hasItem As Integer = 0
                                        ' Scans the owned rows for the host. index counts table
                                        ' positions in step with the loop.
                                        For Each holder2 As DataRow In menuOne.cyberDT2.Rows
                                            ' The host is found by name, and if several owned
                                            ' items share that name the last one wins. The
                                            ' DataTable position is used as a grid row index, so
                                            ' the grid and cyberDT2 must list rows in the same
                                            ' order.
                                            If holder2(0) = installz.installComBox.SelectedItem Then
                                                hasItem = 1
                                                ' Rows(index).Index returns index itself, so
                                                ' cyberosRow is the table position of the matched
                                                ' row. Reading it through the grid needs the grid to
                                                ' have a row at that position.
                                                cyberosRow = cyberDataGrid.Rows(index).Index
                                            End If
                                            index = index + 1
                                        Next

                                        ' With no match, cyberosRow would stay 0. This stop keeps
                                        ' the first owned row from being treated as the host.
                                        If hasItem = 0 Then
                                            MsgBox("You do not have a '" + installz.installComBox.SelectedItem + "' to install that into.", MsgBoxStyle.Exclamation, "Warning")
                                            stopHere = True
                                        End If
                                        If stopHere = False Then
                                            If stopHere = False Then
                                                ' Eye and ear replacements limit their contents by
                                                ' essence. Any other host leaves eyePair and earPair
                                                ' False and goes through the ECU path below.
                                                If cyberDataGrid.Rows(cyberosRow).Cells(0).Value = "Eye, Cyber Replacement - Pair" Then
                                                    eyeside = "pair"
                                                    ' Capacity is 1.2 essence for a pair and 0.6 for a
                                                    ' single eye, tested with the item's own essence.
                                                    ' Example: 1.0 used plus 0.3 gives 1.3, which is
                                                    ' refused.
                                                    If totalEssenceUsedInEyes + holder(1) > 1.2 Then
                                                        MsgBox("There is not enough space left in your eyes to store this item.", MsgBoxStyle.Exclamation, "Warning")
                                                        stopHere = True
                                                    Else
                                                        ' With sensSystem set or totem index 7 selected,
                                                        ' contents count double against the eye counter, so
                                                        ' less fits afterwards.
                                                        If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
                                                            totalEssenceUsedInEyes = totalEssenceUsedInEyes + (holder(1) * 2)
                                                        Else
                                                            totalEssenceUsedInEyes = totalEssenceUsedInEyes + holder(1)
                                                        End If
                                                        eyePair = True
                                                    End If
                                                End If
                                                If cyberDataGrid.Rows(cyberosRow).Cells(0).Value = "Eye, Cyber Replacement - Left" Then
                                                    eyeside = "left"
                                                    ' The left and right eyes keep separate counters,
                                                    ' each tested against 0.6. Neither one touches the
                                                    ' pair counter totalEssenceUsedInEyes.
                                                    If totalEssenceUsedInLeftEye + holder(1) > 0.6 Then
                                                        MsgBox("There is not enough space left in your left eye to store this item.", MsgBoxStyle.Exclamation, "Warning")
                                                        stopHere = True
                                                    Else
                                                        If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
                                                            totalEssenceUsedInLeftEye = totalEssenceUsedInLeftEye + (holder(1) * 2)
                                                        Else
                                                            totalEssenceUsedInLeftEye = totalEssenceUsedInLeftEye + holder(1)
                                                        End If
                                                        eyePair = True
                                                    End If
                                                End If
                                                If cyberDataGrid.Rows(cyberosRow).Cells(0).Value = "Eye, Cyber Replacement - Right" Then
                                                    eyeside = "right"
                                                    If totalEssenceUsedInRightEye + holder(1) > 0.6 Then
                                                        MsgBox("There is not enough space left in your right eye to store this item.", MsgBoxStyle.Exclamation, "Warning")
                                                        stopHere = True
                                                    Else
                                                        If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
                                                            totalEssenceUsedInRightEye = totalEssenceUsedInRightEye + (holder(1) * 2)
                                                        Else
                                                            totalEssenceUsedInRightEye = totalEssenceUsedInRightEye + holder(1)
                                                        End If
                                                        eyePair = True
                                                    End If
                                                End If
                                                ' Unlike the eyes, the ear pair has no capacity
                                                ' test, so its counter grows with every item
                                                ' installed there.
                                                If cyberDataGrid.Rows(cyberosRow).Cells(0).Value = "Ear, Cyber Replacement - Pair" Then
                                                    If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
                                                        totalEssenceUsedInEars = totalEssenceUsedInEars + (holder(1) * 2)
                                                    Else
                                                        totalEssenceUsedInEars = totalEssenceUsedInEars + holder(1)
                                                    End If
                                                    earPair = True
                                                End If
                                            End If

                                            If stopHere = False Then
                                                ' Charging passes the amount first. The undo calls
                                                ' below pass 0 first and the amount second.
                                                spendNuyen(holder(5), 0, holder(6), holder(8), holder(2))
                                            End If
                                            If stopHere = False Then
                                                ' A free purchase still goes through spendNuyen, and
                                                ' the recorded cost is then set to 0.
                                                If boughtFree = True Then
                                                    holder(5) = 0
                                                End If

                                                ' Eye and ear replacements carry a free allowance:
                                                ' the first 0.5 essence of their contents in a pair,
                                                ' 0.25 in a single eye, is not charged. Only the
                                                ' part of the new total above that allowance is
                                                ' spent, and an item that stays under it costs no
                                                ' essence.
                                                If eyePair = False Then
                                                    If earPair = False Then
                                                        ' A "0" in column 3 means the catalogue gives no ECU
                                                        ' figure. The user then enters ECU and essence, and
                                                        ' the entered essence replaces holder(1) before it
                                                        ' is spent.
                                                        If holder(3) = "0" Then
                                                            ' On Cancel, holder(3) stays "0" and holder(1) keeps
                                                            ' its graded value. The host's ECU is then left
                                                            ' unchanged, and the graded essence is spent.
                                                            If cyberEcuForm.ShowDialog = DialogResult.OK Then
                                                                ' The host's column 3 holds remaining ECU, so the
                                                                ' item's ECU is stored negated and adding it
                                                                ' subtracts. An entry of 3 becomes -3.
                                                                holder(3) = -cyberEcuForm.newCyberECU.Text
                                                                ' The entered texts are converted when stored, so an
                                                                ' ECU entry of "3" is negated to -3 and an essence
                                                                ' entry of "0.2" becomes 0.2.
                                                                holder(1) = cyberEcuForm.newCyberEssence.Text
                                                            End If
                                                        End If
                                                        ' Outside eye and ear hosts, the whole essence is
                                                        ' charged, with no free allowance.
                                                        spendEssence(holder(1), 0)
                                                    Else
                                                        Dim cyberEssMod As Double = holder(1)
                                                        If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
                                                            cyberEssMod = cyberEssMod * 2
                                                        End If
                                                        ' With sensSystem or totem index 7, the ear counter
                                                        ' grew by twice the item above, so cyberEssMod is
                                                        ' subtracted to get the total from before this
                                                        ' purchase.
                                                        If totalEssenceUsedInEars - cyberEssMod >= 0.5 Then
                                                            spendEssence(holder(1), 0)
                                                        ElseIf totalEssenceUsedInEars - 0.5 > 0 Then
                                                            spendEssence(totalEssenceUsedInEars - 0.5, 0)
                                                        End If
                                                        ' When the essence could not be spent, the counter
                                                        ' is lowered by cyberEssMod to take back what was
                                                        ' added above.
                                                        If stopHere = True Then
                                                            totalEssenceUsedInEars = totalEssenceUsedInEars - cyberEssMod
                                                        End If

                                                    End If
                                                Else
                                                    If eyeside = "pair" Then
                                                        Dim cyberEssMod As Double = holder(1)
                                                        If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
                                                            cyberEssMod = cyberEssMod * 2
                                                        End If
                                                        ' Example for a pair: 0.3 already installed and a
                                                        ' new item of 0.4 make 0.7. Since 0.7 - 0.4 = 0.3 is
                                                        ' under 0.5, only 0.7 - 0.5 = 0.2 is spent. With 0.6
                                                        ' already installed, the whole 0.4 is spent.
                                                        If totalEssenceUsedInEyes - cyberEssMod >= 0.5 Then
                                                            spendEssence(holder(1), 0)
                                                        ElseIf totalEssenceUsedInEyes - 0.5 > 0 Then
                                                            spendEssence(totalEssenceUsedInEyes - 0.5, 0)
                                                        End If
                                                        If stopHere = True Then
                                                            totalEssenceUsedInEyes = totalEssenceUsedInEyes - cyberEssMod
                                                        End If

                                                    End If
                                                    If eyeside = "left" Then
                                                        Dim cyberEssMod As Double = holder(1)
                                                        If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
                                                            cyberEssMod = cyberEssMod * 2
                                                        End If
                                                        ' A single eye allows 0.25. A left eye holding 0.1
                                                        ' plus an item of 0.3 makes 0.4, and 0.4 - 0.25 =
                                                        ' 0.15 is spent.
                                                        If totalEssenceUsedInLeftEye - cyberEssMod >= 0.25 Then
                                                            spendEssence(holder(1), 0)
                                                        ElseIf totalEssenceUsedInLeftEye - 0.25 > 0 Then
                                                            spendEssence(totalEssenceUsedInLeftEye - 0.25, 0)
                                                        End If
                                                        If stopHere = True Then
                                                            totalEssenceUsedInLeftEye = totalEssenceUsedInLeftEye - cyberEssMod
                                                        End If
                                                    End If
                                                    If eyeside = "right" Then
                                                        Dim cyberEssMod As Double = holder(1)
                                                        If sensSystem = True Or totemsComBox.SelectedIndex = 7 Then
                                                            cyberEssMod = cyberEssMod * 2
                                                        End If
                                                        ' The right eye follows the same 0.25 allowance and
                                                        ' counter rules as the left.
                                                        If totalEssenceUsedInRightEye - cyberEssMod >= 0.25 Then
                                                            spendEssence(holder(1), 0)
                                                        ElseIf totalEssenceUsedInRightEye - 0.25 > 0 Then
                                                            spendEssence(totalEssenceUsedInRightEye - 0.25, 0)
                                                        End If
                                                        If stopHere = True Then
                                                            totalEssenceUsedInRightEye = totalEssenceUsedInRightEye - cyberEssMod
                                                        End If
                                                    End If
                                                End If
                                                ' This step runs after money and essence are already
                                                ' charged, so a failure here has to refund both.
                                                If stopHere = False Then
                                                    ' Host ECU plus the negative item ECU: a host at 10
                                                    ' and an item at -3 leave 7. A result below zero,
                                                    ' such as 2 + -3, puts the host's old value back,
                                                    ' gives back the price and, outside eyes and ears,
                                                    ' the essence, and stops.
                                                    Dim hold1 As Double = menuOne.cyberDT2.Rows(cyberosRow)(3)
                                                    ' holder(3) is the item's ECU, already negated if it
                                                    ' came from the ECU form. A value taken from the
                                                    ' catalogue is added with whatever sign it has
                                                    ' there.
                                                    Dim hold2 As Double = holder(3)
                                                    ' Eye and ear hosts also pass through this step, so
                                                    ' a host whose column 3 would fall below zero
                                                    ' refuses the item there too.
                                                    menuOne.cyberDT2.Rows(cyberosRow)(3) = hold1 + hold2
                                                    If menuOne.cyberDT2.Rows(cyberosRow)(3) < 0 Then
                                                        MsgBox("There is not enough ECU left in that item to store this item.", MsgBoxStyle.Exclamation, "Warning")
                                                        stopHere = True
                                                        menuOne.cyberDT2.Rows(cyberosRow)(3) = hold1
                                                        ' The refund passes holder(5) as its second
                                                        ' argument; after a free purchase, that value was
                                                        ' already set to 0.
                                                        spendNuyen(0, holder(5), holder(6), holder(8), holder(2))
                                                        ' Only items outside eye and ear hosts get their
                                                        ' essence back here.
                                                        If eyePair = False And earPair = False Then spendEssence(0, holder(1))
                                                    End If
                                                    If stopHere = False Then
                                                        If cyberDataGrid.Rows.Count > 2 Then 'there is at least one real row
                                                            ' The table is rebuilt only when the selected row is
                                                            ' followed by another filled row. Otherwise Rows.Add
                                                            ' appends the item, which already puts it last.
                                                            If cyberDataGrid.Rows(cyberDataGrid.SelectedCells(0).RowIndex).Cells(0).Value <> Nothing Then
                                                                ' If the selected row is the last filled row, the
                                                                ' next row is the grid's trailing empty row. Its
                                                                ' cell is then Nothing, and the item is simply
                                                                ' appended.
                                                                If cyberDataGrid.Rows(cyberDataGrid.SelectedCells(0).RowIndex + 1).Cells(0).Value <> Nothing Then
                                                                    Dim a1DT As New DataTable
                                                                    Dim rowIndex = 0
                                                                    ' These columns are String-typed, so every value
                                                                    ' passes through its text form on the way back into
                                                                    ' cyberDT2.
                                                                    a1DT.Columns.Add("name")
                                                                    a1DT.Columns.Add("essence")
                                                                    a1DT.Columns.Add("rating")
                                                                    a1DT.Columns.Add("ecu")
                                                                    a1DT.Columns.Add("stress")
                                                                    a1DT.Columns.Add("cost")
                                                                    a1DT.Columns.Add("streetIndex")
                                                                    a1DT.Columns.Add("type")
                                                                    a1DT.Columns.Add("specialCost")
                                                                    a1DT.Columns.Add("notes")
                                                                    a1DT.Columns.Add("type2")
                                                                    a1DT.Columns.Add("inAnotherPiece")
                                                                    a1DT.Columns.Add("pieceItsIn")
                                                                    a1DT.Columns.Add("avail")
                                                                    a1DT.Columns.Add("book")
                                                                    ' Copies rows 0 through the host row, so the new
                                                                    ' item lands directly after its host. Rows move by
                                                                    ' ItemArray position, so a1DT's fifteen columns must
                                                                    ' keep cyberDT2's order.
                                                                    For rowIndex = 0 To cyberDataGrid.Rows(cyberosRow).Index
                                                                        Dim newRow As DataRow = a1DT.NewRow()
                                                                        newRow.ItemArray = menuOne.cyberDT2.Rows(rowIndex).ItemArray
                                                                        a1DT.Rows.Add(newRow)
                                                                    Next
                                                                    Dim addedItem As DataRow = a1DT.NewRow()
                                                                    addedItem.ItemArray = holder.ItemArray
                                                                    ' Only this rebuilt copy gets the grade name in
                                                                    ' column 9; holder itself is not changed here.
                                                                    addedItem(9) = cyberGradeName
                                                                    a1DT.Rows.Add(addedItem)
                                                                    Dim tempAt As Integer = 0
                                                                    ' After the For loop above, rowIndex is cyberosRow +
                                                                    ' 1. This loop copies from the row after the host
                                                                    ' through Count - 2, the last filled grid row.
                                                                    For tempAt = rowIndex To cyberDataGrid.Rows.Count - 2
                                                                        Dim newRow As DataRow = a1DT.NewRow()
                                                                        newRow.ItemArray = menuOne.cyberDT2.Rows(tempAt).ItemArray
                                                                        a1DT.Rows.Add(newRow)
                                                                    Next
                                                                    ' cyberDT2 is emptied and refilled from the copy
                                                                    ' instead of being inserted into in place. The bound
                                                                    ' grid then shows the new order.
                                                                    menuOne.cyberDT2.Clear()
                                                                    For rowIndex = 0 To a1DT.Rows.Count - 1
                                                                        Dim newRow As DataRow = menuOne.cyberDT2.NewRow()
                                                                        newRow.ItemArray = a1DT.Rows(rowIndex).ItemArray
                                                                        ' Rows come back in a1DT's order, with the new item
                                                                        ' directly after its host.
                                                                        menuOne.cyberDT2.Rows.Add(newRow)
                                                                    Next
                                                                    ' The row after the host is the item just added.
                                                                    cyberDataGrid.Rows(cyberosRow + 1).Selected = True
                                                                Else
                                                                    menuOne.cyberDT2.Rows.Add(holder)
                                                                End If
                                                            Else
                                                                menuOne.cyberDT2.Rows.Add(holder)
                                                            End If
                                                        Else
                                                            menuOne.cyberDT2.Rows.Add(holder)
                                                        End If
                                                    End If
                                                End If
                                                ' Count - 2 leaves out the grid's trailing empty
                                                ' row. Every row bearing the bought item's name is
                                                ' shaded light gray.
                                                If cyberDataGrid.Rows.Count > 2 Then
                                                    ' Shading goes by name, so earlier purchases of the
                                                    ' same item are shaded again along with the new row.
                                                    Dim best As Integer = 0
                                                    For best = 0 To cyberDataGrid.Rows.Count - 2
                                                        If holder(0) = cyberDataGrid.Rows(best).Cells(0).Value Then
                                                            cyberDataGrid.Rows(best).DefaultCellStyle.BackColor = Color.LightGray
                                                        End If
                                                    Next
                                                End If
                                            End If
                                        End If
                                    Else
                                        ' A standalone item skips the host search, the eye and ear
                                        ' allowances and the ECU step. It pays the price and then
                                        ' the whole essence directly.
                                        holder(11) = "No"
                                        spendNuyen(holder(5), 0, holder(6), holder(8), holder(2))
                                        If stopHere = False Then
                                            If boughtFree = True Then
                                                holder(5) = 0
                                            End If
                                            spendEssence(holder(1), 0)
                                            If stopHere = False Then
                                                holder(9) = cyberGradeName
                                                ' Column 9 gets the grade name before the row is
                                                ' added.
                                                menuOne.cyberDT2.Rows.Add(holder)
                                            Else
                                                ' The essence could not be spent, so the charge is
                                                ' reversed. With boughtFree the cost was zeroed
                                                ' above, so 0 is passed back.
                                                spendNuyen(0, holder(5), holder(6), holder(8), holder(2))
                                            End If
                                        End If
                                    End If
                                End If
                                ' Runs whenever stopHere is still False at this point. It sets the
                                ' flags and counters that the exclusion checks and attribute
                                ' totals read.
                                If stopHere = False Then
                                    ' Each purchase from this list adds one, so the Cat's Eyes
                                    ' check on the bioware path refuses once any of them has been
                                    ' bought.
                                    If holder(0) = "Eye, Camera" Or holder(0) = "Eye, Cosmetic Modification" Or holder(0) = "Display Link" Or holder(0) = "Eye Dart" Or holder(0) = "Eye, Datajack" Or holder(0) = "Eye Gun" Or holder(0) = "Eye Laser, Low Power" Or holder(0) = "Eye Laser, Medium Power" Or holder(0) = "Eye Laser, High Power" Or holder(0) = "Eye Laser, Designator" Or holder(0) = "Eye Laser, Microphone" Or holder(0) = "Optiscan Link" Or holder(0) = "Optiscan Remote Adapter" Or holder(0) = "Eye Tool Laser" Or holder(0) = "Eye Light System" Or holder(0) = "Image Link" Or holder(0) = "Lowlight Vision" Or holder(0) = "Microscopic Vision" Or holder(0) = "Opticam" Or holder(0) = "Retinal Clock" Or holder(0) = "Retinal Duplication" Or holder(0) = "Thermographic Vision" Or holder(0) = "Ultrasound Vision" Or holder(0) = "Electronic Vision Magnification, Level 1" Or holder(0) = "Electronic Vision Magnification, Level 2" Or holder(0) = "Electronic Vision Magnification, Level 3" Or holder(0) = "Optical Vision Magnification, Level 1" Or holder(0) = "Optical Vision Magnification, Level 2" Or holder(0) = "Optical Vision Magnification, Level 3" Or holder(0) = "Nictitating Membranes" Or holder(0) = "Flare Compensation" Then
                                        cyberEyeMods = cyberEyeMods + 1
                                    End If
                                    If holder(0) = "Math SPU, Rating 1" Or holder(0) = "Math SPU, Rating 2" Or holder(0) = "Math SPU, Rating 3" Then
                                        ' mathSpu takes the rating from column 2, so a later Math
                                        ' SPU replaces the value rather than adding to it: rating
                                        ' 3 sets 3.
                                        mathSpu = holder(2)
                                    End If
                                    ' The argument picks the armor entry: 0 Plastic, 1 Aluminum, 2
                                    ' Ceramic, 3 Kevlar, 4 Titanium, with Orthoskin using 5 to 7.
                                    ' Titanium adds 2 to Body and the others add 1.
                                    If holder(0) = "Bone Lacing, Plastic" Then
                                        totalBodyAugments = totalBodyAugments + 1
                                        buyArmor4Bonelacing(0)
                                    End If
                                    If holder(0) = "Bone Lacing, Aluminum" Then
                                        totalBodyAugments = totalBodyAugments + 1
                                        buyArmor4Bonelacing(1)
                                    End If
                                    If holder(0) = "Bone Lacing, Ceramic" Then
                                        totalBodyAugments = totalBodyAugments + 1
                                        buyArmor4Bonelacing(2)
                                    End If
                                    If holder(0) = "Bone Lacing, Kevlar" Then
                                        totalBodyAugments = totalBodyAugments + 1
                                        buyArmor4Bonelacing(3)
                                    End If
                                    If holder(0) = "Bone Lacing, Titanium" Then
                                        totalBodyAugments = totalBodyAugments + 2
                                        buyArmor4Bonelacing(4)
                                    End If
                                    If holder(0) = "Boosted Reflexes, Level 1" Then
                                        ' Boosted Reflexes adds initiative at every level and
                                        ' reaction from level 2 on; level 3 adds 2 to each.
                                        boostedReflexes = True
                                        totalInitAugments = totalInitAugments + 1
                                    End If
                                    If holder(0) = "Boosted Reflexes, Level 2" Then
                                        boostedReflexes = True
                                        totalInitAugments = totalInitAugments + 1
                                        totalReactAugments = totalReactAugments + 1
                                    End If
                                    If holder(0) = "Boosted Reflexes, Level 3" Then
                                        boostedReflexes = True
                                        totalInitAugments = totalInitAugments + 2
                                        totalReactAugments = totalReactAugments + 2
                                    End If
                                    If holder(0) = "Eye, Cyber Replacement - Pair" Or holder(0) = "Eye, Cyber Replacement - Left" Or holder(0) = "Eye, Cyber Replacement - Right" Then
                                        ' cyberEyes is read by the Cat's Eyes and Nictitating
                                        ' Membranes checks on the bioware path.
                                        cyberEyes = True
                                    End If
                                    If holder(0) = "Flare Compensation" Then
                                        ' flareComp is read by the Nictitating Membranes check.
                                        flareComp = True
                                    End If
                                    If holder(0) = "Dermal Sheathing, Level 1" Then
                                        ' Sheathing adds one more Body than plating of the same
                                        ' level: sheathing adds 2, 3 or 4 and plating adds 1, 2 or
                                        ' 3.
                                        totalBodyAugments = totalBodyAugments + 2
                                        ' dermalSheathing is read by the Orthoskin, Chloroplast
                                        ' Skin, Sensitive Skin and Skin Pigmentation checks;
                                        ' dermalPlating is read by the first three.
                                        dermalSheathing = True
                                    End If
                                    If holder(0) = "Dermal Sheathing, Level 2" Then
                                        totalBodyAugments = totalBodyAugments + 3
                                        dermalSheathing = True
                                    End If
                                    If holder(0) = "Dermal Sheathing, Level 3" Then
                                        totalBodyAugments = totalBodyAugments + 4
                                        dermalSheathing = True
                                    End If

                                    If holder(0) = "Dermal Plating, Level 1" Then
                                        totalBodyAugments = totalBodyAugments + 1
                                        dermalPlating = True
                                    End If
                                    If holder(0) = "Dermal Plating, Level 2" Then
                                        totalBodyAugments = totalBodyAugments + 2
                                        dermalPlating = True
                                    End If
                                    If holder(0) = "Dermal Plating, Level 3" Then
                                        totalBodyAugments = totalBodyAugments + 3
                                        dermalPlating = True
                                    End If
                                    If holder(0) = "Reaction Enhancer" Then
                                        totalReactAugments = totalReactAugments + 1
                                        ' reactEnhance is the count tested before each new
                                        ' Reaction Enhancer; once it reaches 6, the next one is
                                        ' refused.
                                        reactEnhance = reactEnhance + 1
                                    End If
                                    If holder(0) = "Wired Reflexes, Level 1" Then
                                        ' Wired Reflexes level n adds n initiative and 2n
                                        ' reaction.
                                        totalInitAugments = totalInitAugments + 1
                                        totalReactAugments = totalReactAugments + 2
                                        wiredReflexes = True
                                    End If
                                    If holder(0) = "Wired Reflexes, Level 2" Then
                                        totalInitAugments = totalInitAugments + 2
                                        totalReactAugments = totalReactAugments + 4
                                        wiredReflexes = True
                                    End If
                                    If holder(0) = "Wired Reflexes, Level 3" Then
                                        totalInitAugments = totalInitAugments + 3
                                        totalReactAugments = totalReactAugments + 6
                                        wiredReflexes = True
                                    End If
                                    ' Muscle Replacement rating n adds n to quickness and to
                                    ' strength. muscleReplaceAmount holds the last rating bought,
                                    ' not a sum.
                                    If holder(0) = "Muscle Replacement, Rating 1" Then
                                        totalQuickAugments = totalQuickAugments + 1
                                        totalStrAugments = totalStrAugments + 1
                                        muscleReplaceAmount = 1
                                        ' muscleReplace is read by the Muscle Toner and Muscle
                                        ' Augmentation checks.
                                        muscleReplace = True
                                    End If
                                    If holder(0) = "Muscle Replacement, Rating 2" Then
                                        totalQuickAugments = totalQuickAugments + 2
                                        totalStrAugments = totalStrAugments + 2
                                        muscleReplaceAmount = 2
                                        muscleReplace = True
                                    End If
                                    If holder(0) = "Muscle Replacement, Rating 3" Then
                                        totalQuickAugments = totalQuickAugments + 3
                                        totalStrAugments = totalStrAugments + 3
                                        muscleReplaceAmount = 3
                                        muscleReplace = True
                                    End If
                                    If holder(0) = "Muscle Replacement, Rating 4" Then
                                        totalQuickAugments = totalQuickAugments + 4
                                        totalStrAugments = totalStrAugments + 4
                                        muscleReplaceAmount = 4
                                        muscleReplace = True
                                    End If
                                    ' Move-by-Wire level n adds n quickness, 2n reaction and n
                                    ' initiative.
                                    If holder(0) = "Move-by-Wire, Level 1" Then
                                        totalQuickAugments = totalQuickAugments + 1
                                        totalReactAugments = totalReactAugments + 2
                                        totalInitAugments = totalInitAugments + 1
                                        ' moveByWireAmount holds the last level bought, not a sum.
                                        ' moveByWire is read by the Suprathyroid Gland, Adrenal
                                        ' Pump and Synaptic Accelerator checks.
                                        moveByWireAmount = 1
                                        moveByWire = True
                                    End If
                                    If holder(0) = "Move-by-Wire, Level 2" Then
                                        totalQuickAugments = totalQuickAugments + 2
                                        totalReactAugments = totalReactAugments + 4
                                        totalInitAugments = totalInitAugments + 2
                                        moveByWireAmount = 2
                                        moveByWire = True
                                    End If
                                    If holder(0) = "Move-by-Wire, Level 3" Then
                                        totalQuickAugments = totalQuickAugments + 3
                                        totalReactAugments = totalReactAugments + 6
                                        totalInitAugments = totalInitAugments + 3
                                        moveByWireAmount = 3
                                        moveByWire = True
                                    End If
                                    If holder(0) = "Move-by-Wire, Level 4" Then
                                        totalQuickAugments = totalQuickAugments + 4
                                        totalReactAugments = totalReactAugments + 8
                                        totalInitAugments = totalInitAugments + 4
                                        moveByWireAmount = 4
                                        moveByWire = True
                                    End If
                                    If holder(0) = "Internal Air Tank" Then
                                        ' Read by the Extended Volume check.
                                        internalAirTank = True
                                    End If
                                    If holder(0) = "Skillwires" Then
                                        ' Read by the Reflex Recorder check.
                                        skillwires = True
                                    End If
                                    If holder(0) = "Filtration System, Air" Then
                                        ' Read, together with oxsys, by the Tracheal Filter check.
                                        airFilter = True
                                    End If
                                    If holder(0) = "OXSYS Cybergill" Then
                                        oxsys = True
                                    End If
                                    If holder(0) = "Filtration System, Ingested Toxin" Then
                                        ' Read by the Digestive Expansion check.
                                        toxinFilter = True
                                    End If
                                    ' The Body bonus for cyberlimbs comes once, when the second
                                    ' side is bought, because the other side's flag is tested
                                    ' before this side's is set. Legs give +2 and arms +1, and
                                    ' buying the same side again adds nothing.
                                    If holder(0) = "Full Leg, Cyber-Synthetic, Left" Or holder(0) = "Kid Stealth Leg, Left" Or holder(0) = "Full Leg, Cyber-Obvious, Left" Then
                                        If fullCyberRightLeg = True Then
                                            totalBodyAugments = totalBodyAugments + 2
                                        End If
                                        fullCyberLeftLeg = True
                                    End If
                                    If holder(0) = "Full Leg, Cyber-Synthetic, Right" Or holder(0) = "Kid Stealth Leg, Right" Or holder(0) = "Full Leg, Cyber-Obvious, Right" Then
                                        If fullCyberLeftLeg = True Then
                                            totalBodyAugments = totalBodyAugments + 2
                                        End If
                                        fullCyberRightLeg = True
                                    End If
                                    If holder(0) = "Full Arm, Cyber-Synthetic, Left" Or holder(0) = "Full Arm, Cyber-Obvious, Left" Then
                                        If fullCyberRightArm = True Then
                                            totalBodyAugments = totalBodyAugments + 1
                                        End If
                                        fullCyberLeftArm = True
                                    End If
                                    If holder(0) = "Full Arm, Cyber-Synthetic, Right" Or holder(0) = "Full Arm, Cyber-Obvious, Right" Then
                                        If fullCyberLeftArm = True Then
                                            totalBodyAugments = totalBodyAugments + 1
                                        End If
                                        fullCyberRightArm = True
                                    End If
                                    ' These names are cyberdecks, so a deck row is added through
                                    ' buyDeck besides the cyberware row. autoChanged marks the
                                    ' checkbox change as made by code, and the box is re-checked
                                    ' only if spendingIsChecked.
                                    If cyberware = "Allegiance Sigma" Or cyberware = "Sony CTY-360-D" Or cyberware = "NovaTech Hyperdeck-6" Or cyberware = "CMT Avatar" Or cyberware = "Renraku Kraftwerk-8" Or cyberware = "Transys Highlander" Or cyberware = "Novatech Slimcase-10" Or cyberware = "Fairlight Excalibur" Then
                                        autoChanged = True
                                        spendingCheckBox.Checked = False
                                        buyDeck(cyberware)
                                        ' Relies on buyDeck having appended its row last; that
                                        ' row's name gets " (Cyber)" added.
                                        deckDT2.Rows(deckDT2.Rows.Count - 1)(0) = deckDT2.Rows(deckDT2.Rows.Count - 1)(0) + " (Cyber)"
                                        If spendingIsChecked = True Then spendingCheckBox.Checked = True
                                        autoChanged = False
                                    End If
                                    ' Built-in weapons also get a weapons row copied from
                                    ' cyberWeaponDT. If several rows match, the last one copied
                                    ' wins; with none, no row is added.
                                    If cyberware = "Cyber Dartgun" Or cyberware = "Cyber Taser" Or cyberware = "Cyber Hold-Out Pistol" Or cyberware = "Cyber Light Pistol" Or cyberware = "Cyber Machine Pistol" Or cyberware = "Cyber Heavy Pistol" Or cyberware = "Cyber SMG" Or cyberware = "Cyber Shotgun" Or cyberware = "Cybersquirt" Or cyberware = "Fangs, Standard" Or cyberware = "Fangs, Extendable" Or cyberware = "Horns, Standard" Or cyberware = "Horns, Retractable" Or cyberware = "Cyber Shock Hand" Or cyberware = "Oral Dart" Or cyberware = "Oral Gun" Or cyberware = "Oral Slasher" Or cyberware = "Eye Dart" Or cyberware = "Eye Gun" Or cyberware = "Spur" Or cyberware = "Spur, Retractable" Or cyberware = "Hand Blade, Standard" Or cyberware = "Hand Blade, Retractable" Or cyberware = "Hand Razors" Or cyberware = "Hand Razors, Improved" Or cyberware = "Hand Razors, Retractable" Or cyberware = "Hand Razors, Improved, Retractable" Or cyberware = "Eye Tool Laser" Then
                                        Dim weaponHolder As DataRow
                                        ' The new row has weaponsDT2's columns, so copying a
                                        ' cyberWeaponDT row into it by ItemArray needs both tables
                                        ' to keep the same column order.
                                        weaponHolder = menuOne.weaponsDT2.NewRow
                                        For Each weaponDR As DataRow In cyberWeaponDT.Rows
                                            If weaponDR(0) = cyberware Then
                                                weaponHolder.ItemArray = weaponDR.ItemArray
                                            End If
                                        Next
                                        If Not IsDBNull(weaponHolder(0)) Then menuOne.weaponsDT2.Rows.Add(weaponHolder)
                                    End If
                                    If holder(0) = "Orientation System" Then
                                        ' The BattleTac discount tests this flag when the
                                        ' BattleTac Cyberlink is bought. It applies only if the
                                        ' Orientation System was bought first.
                                        orientationSystem = True
                                    End If
                                    If holder(0) = "High Frequency Ear Modification" Then
                                        ' In the same way, the Ultrasound Vision discount applies
                                        ' only if this ear modification was bought first.
                                        highFreqHearing = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If holder(7) = "Bioware" Then
                        ' Bioware is never installed into another item.
                        holder(11) = "No"
                        ' Mirrored on the cyberware side, where Muscle Replacement tests
                        ' muscleToner. The flags tested here are set only after a bioware purchase
                        ' completes.
                        If holder(0) = "Muscle Toner, Level 1" Or holder(0) = "Muscle Toner, Level 2" Or holder(0) = "Muscle Toner, Level 3" Or holder(0) = "Muscle Toner, Level 4" Then
                            If muscleReplace = True Then
                                MsgBox("You already have Muscle Replacement - you cannot also have Muscle Toner.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' The Suprathyroid Gland tests moveByWire but not synapticAccelerator;
                        ' Move-by-Wire tests suprathyroid in return.
                        If holder(0) = "Suprathyroid Gland" Then
                            If moveByWire = True Then
                                MsgBox("You already have a Move-by-Wire System - you cannot also have a Suprathyroid Gland.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            ElseIf adaptReactionImprovementOnOff = True Then
                                MsgBox("You already have the adapt power Improved Reaction - you cannot have any other type of reaction or initative enhancement.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Adrenal Pump, Level 1" Or holder(0) = "Adrenal Pump, Level 2" Then
                            If moveByWire = True Then
                                MsgBox("You already have a Move-by-Wire System - you cannot also have an Adrenal Pump.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Cat's Eyes is refused after any replacement eye, or once any eye
                        ' modification has been counted.
                        If holder(0) = "Cat's Eyes" Then
                            If cyberEyes = True Or cyberEyeMods > 0 Then
                                stopHere = True
                                MsgBox("You already modified your eyes with some kind of cyberware - you cannot also have Cat's Eyes.", MsgBoxStyle.Exclamation, "Warning")
                            End If
                        End If
                        If holder(0) = "Nictitating Membranes" Then
                            If cyberEyes = True Or flareComp = True Then
                                stopHere = True
                                MsgBox("You already have either Replacement Cybereyes or Flare Compensation - you cannot also have Nictitating Membranes.", MsgBoxStyle.Exclamation, "Warning")
                            End If
                        End If
                        ' Orthoskin is tested against both dermal flags, and Dermal Sheathing and
                        ' Dermal Plating test orthoskin in return.
                        If holder(0) = "Orthoskin, Level 1" Or holder(0) = "Orthoskin, Level 2" Or holder(0) = "Orthoskin, Level 3" Then
                            If dermalSheathing = True Or dermalPlating = True Then
                                MsgBox("You already have either Dermal Plating or Dermal Sheathing - you cannot also have Orthoskin.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Chloroplast Skin" Then
                            If dermalSheathing = True Or dermalPlating = True Then
                                MsgBox("You already have either Dermal Plating or Dermal Sheathing - you cannot also have Chloroplast Skin.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Sensitive Skin" Then
                            If dermalSheathing = True Or dermalPlating = True Then
                                MsgBox("You already have either Dermal Plating or Dermal Sheathing - you cannot also have Sensitive Skin.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Only sheathing blocks Skin Pigmentation, matching the Dermal Plating
                        ' check, which does not test skinPigment.
                        If holder(0) = "Skin Pigmentation" Then
                            If dermalSheathing = True Then
                                MsgBox("You already have Dermal Sheathing - you cannot also have Skin Pigmentation.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Muscle Augmentation, Level 1" Or holder(0) = "Muscle Augmentation, Level 2" Or holder(0) = "Muscle Augmentation, Level 3" Or holder(0) = "Muscle Augmentation, Level 4" Then
                            If muscleReplace = True Then
                                MsgBox("You already have Muscle Replacement - you cannot also have an Muscle Augmentation.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Synaptic Accelerator, Level 1" Or holder(0) = "Synaptic Accelerator, Level 2" Then
                            If wiredReflexes = True Or moveByWire = True Then
                                MsgBox("You already have either a Move-by-Wire System or Wired Reflwxes - you cannot also have a Synaptic Accelerator.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            ElseIf adaptReactionImprovementOnOff = True Then
                                MsgBox("You already have the adapt power Improved Reaction - you cannot have any other type of reaction or initative enhancement.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Digestive Expansion" Then
                            If toxinFilter = True Then
                                MsgBox("You already have the Ingested Toxin Filtration System - you cannot also have Digestive Expansion .", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Extended Volume, Level 1" Or holder(0) = "Extended Volume, Level 2" Or holder(0) = "Extended Volume, Level 3" Then
                            If internalAirTank = True Then
                                MsgBox("You already have an Internal Air Tank - you cannot also have Extended Volume.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Reflex Recorder, Base Skill" Or holder(0) = "Reflex Recorder, Specialization" Then
                            If skillwires = True Then
                                MsgBox("You already have Skillwires - you cannot also have a Reflex Recorder.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        ' Unlike the cyberware path, this rating dialog opens only while stopHere
                        ' is False, and no beginning-character limit is applied to the rating.
                        If stopHere = False And holder(8) = "Yes" Then
                            ' The rating is chosen before the half-Body checks below read it;
                            ' cancelling keeps the catalogue rating.
                            If availabilityForm.ShowDialog() = DialogResult.OK Then holder(2) = availabilityForm.rating.Value
                        End If
                        If holder(0) = "Tracheal Filter" Then
                            If oxsys = True Or airFilter = True Then
                                MsgBox("You already have either the Air Filtration System or an OXSYS Cybergill - you cannot also have Tracheal Filter.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                            If stopHere = False Then
                                ' The rating may not exceed half the natural Body, rounded down.
                                ' Body 5 allows level 2, and Body 1 allows 0.
                                Dim halfBody As Integer = Math.Floor(bodyNat.Value / 2)
                                ' If the rating dialog was not shown, because holder(8) was not
                                ' "Yes" or stopHere was already set, this compares the control's
                                ' initial value.
                                If availabilityForm.rating.Value > halfBody Then
                                    MsgBox("If you want to buy a Tracheal Filter, it's level cannot be higher than half your natural Body rating, rounding down.", MsgBoxStyle.Exclamation, "Warning")
                                    stopHere = True
                                End If
                            End If
                        End If
                        If holder(0) = "Toxin Extractor" Then
                            ' This check runs even when stopHere is already set, so it can add a
                            ' second message. Body 4 allows level 2, and level 3 is refused.
                            Dim halfBody As Integer = Math.Floor(bodyNat.Value / 2)
                            If availabilityForm.rating.Value > halfBody Then
                                MsgBox("If you want to buy a Toxin Extractor, it's level cannot be higher than half your natural Body rating, rounding down.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Enhanced Articulation" Then
                            If adaptReactionImprovementOnOff = True Then
                                MsgBox("You already have the adapt power Improved Reaction - you cannot have any other type of reaction or initative enhancement.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If stopHere = False Then
                            ' menuOne.tempGradeHolder is not set on this path, so it keeps its
                            ' earlier value, which is Nothing after a previous call of this
                            ' method.
                            If bioGradeForm.ShowDialog() = DialogResult.OK Then
                                If bioGradeForm.bioGradeComBox.SelectedItem = "Basic as Cultured" Then
                                    ' Basic as Cultured quadruples the price and takes the bio
                                    ' index to 75% with no rounding: 1000 and 0.4 become 4000 and
                                    ' 0.3.
                                    cyberEssCost = cyberEssCost * 4
                                    cyberEssModifier = cyberEssModifier * 0.75
                                    cyberGradeName = "Basic as Cultured"
                                End If
                                If bioGradeForm.bioGradeComBox.SelectedItem = "Used" Then
                                    ' Used bioware costs 60% of the price with the bio index
                                    ' unchanged. The product goes back into the Integer, so 1001 *
                                    ' 0.6 = 600.6 becomes 601.
                                    cyberEssCost = cyberEssCost * 0.6
                                    ' Used bioware always records 1 in column 4, unlike the D3
                                    ' roll for used cyberware.
                                    holder(4) = 1
                                    cyberGradeName = "Used"
                                End If
                                ' Cancelling the grade dialog leaves column 10 and cyberGradeName
                                ' unchanged.
                                holder(10) = bioGradeForm.bioGradeComBox.SelectedItem

                            End If
                            ' Applies the same 10% and 5% limb discounts as the cyberware path,
                            ' after the bioware grade. Basic as Cultured at 4000 with one
                            ' cyberlimb becomes 3600.
                            If holder(0) = "Muscle Augmentation, Level 1" Or holder(0) = "Muscle Augmentation, Level 2" Or holder(0) = "Muscle Augmentation, Level 3" Or holder(0) = "Muscle Augmentation, Level 4" Or holder(0) = "Orthoskin, Level 1" Or holder(0) = "Orthoskin, Level 2" Or holder(0) = "Orthoskin, Level 3" Then
                                If cyberlimbCount > 0 Then
                                    Dim cyberEcCostModifier As Integer = Math.Floor(cyberEssCost * 0.1) * cyberlimbCount
                                    Dim cyberEssModifierModifier = cyberEssModifier * 0.1 * cyberlimbCount
                                    cyberEssCost = cyberEssCost - cyberEcCostModifier
                                    cyberEssModifier = cyberEssModifier - cyberEssModifierModifier
                                End If
                                If partialCyberlimbCount > 0 Then
                                    Dim cyberEcCostModifier As Integer = Math.Floor(cyberEssCost * 0.05) * partialCyberlimbCount
                                    Dim cyberEssModifierModifier = cyberEssModifier * 0.05 * partialCyberlimbCount
                                    cyberEssCost = cyberEssCost - cyberEcCostModifier
                                    cyberEssModifier = cyberEssModifier - cyberEssModifierModifier
                                End If
                            End If
                            ' The graded and discounted price and bio index, the per-level
                            ' figures times the rating and the gland's chemical are all in the
                            ' row before it is charged.
                            holder(5) = cyberEssCost
                            holder(1) = cyberEssModifier
                            ' Only the bio index is multiplied, not the price. A per-level index
                            ' of 0.2 at rating 3 gives 0.6 charged to bio.
                            If holder(0) = "Toxin Extractor" Or holder(0) = "Tracheal Filter" Then holder(1) *= availabilityForm.rating.Value
                            If holder(0) = "Chemical Gland" Then
                                menuOne.focusOrCyber = "gland"
                                ' On Cancel, the gland keeps its catalogue name and price, and the
                                ' purchase continues.
                                If buyAugment.ShowDialog() = DialogResult.OK Then
                                    ' The chosen gear name is appended to the item name. The
                                    ' cost grows by 100 times that gear's column 4, so a value
                                    ' of 50 adds 5000.
                                    holder(0) = holder(0) + " - " + buyAugment.weaponsForFocus.SelectedItem
                                    ' The loop variable is the shared field menuOne.gearDR; it
                                    ' stays on the last gear row after the loop.
                                    For Each menuOne.gearDR In menuOne.gearDT.Rows
                                        If menuOne.gearDR(0) = buyAugment.weaponsForFocus.SelectedItem Then
                                            holder(5) = holder(5) + (100 * menuOne.gearDR(4))
                                        End If
                                    Next

                                End If
                            End If
                        End If
                        If stopHere = False Then
                            ' The price charged here already includes the grade, any limb discount
                            ' and, for the gland, the gear surcharge.
                            spendNuyen(holder(5), 0, holder(6), holder(8), holder(2))
                        End If
                        ' Free bioware is still charged through spendNuyen first. Column 5 is
                        ' zeroed only afterwards, so the undo below passes 0.
                        If stopHere = False Then
                            If boughtFree = True Then
                                holder(5) = 0
                            End If
                            ' Bioware draws on spendBio instead of spendEssence.
                            spendBio(holder(1))
                            If stopHere = False Then
                                If holder(0) = "Symbiotes, Level 1" Then
                                    ' Levels add up: a Level 1 and a Level 2 give a symbiotesLevel
                                    ' of 3.
                                    symbiotesLevel = symbiotesLevel + 1
                                End If
                                If holder(0) = "Symbiotes, Level 2" Then
                                    symbiotesLevel = symbiotesLevel + 2
                                End If
                                If holder(0) = "Symbiotes, Level 3" Then
                                    symbiotesLevel = symbiotesLevel + 3
                                End If
                                If holder(0) = "Muscle Toner, Level 1" Then
                                    totalQuickAugments = totalQuickAugments + 1
                                    muscleToner = True
                                    muscleTonerAmount = 1
                                End If
                                If holder(0) = "Muscle Toner, Level 2" Then
                                    totalQuickAugments = totalQuickAugments + 2
                                    muscleToner = True
                                    muscleTonerAmount = 2
                                End If
                                If holder(0) = "Muscle Toner, Level 3" Then
                                    totalQuickAugments = totalQuickAugments + 3
                                    muscleToner = True
                                    muscleTonerAmount = 3
                                End If
                                If holder(0) = "Muscle Toner, Level 4" Then
                                    totalQuickAugments = totalQuickAugments + 4
                                    muscleToner = True
                                    muscleTonerAmount = 4
                                End If
                                If holder(0) = "Suprathyroid Gland" Then
                                    ' The Suprathyroid Gland adds 1 each to the Body, strength,
                                    ' quickness and reaction totals at once.
                                    totalBodyAugments = totalBodyAugments + 1
                                    totalStrAugments = totalStrAugments + 1
                                    totalQuickAugments = totalQuickAugments + 1
                                    totalReactAugments = totalReactAugments + 1
                                    suprathyroid = True
                                End If
                                If holder(0) = "Adrenal Pump, Level 1" Or holder(0) = "Adrenal Pump, Level 2" Then
                                    adrenalPump = True
                                End If
                                If holder(0) = "Cat's Eyes" Then
                                    catsEyes = True
                                End If
                                If holder(0) = "Nictitating Membranes" Then
                                    nictitatingMembranes = True
                                End If
                                If holder(0) = "Orthoskin, Level 1" Then
                                    orthoskin = True
                                    ' Orthoskin levels pass 5, 6 and 7 to the same armor routine
                                    ' that bone lacing uses.
                                    buyArmor4Bonelacing(5)
                                End If
                                If holder(0) = "Orthoskin, Level 2" Then
                                    orthoskin = True
                                    buyArmor4Bonelacing(6)
                                End If
                                If holder(0) = "Orthoskin, Level 3" Then
                                    orthoskin = True
                                    buyArmor4Bonelacing(7)
                                End If
                                If holder(0) = "Chloroplast Skin" Then
                                    chloroplast = True
                                End If
                                If holder(0) = "Sensitive Skin" Then
                                    sensitiveSkin = True
                                End If
                                If holder(0) = "Skin Pigmentation" Then
                                    skinPigment = True
                                End If
                                If holder(0) = "Muscle Augmentation, Level 1" Then
                                    totalStrAugments = totalStrAugments + 1
                                    muscleAugmentation = True
                                End If
                                If holder(0) = "Muscle Augmentation, Level 2" Then
                                    totalStrAugments = totalStrAugments + 2
                                    muscleAugmentation = True
                                End If
                                If holder(0) = "Muscle Augmentation, Level 3" Then
                                    totalStrAugments = totalStrAugments + 3
                                    muscleAugmentation = True
                                End If
                                If holder(0) = "Muscle Augmentation, Level 4" Then
                                    totalStrAugments = totalStrAugments + 4
                                    muscleAugmentation = True
                                End If
                                If holder(0) = "Cerebral Booster, Level 1" Then
                                    ' Cerebral Booster adds its level to the intelligence total.
                                    totalIntelAugments = totalIntelAugments + 1
                                End If
                                If holder(0) = "Cerebral Booster, Level 2" Then
                                    totalIntelAugments = totalIntelAugments + 2
                                End If
                                If holder(0) = "Enhanced Articulation" Then
                                    enhancedArticulation = True
                                    totalReactAugments = totalReactAugments + 1
                                End If
                                If holder(0) = "Synaptic Accelerator, Level 1" Then
                                    synapticAccelerator = True
                                    ' The Synaptic Accelerator adds its level to initiative only.
                                    totalInitAugments = totalInitAugments + 1
                                End If
                                If holder(0) = "Synaptic Accelerator, Level 2" Then
                                    synapticAccelerator = True
                                    totalInitAugments = totalInitAugments + 2
                                End If
                                If holder(0) = "Digestive Expansion" Then
                                    digestiveExpansion = True
                                End If
                                If holder(0) = "Extended Volume, Level 1" Or holder(0) = "Extended Volume, Level 2" Or holder(0) = "Extended Volume, Level 3" Then
                                    extendedVolume = True
                                End If
                                If holder(0) = "Reflex Recorder, Base Skill" Or holder(0) = "Reflex Recorder, Specialization" Then
                                    reflexRecorder = True
                                End If
                                If holder(0) = "Tracheal Filter" Then
                                    trachealFilter = True
                                End If
                                holder(9) = cyberGradeName
                                ' There is no grid reordering on this path, so bioware is appended
                                ' at the end of cyberDT2.
                                menuOne.cyberDT2.Rows.Add(holder)
                            Else
                                ' Reverses the charge when spendBio leaves stopHere set.
                                spendNuyen(0, holder(5), holder(6), holder(8), holder(2))
                            End If
                        End If
                    End If
                    ' Nanoware has no grade, exclusion or essence steps: only an optional rating,
                    ' an optional target or gear choice, and the price.
                    If holder(7) = "Nanoware" Then
                        ' Nanoware is never installed into another item.
                        holder(11) = "No"
                        If holder(8) = "Yes" Then
                            ' Cancelling keeps the catalogue rating, and no availability limit is
                            ' applied.
                            If availabilityForm.ShowDialog() = DialogResult.OK Then holder(2) = availabilityForm.rating.Value
                        End If
                        If holder(0) = "Cyberware Repair Unit" Then
                            ' Tells the selection dialog which list to offer. It is reset to "" at
                            ' the end.
                            menuOne.focusOrCyber = "cyber"
                            If buyAugment.ShowDialog() = DialogResult.OK Then
                                ' Each owned row whose name equals the choice sets the price from
                                ' its column 5 and appends its name to column 0.
                                For Each cyberosDR As DataRow In menuOne.cyberDT2.Rows
                                    If cyberosDR(0) = buyAugment.weaponsForFocus.SelectedItem Then
                                        ' The price is 10% of the target's cost, rounded up: 2500
                                        ' gives 250 and 2505 gives 251.
                                        holder(5) = Math.Ceiling(cyberosDR(5) * 0.1)
                                        holder(0) = holder(0) + " - " + cyberosDR(0)
                                    End If
                                Next
                            Else
                                ' A cancelled dialog is treated the same as having nothing to
                                ' attach to, and shows this message.
                                MsgBox("You do not have any cyberware to which you can attach the Cyberware Repair Unit.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If

                        End If
                        If holder(0) = "Bioware Regenerator" Then
                            menuOne.focusOrCyber = "bio"
                            If buyAugment.ShowDialog() = DialogResult.OK Then
                                For Each cyberosDR As DataRow In menuOne.cyberDT2.Rows
                                    If cyberosDR(0) = buyAugment.weaponsForFocus.SelectedItem Then
                                        ' Follows the same 10% rule as the repair unit: a target
                                        ' that cost 4000 gives a price of 400.
                                        holder(5) = Math.Ceiling(cyberosDR(5) * 0.1)
                                        holder(0) = holder(0) + " - " + cyberosDR(0)
                                    End If
                                Next
                            Else
                                MsgBox("You do not have any Bioware to which you can attach the Bioware Repair Unit.", MsgBoxStyle.Exclamation, "Warning")
                                stopHere = True
                            End If
                        End If
                        If holder(0) = "Nantidotes, Free Floating" Or holder(0) = "Nantidotes, Transient" Then
                            menuOne.focusOrCyber = "nano"
                            If buyAugment.ShowDialog() = DialogResult.OK Then
                                ' Gear rows are matched by name, and column 4 of the match is the
                                ' factor.
                                For Each gearRow As DataRow In menuOne.gearDT.Rows
                                    If gearRow(0) = buyAugment.weaponsForFocus.SelectedItem Then
                                        ' The price is the catalogue cost times the chosen gear's
                                        ' column 4, rounded up: 10 × 2.5 = 25. Cancelling keeps
                                        ' the catalogue price and shows no message.
                                        holder(5) = Math.Ceiling(gearRow(4) * holder(5))
                                        holder(0) += " - " + buyAugment.weaponsForFocus.SelectedItem
                                    End If
                                Next
                            End If
                        End If
                        ' Nanoware spends only money; no essence or bio is charged.
                        If stopHere = False Then
                            spendNuyen(holder(5), 0, holder(6), holder(8), holder(2))
                        End If
                        If stopHere = False Then
                            If boughtFree = True Then
                                holder(5) = 0
                            End If
                            ' Nanoware rows keep column 9 as it came from the catalogue, since no
                            ' grade is chosen.
                            menuOne.cyberDT2.Rows.Add(holder)
                        End If
                    End If
                End If
            End If
        Next

        ' Count - 2 is taken as the last filled row, as in the Count > 2 tests above. This needs
        ' at least two rows, otherwise the index is negative.
        If stopHere = False Then
            ' After a blocked purchase, the selection is left as it was.
            cyberDataGrid.ClearSelection()
            ' Selects column 1 of the last filled row, which is the new item after a plain append.
            ' After a rebuild, this moves the selection away from the new item to the last row.
            cyberDataGrid.Rows(cyberDataGrid.Rows.Count - 2).Cells(1).Selected = True
        End If
        ' stopHere and boughtFree are form fields. Without this reset the next purchase would
        ' start blocked or free.
        stopHere = False
        ' boughtFree is not set in this method; it is read here only to zero column 5 after
        ' charging.
        boughtFree = False
        menuOne.focusOrCyber = ""
        ' Restores "0", the value used for every item except Skillwires.
        menuOne.whatNeedsARating = "0"
        ' Forms shown with ShowDialog are hidden, not disposed, when they close. All five are
        ' created on every call, so each is disposed here whether it was shown or not.
        buyAugment.Dispose()
        availabilityForm.Dispose()
        bioGradeForm.Dispose()
        installz.Dispose()
        cyberEcuForm.Dispose()
        ' Cleared so that a later bioware purchase does not find the "cyber" mark.
        menuOne.tempGradeHolder = Nothing
        ' Totals and cyberlimb checks are recomputed on every call, whether or not anything was
        ' bought.
        calculate()
        checkCyberlimbs()
    End Sub
#End Region

End Class
