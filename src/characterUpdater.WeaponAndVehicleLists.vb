Option Strict Off

Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

#Region "Weapons"

    'Populate Weapons combo boxes
    '@ params
    'catagory - the specific category to be populated
    'all - all comboboxes on the tab should be populated or just the one
    Sub populateWeapons(ByVal catagory As String, ByVal all As Boolean)

        'check if we are populating all weapons or just one category
        If all = False Then

            'check if we are looking at melee
            If catagory = "Melee" Then

                'Empty combo box
                personalWComBox.Items.Clear()

                ' A category string that matches none of the If blocks in this branch clears
                ' nothing and adds nothing; only the flag reset at the end runs. The loop writes
                ' each row into menuOne.weaponsDR, a field on another object, so after this call
                ' that field refers to the last weapon row. Column 12 is matched as the category,
                ' and column 0 is the value added to the list.
                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Melee" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        ' The flag here is whatever checkBooks left for this row's book. Without
                        ' that call, the value left by an earlier row or an earlier call would
                        ' decide the row.
                        If (skipItemFromDisallowedBook = False) Then
                            ' Items.Add does not drop duplicates, so a name found in two matching
                            ' rows shows twice.
                            personalWComBox.Items.Add(menuOne.weaponsDR(0))
                        End If

                    End If
                Next


            End If

            'check if we are looking at projectile
            If catagory = "Projectile" Then

                'Empty combo box
                personalWComBox.Items.Clear()

                ' Melee and Projectile share personalWComBox, and each single-category call clears
                ' it first. Filling one of them therefore drops the entries of the other; only the
                ' all path lists both together.
                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Projectile" Then

                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            personalWComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'check if we are looking at pistols
            If catagory = "Pistol" Then

                'Empty combo box
                pistolWComBox.Items.Clear()

                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Pistol" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            pistolWComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'check if we are looking at Rifle
            If catagory = "Rifle" Then

                'Empty combo box
                rifleWComBox.Items.Clear()

                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Rifle" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            rifleWComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'check if we are looking at shotgun
            If catagory = "Shotgun" Then

                'Empty combo box
                shotgunWComBox.Items.Clear()

                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Shotgun" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            shotgunWComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'check if we are looking at Machine Gun
            If catagory = "Machine Gun" Then

                'Empty combo box
                MGWComBox.Items.Clear()

                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Machine Gun" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            MGWComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'check if we are looking at Cannon / Launchers
            If catagory = "Cannon/Launcher" Then

                'Empty combo box
                CLWComBox.Items.Clear()

                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Cannon/Launcher" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            CLWComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'check if we are looking at Explosives
            If catagory = "Explosives" Then

                'Empty combo box
                explosiveWComBox.Items.Clear()

                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Explosives" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            explosiveWComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'check if we are looking at Accessory
            If catagory = "Accessory" Then

                'Empty combo box
                WAComBox.Items.Clear()

                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Accessory" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            WAComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'check if we are looking at Miscellaneous weapon
            If catagory = "Miscellaneous" Then

                'Empty combo box
                miscWeaponsComBox.Items.Clear()

                For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows
                    'Check if weapon is within the specified category
                    If menuOne.weaponsDR(12) = "Miscellaneous" Then


                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(menuOne.weaponsDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            miscWeaponsComBox.Items.Add(menuOne.weaponsDR(0))
                        End If
                    End If
                Next


            End If

            'if so empty all combo boxes
        Else

            'Empty all combo boxes
            personalWComBox.Items.Clear()
            pistolWComBox.Items.Clear()
            rifleWComBox.Items.Clear()
            shotgunWComBox.Items.Clear()
            MGWComBox.Items.Clear()
            CLWComBox.Items.Clear()
            explosiveWComBox.Items.Clear()
            WAComBox.Items.Clear()
            miscWeaponsComBox.Items.Clear()

            ' One pass over the table fills every box. A row whose column 12 matches none of the
            ' nine category strings is left out of all lists.
            For Each menuOne.weaponsDR In menuOne.weaponsDT.Rows

                'Reset skipItemFromDisallowedBook flag
                checkBooks(menuOne.weaponsDR("book"))

                ' The separate If blocks below act like ElseIf, because the category strings all
                ' differ, so each allowed row lands in at most one box.
                If (skipItemFromDisallowedBook = False) Then
                    ' This is the only place where Melee and Projectile rows end up in
                    ' personalWComBox together.
                    If menuOne.weaponsDR(12) = "Melee" Or menuOne.weaponsDR(12) = "Projectile" Then
                        personalWComBox.Items.Add(menuOne.weaponsDR(0))
                    End If
                    If menuOne.weaponsDR(12) = "Pistol" Then
                        pistolWComBox.Items.Add(menuOne.weaponsDR(0))
                    End If
                    If menuOne.weaponsDR(12) = "Rifle" Then
                        rifleWComBox.Items.Add(menuOne.weaponsDR(0))
                    End If
                    If menuOne.weaponsDR(12) = "Shotgun" Then
                        shotgunWComBox.Items.Add(menuOne.weaponsDR(0))
                    End If
                    If menuOne.weaponsDR(12) = "Machine Gun" Then
                        MGWComBox.Items.Add(menuOne.weaponsDR(0))
                    End If
                    If menuOne.weaponsDR(12) = "Cannon/Launcher" Then
                        CLWComBox.Items.Add(menuOne.weaponsDR(0))
                    End If
                    If menuOne.weaponsDR(12) = "Explosives" Then
                        explosiveWComBox.Items.Add(menuOne.weaponsDR(0))
                    End If
                    If menuOne.weaponsDR(12) = "Accessory" Then
                        WAComBox.Items.Add(menuOne.weaponsDR(0))
                    End If
                    If menuOne.weaponsDR(12) = "Miscellaneous" Then
                        miscWeaponsComBox.Items.Add(menuOne.weaponsDR(0))
                    End If

                End If
            Next

        End If

        'Reset skipItemFromDisallowedBook flag
        skipItemFromDisallowedBook = False

    End Sub

#End Region

#Region "Vehicles"
    'Populate vehicles combo boxes
    '@ params
    'catagory - the specific category to be populated
    'all - all comboboxes on the tab should be populated or just the one
    Sub populateVehicle(ByVal catagory As String, ByVal all As Boolean)

        'check if we are populating all vehicles or just one category
        If all = False Then

            'check if we are looking at Cars
            If catagory = "Car" Then

                'Empty combo box
                carsComBox.Items.Clear()

                For Each vehiclesDR In vehiclesDT.Rows
                    'Check if vehicle is within the specified category
                    If vehiclesDR(14) = "Car" Then

                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(vehiclesDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            carsComBox.Items.Add(vehiclesDR(0))
                        End If
                    End If
                Next
            End If

            'check if we are looking at Trucks
            If catagory = "Truck" Then

                'Empty combo box
                trucksComBox.Items.Clear()

                For Each vehiclesDR In vehiclesDT.Rows
                    'Check if vehicle is within the specified category
                    If vehiclesDR(14) = "Truck" Then

                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(vehiclesDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            trucksComBox.Items.Add(vehiclesDR(0))
                        End If
                    End If
                Next
            End If

            'check if we are looking at Bikes
            If catagory = "Bike" Then

                'Empty combo box
                bikesComBox.Items.Clear()

                For Each vehiclesDR In vehiclesDT.Rows
                    'Check if vehicle is within the specified category
                    If vehiclesDR(14) = "Bike" Then

                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(vehiclesDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            bikesComBox.Items.Add(vehiclesDR(0))
                        End If
                    End If
                Next
            End If

            'check if we are looking at Drones
            If catagory = "Drone" Then

                'Empty combo box
                dronesComBox.Items.Clear()

                For Each vehiclesDR In vehiclesDT.Rows
                    'Check if vehicle is within the specified category
                    If vehiclesDR(14) = "Drone" Then

                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(vehiclesDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            dronesComBox.Items.Add(vehiclesDR(0))
                        End If
                    End If
                Next
            End If

            'check if we are looking at Flight
            If catagory = "Aircraft" Then

                'Empty combo box
                aircraftComBox.Items.Clear()

                ' Unlike the other vehicle branches, checkBooks runs here for every row before the
                ' category test. The resulting list is the same, since a row is added only when
                ' both checks pass.
                For Each vehiclesDR In vehiclesDT.Rows

                    'Reset skipItemFromDisallowedBook flag
                    checkBooks(vehiclesDR("book"))

                    If (skipItemFromDisallowedBook = False) Then
                        'Check if vehicle is within the specified category
                        If vehiclesDR(14) = "Aircraft" Then

                            aircraftComBox.Items.Add(vehiclesDR(0))
                        End If
                    End If
                Next
            End If

            'check if we are looking at Watercraft
            If catagory = "Watercraft" Then

                'Empty combo box
                watercraftComBox.Items.Clear()

                For Each vehiclesDR In vehiclesDT.Rows
                    'Check if vehicle is within the specified category
                    If vehiclesDR(14) = "Watercraft" Then

                        'Reset skipItemFromDisallowedBook flag
                        checkBooks(vehiclesDR("book"))

                        If (skipItemFromDisallowedBook = False) Then
                            watercraftComBox.Items.Add(vehiclesDR(0))
                        End If
                    End If
                Next
            End If
        Else

            'Empty all combo boxes

            carsComBox.Items.Clear()
            trucksComBox.Items.Clear()
            bikesComBox.Items.Clear()
            dronesComBox.Items.Clear()
            aircraftComBox.Items.Clear()
            watercraftComBox.Items.Clear()

            ' Each row's book is checked once, and the row is then routed by column 14. Rows with
            ' any other category value are dropped from all six lists.
            For Each vehiclesDR In vehiclesDT.Rows

                'Reset skipItemFromDisallowedBook flag
                checkBooks(vehiclesDR("book"))

                If (skipItemFromDisallowedBook = False) Then

                    If vehiclesDR(14) = "Car" Then
                        carsComBox.Items.Add(vehiclesDR(0))
                    End If
                    If vehiclesDR(14) = "Truck" Then
                        trucksComBox.Items.Add(vehiclesDR(0))
                    End If
                    If vehiclesDR(14) = "Bike" Then
                        bikesComBox.Items.Add(vehiclesDR(0))
                    End If
                    If vehiclesDR(14) = "Drone" Then
                        dronesComBox.Items.Add(vehiclesDR(0))
                    End If
                    If vehiclesDR(14) = "Aircraft" Then
                        aircraftComBox.Items.Add(vehiclesDR(0))
                    End If
                    If vehiclesDR(14) = "Watercraft" Then
                        watercraftComBox.Items.Add(vehiclesDR(0))
                    End If

                End If
            Next
        End If

        'Reset skipItemFromDisallowedBook flag
        skipItemFromDisallowedBook = False
    End Sub
#End Region

End Class
