<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class perception
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(perception))
        Me.charactersListView = New System.Windows.Forms.ListView
        Me.nil = New System.Windows.Forms.ColumnHeader
        Me.PCName = New System.Windows.Forms.ColumnHeader
        Me.tn = New System.Windows.Forms.ColumnHeader
        Me.Roll = New System.Windows.Forms.ColumnHeader
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.augVision = New System.Windows.Forms.RadioButton
        Me.naturalVision = New System.Windows.Forms.RadioButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.thermo = New System.Windows.Forms.RadioButton
        Me.normal = New System.Windows.Forms.RadioButton
        Me.lowLight = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.partialLight = New System.Windows.Forms.CheckBox
        Me.minLight = New System.Windows.Forms.CheckBox
        Me.fullDark = New System.Windows.Forms.CheckBox
        Me.glare = New System.Windows.Forms.CheckBox
        Me.mist = New System.Windows.Forms.CheckBox
        Me.lightSmokeFogRain = New System.Windows.Forms.CheckBox
        Me.heavySmokeFogRain = New System.Windows.Forms.CheckBox
        Me.thermalSmoke = New System.Windows.Forms.CheckBox
        Me.actionNotObvious = New System.Windows.Forms.CheckBox
        Me.actionVeryObvious = New System.Windows.Forms.CheckBox
        Me.objectBright = New System.Windows.Forms.CheckBox
        Me.objectHidden = New System.Windows.Forms.CheckBox
        Me.smallObject = New System.Windows.Forms.CheckBox
        Me.distracted = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.taste = New System.Windows.Forms.RadioButton
        Me.touch = New System.Windows.Forms.RadioButton
        Me.smell = New System.Windows.Forms.RadioButton
        Me.sound = New System.Windows.Forms.RadioButton
        Me.sight = New System.Windows.Forms.RadioButton
        Me.singleShot = New System.Windows.Forms.CheckBox
        Me.burstfire = New System.Windows.Forms.CheckBox
        Me.suppressedBurst = New System.Windows.Forms.CheckBox
        Me.fullAuto = New System.Windows.Forms.CheckBox
        Me.suppressedFullAuto = New System.Windows.Forms.CheckBox
        Me.grenade = New System.Windows.Forms.CheckBox
        Me.personYell = New System.Windows.Forms.CheckBox
        Me.roomsAway = New System.Windows.Forms.CheckBox
        Me.sameFloor = New System.Windows.Forms.CheckBox
        Me.floorsAway = New System.Windows.Forms.CheckBox
        Me.odorObvious = New System.Windows.Forms.CheckBox
        Me.otherOdors = New System.Windows.Forms.CheckBox
        Me.extremeTemp = New System.Windows.Forms.CheckBox
        Me.wearingGloves = New System.Windows.Forms.CheckBox
        Me.tasteObvious = New System.Windows.Forms.CheckBox
        Me.hasCold = New System.Windows.Forms.CheckBox
        Me.painEditerTouch = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'charactersListView
        '
        Me.charactersListView.CheckBoxes = True
        Me.charactersListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.nil, Me.PCName, Me.tn, Me.Roll})
        Me.charactersListView.FullRowSelect = True
        Me.charactersListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.charactersListView.HideSelection = False
        Me.charactersListView.Location = New System.Drawing.Point(3, 4)
        Me.charactersListView.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.charactersListView.MultiSelect = False
        Me.charactersListView.Name = "charactersListView"
        Me.charactersListView.Size = New System.Drawing.Size(341, 183)
        Me.charactersListView.TabIndex = 96
        Me.charactersListView.UseCompatibleStateImageBehavior = False
        Me.charactersListView.View = System.Windows.Forms.View.Details
        '
        'nil
        '
        Me.nil.Text = ""
        Me.nil.Width = 20
        '
        'PCName
        '
        Me.PCName.Text = "Name"
        Me.PCName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.PCName.Width = 100
        '
        'tn
        '
        Me.tn.Text = "TN"
        Me.tn.Width = 41
        '
        'Roll
        '
        Me.Roll.Text = "Roll"
        Me.Roll.Width = 175
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.augVision)
        Me.Panel1.Controls.Add(Me.naturalVision)
        Me.Panel1.Location = New System.Drawing.Point(13, 314)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(133, 45)
        Me.Panel1.TabIndex = 97
        '
        'augVision
        '
        Me.augVision.AutoSize = True
        Me.augVision.Location = New System.Drawing.Point(3, 20)
        Me.augVision.Name = "augVision"
        Me.augVision.Size = New System.Drawing.Size(124, 19)
        Me.augVision.TabIndex = 1
        Me.augVision.TabStop = True
        Me.augVision.Text = "Augmented Vision"
        Me.augVision.UseVisualStyleBackColor = True
        '
        'naturalVision
        '
        Me.naturalVision.AutoSize = True
        Me.naturalVision.Location = New System.Drawing.Point(3, 3)
        Me.naturalVision.Name = "naturalVision"
        Me.naturalVision.Size = New System.Drawing.Size(100, 19)
        Me.naturalVision.TabIndex = 0
        Me.naturalVision.TabStop = True
        Me.naturalVision.Text = "Natural Vision"
        Me.naturalVision.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.thermo)
        Me.Panel2.Controls.Add(Me.normal)
        Me.Panel2.Controls.Add(Me.lowLight)
        Me.Panel2.Location = New System.Drawing.Point(13, 360)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(155, 68)
        Me.Panel2.TabIndex = 98
        '
        'thermo
        '
        Me.thermo.AutoSize = True
        Me.thermo.Location = New System.Drawing.Point(3, 36)
        Me.thermo.Name = "thermo"
        Me.thermo.Size = New System.Drawing.Size(145, 19)
        Me.thermo.TabIndex = 3
        Me.thermo.TabStop = True
        Me.thermo.Text = "Thermographic Vision"
        Me.thermo.UseVisualStyleBackColor = True
        '
        'normal
        '
        Me.normal.AutoSize = True
        Me.normal.Location = New System.Drawing.Point(3, 3)
        Me.normal.Name = "normal"
        Me.normal.Size = New System.Drawing.Size(101, 19)
        Me.normal.TabIndex = 2
        Me.normal.TabStop = True
        Me.normal.Text = "Normal Vision"
        Me.normal.UseVisualStyleBackColor = True
        '
        'lowLight
        '
        Me.lowLight.AutoSize = True
        Me.lowLight.Location = New System.Drawing.Point(3, 20)
        Me.lowLight.Name = "lowLight"
        Me.lowLight.Size = New System.Drawing.Size(112, 19)
        Me.lowLight.TabIndex = 1
        Me.lowLight.TabStop = True
        Me.lowLight.Text = "Low Light Vision"
        Me.lowLight.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 263)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(133, 15)
        Me.Label1.TabIndex = 99
        Me.Label1.Text = "Per Character Modifiers"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(203, 212)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(116, 15)
        Me.Label2.TabIndex = 100
        Me.Label2.Text = "Situational Modifiers"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(39, 224)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 101
        Me.Button1.Text = "Roll"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'partialLight
        '
        Me.partialLight.AutoSize = True
        Me.partialLight.Location = New System.Drawing.Point(189, 228)
        Me.partialLight.Name = "partialLight"
        Me.partialLight.Size = New System.Drawing.Size(89, 19)
        Me.partialLight.TabIndex = 102
        Me.partialLight.Text = "Partial Light"
        Me.partialLight.UseVisualStyleBackColor = True
        '
        'minLight
        '
        Me.minLight.AutoSize = True
        Me.minLight.Location = New System.Drawing.Point(189, 245)
        Me.minLight.Name = "minLight"
        Me.minLight.Size = New System.Drawing.Size(98, 19)
        Me.minLight.TabIndex = 103
        Me.minLight.Text = "Minimal Light"
        Me.minLight.UseVisualStyleBackColor = True
        '
        'fullDark
        '
        Me.fullDark.AutoSize = True
        Me.fullDark.Location = New System.Drawing.Point(189, 262)
        Me.fullDark.Name = "fullDark"
        Me.fullDark.Size = New System.Drawing.Size(98, 19)
        Me.fullDark.TabIndex = 104
        Me.fullDark.Text = "Full Darkness"
        Me.fullDark.UseVisualStyleBackColor = True
        '
        'glare
        '
        Me.glare.AutoSize = True
        Me.glare.Location = New System.Drawing.Point(189, 279)
        Me.glare.Name = "glare"
        Me.glare.Size = New System.Drawing.Size(54, 19)
        Me.glare.TabIndex = 105
        Me.glare.Text = "Glare"
        Me.glare.UseVisualStyleBackColor = True
        '
        'mist
        '
        Me.mist.AutoSize = True
        Me.mist.Location = New System.Drawing.Point(189, 295)
        Me.mist.Name = "mist"
        Me.mist.Size = New System.Drawing.Size(48, 19)
        Me.mist.TabIndex = 106
        Me.mist.Text = "Mist"
        Me.mist.UseVisualStyleBackColor = True
        '
        'lightSmokeFogRain
        '
        Me.lightSmokeFogRain.AutoSize = True
        Me.lightSmokeFogRain.Location = New System.Drawing.Point(189, 311)
        Me.lightSmokeFogRain.Name = "lightSmokeFogRain"
        Me.lightSmokeFogRain.Size = New System.Drawing.Size(147, 19)
        Me.lightSmokeFogRain.TabIndex = 107
        Me.lightSmokeFogRain.Text = "Light Smoke/Fog/Rain"
        Me.lightSmokeFogRain.UseVisualStyleBackColor = True
        '
        'heavySmokeFogRain
        '
        Me.heavySmokeFogRain.AutoSize = True
        Me.heavySmokeFogRain.Location = New System.Drawing.Point(189, 327)
        Me.heavySmokeFogRain.Name = "heavySmokeFogRain"
        Me.heavySmokeFogRain.Size = New System.Drawing.Size(152, 19)
        Me.heavySmokeFogRain.TabIndex = 108
        Me.heavySmokeFogRain.Text = "Heavy Smoke/Fog/Rain"
        Me.heavySmokeFogRain.UseVisualStyleBackColor = True
        '
        'thermalSmoke
        '
        Me.thermalSmoke.AutoSize = True
        Me.thermalSmoke.Location = New System.Drawing.Point(189, 343)
        Me.thermalSmoke.Name = "thermalSmoke"
        Me.thermalSmoke.Size = New System.Drawing.Size(110, 19)
        Me.thermalSmoke.TabIndex = 109
        Me.thermalSmoke.Text = "Thermal Smoke"
        Me.thermalSmoke.UseVisualStyleBackColor = True
        '
        'actionNotObvious
        '
        Me.actionNotObvious.AutoSize = True
        Me.actionNotObvious.Location = New System.Drawing.Point(189, 424)
        Me.actionNotObvious.Name = "actionNotObvious"
        Me.actionNotObvious.Size = New System.Drawing.Size(131, 19)
        Me.actionNotObvious.TabIndex = 115
        Me.actionNotObvious.Text = "Action Not Obvious"
        Me.actionNotObvious.UseVisualStyleBackColor = True
        '
        'actionVeryObvious
        '
        Me.actionVeryObvious.AutoSize = True
        Me.actionVeryObvious.Location = New System.Drawing.Point(189, 408)
        Me.actionVeryObvious.Name = "actionVeryObvious"
        Me.actionVeryObvious.Size = New System.Drawing.Size(136, 19)
        Me.actionVeryObvious.TabIndex = 114
        Me.actionVeryObvious.Text = "Action Very Obvious"
        Me.actionVeryObvious.UseVisualStyleBackColor = True
        '
        'objectBright
        '
        Me.objectBright.AutoSize = True
        Me.objectBright.Location = New System.Drawing.Point(189, 392)
        Me.objectBright.Name = "objectBright"
        Me.objectBright.Size = New System.Drawing.Size(151, 19)
        Me.objectBright.TabIndex = 113
        Me.objectBright.Text = "Object Brightly Colored"
        Me.objectBright.UseVisualStyleBackColor = True
        '
        'objectHidden
        '
        Me.objectHidden.AutoSize = True
        Me.objectHidden.Location = New System.Drawing.Point(189, 376)
        Me.objectHidden.Name = "objectHidden"
        Me.objectHidden.Size = New System.Drawing.Size(147, 19)
        Me.objectHidden.TabIndex = 112
        Me.objectHidden.Text = "Object Partially Hidden"
        Me.objectHidden.UseVisualStyleBackColor = True
        '
        'smallObject
        '
        Me.smallObject.AutoSize = True
        Me.smallObject.Location = New System.Drawing.Point(189, 360)
        Me.smallObject.Name = "smallObject"
        Me.smallObject.Size = New System.Drawing.Size(120, 19)
        Me.smallObject.TabIndex = 111
        Me.smallObject.Text = "Very Small Object"
        Me.smallObject.UseVisualStyleBackColor = True
        '
        'distracted
        '
        Me.distracted.AutoSize = True
        Me.distracted.Location = New System.Drawing.Point(16, 279)
        Me.distracted.Name = "distracted"
        Me.distracted.Size = New System.Drawing.Size(133, 19)
        Me.distracted.TabIndex = 110
        Me.distracted.Text = "Perceiver Distracted"
        Me.distracted.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.taste)
        Me.Panel3.Controls.Add(Me.touch)
        Me.Panel3.Controls.Add(Me.smell)
        Me.Panel3.Controls.Add(Me.sound)
        Me.Panel3.Controls.Add(Me.sight)
        Me.Panel3.Location = New System.Drawing.Point(18, 187)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(301, 22)
        Me.Panel3.TabIndex = 116
        '
        'taste
        '
        Me.taste.AutoSize = True
        Me.taste.Location = New System.Drawing.Point(245, 1)
        Me.taste.Name = "taste"
        Me.taste.Size = New System.Drawing.Size(54, 19)
        Me.taste.TabIndex = 4
        Me.taste.TabStop = True
        Me.taste.Text = "Taste"
        Me.taste.UseVisualStyleBackColor = True
        '
        'touch
        '
        Me.touch.AutoSize = True
        Me.touch.Location = New System.Drawing.Point(182, 1)
        Me.touch.Name = "touch"
        Me.touch.Size = New System.Drawing.Size(59, 19)
        Me.touch.TabIndex = 3
        Me.touch.TabStop = True
        Me.touch.Text = "Touch"
        Me.touch.UseVisualStyleBackColor = True
        '
        'smell
        '
        Me.smell.AutoSize = True
        Me.smell.Location = New System.Drawing.Point(122, 1)
        Me.smell.Name = "smell"
        Me.smell.Size = New System.Drawing.Size(54, 19)
        Me.smell.TabIndex = 2
        Me.smell.TabStop = True
        Me.smell.Text = "Smell"
        Me.smell.UseVisualStyleBackColor = True
        '
        'sound
        '
        Me.sound.AutoSize = True
        Me.sound.Location = New System.Drawing.Point(62, 1)
        Me.sound.Name = "sound"
        Me.sound.Size = New System.Drawing.Size(59, 19)
        Me.sound.TabIndex = 1
        Me.sound.TabStop = True
        Me.sound.Text = "Sound"
        Me.sound.UseVisualStyleBackColor = True
        '
        'sight
        '
        Me.sight.AutoSize = True
        Me.sight.Location = New System.Drawing.Point(4, 1)
        Me.sight.Name = "sight"
        Me.sight.Size = New System.Drawing.Size(52, 19)
        Me.sight.TabIndex = 0
        Me.sight.TabStop = True
        Me.sight.Text = "Sight"
        Me.sight.UseVisualStyleBackColor = True
        '
        'singleShot
        '
        Me.singleShot.AutoSize = True
        Me.singleShot.Location = New System.Drawing.Point(189, 228)
        Me.singleShot.Name = "singleShot"
        Me.singleShot.Size = New System.Drawing.Size(107, 19)
        Me.singleShot.TabIndex = 117
        Me.singleShot.Text = "Single Gunshot"
        Me.singleShot.UseVisualStyleBackColor = True
        '
        'burstfire
        '
        Me.burstfire.AutoSize = True
        Me.burstfire.Location = New System.Drawing.Point(189, 245)
        Me.burstfire.Name = "burstfire"
        Me.burstfire.Size = New System.Drawing.Size(77, 19)
        Me.burstfire.TabIndex = 118
        Me.burstfire.Text = "Burst Fire"
        Me.burstfire.UseVisualStyleBackColor = True
        '
        'suppressedBurst
        '
        Me.suppressedBurst.AutoSize = True
        Me.suppressedBurst.Location = New System.Drawing.Point(189, 262)
        Me.suppressedBurst.Name = "suppressedBurst"
        Me.suppressedBurst.Size = New System.Drawing.Size(143, 19)
        Me.suppressedBurst.TabIndex = 119
        Me.suppressedBurst.Text = "Suppressed Burst Fire"
        Me.suppressedBurst.UseVisualStyleBackColor = True
        '
        'fullAuto
        '
        Me.fullAuto.AutoSize = True
        Me.fullAuto.Location = New System.Drawing.Point(189, 279)
        Me.fullAuto.Name = "fullAuto"
        Me.fullAuto.Size = New System.Drawing.Size(97, 19)
        Me.fullAuto.TabIndex = 120
        Me.fullAuto.Text = "Full Auto Fire"
        Me.fullAuto.UseVisualStyleBackColor = True
        '
        'suppressedFullAuto
        '
        Me.suppressedFullAuto.AutoSize = True
        Me.suppressedFullAuto.Location = New System.Drawing.Point(189, 295)
        Me.suppressedFullAuto.Name = "suppressedFullAuto"
        Me.suppressedFullAuto.Size = New System.Drawing.Size(140, 19)
        Me.suppressedFullAuto.TabIndex = 121
        Me.suppressedFullAuto.Text = "Suppressed Full Auto"
        Me.suppressedFullAuto.UseVisualStyleBackColor = True
        '
        'grenade
        '
        Me.grenade.AutoSize = True
        Me.grenade.Location = New System.Drawing.Point(189, 311)
        Me.grenade.Name = "grenade"
        Me.grenade.Size = New System.Drawing.Size(99, 19)
        Me.grenade.TabIndex = 122
        Me.grenade.Text = "Grenade Blast"
        Me.grenade.UseVisualStyleBackColor = True
        '
        'personYell
        '
        Me.personYell.AutoSize = True
        Me.personYell.Location = New System.Drawing.Point(189, 327)
        Me.personYell.Name = "personYell"
        Me.personYell.Size = New System.Drawing.Size(102, 19)
        Me.personYell.TabIndex = 123
        Me.personYell.Text = "Person Yelling"
        Me.personYell.UseVisualStyleBackColor = True
        '
        'roomsAway
        '
        Me.roomsAway.AutoSize = True
        Me.roomsAway.Location = New System.Drawing.Point(189, 343)
        Me.roomsAway.Name = "roomsAway"
        Me.roomsAway.Size = New System.Drawing.Size(144, 19)
        Me.roomsAway.TabIndex = 124
        Me.roomsAway.Text = "Sound is Rooms Away"
        Me.roomsAway.UseVisualStyleBackColor = True
        '
        'sameFloor
        '
        Me.sameFloor.AutoSize = True
        Me.sameFloor.Location = New System.Drawing.Point(189, 360)
        Me.sameFloor.Name = "sameFloor"
        Me.sameFloor.Size = New System.Drawing.Size(152, 19)
        Me.sameFloor.TabIndex = 125
        Me.sameFloor.Text = "Sound is on Same Floor"
        Me.sameFloor.UseVisualStyleBackColor = True
        '
        'floorsAway
        '
        Me.floorsAway.AutoSize = True
        Me.floorsAway.Location = New System.Drawing.Point(189, 376)
        Me.floorsAway.Name = "floorsAway"
        Me.floorsAway.Size = New System.Drawing.Size(140, 19)
        Me.floorsAway.TabIndex = 126
        Me.floorsAway.Text = "Sound is Floors Away"
        Me.floorsAway.UseVisualStyleBackColor = True
        '
        'odorObvious
        '
        Me.odorObvious.AutoSize = True
        Me.odorObvious.Location = New System.Drawing.Point(189, 227)
        Me.odorObvious.Name = "odorObvious"
        Me.odorObvious.Size = New System.Drawing.Size(102, 19)
        Me.odorObvious.TabIndex = 127
        Me.odorObvious.Text = "Odor Obvious"
        Me.odorObvious.UseVisualStyleBackColor = True
        '
        'otherOdors
        '
        Me.otherOdors.AutoSize = True
        Me.otherOdors.Location = New System.Drawing.Point(189, 245)
        Me.otherOdors.Name = "otherOdors"
        Me.otherOdors.Size = New System.Drawing.Size(137, 19)
        Me.otherOdors.TabIndex = 128
        Me.otherOdors.Text = "Other Odors Present"
        Me.otherOdors.UseVisualStyleBackColor = True
        '
        'extremeTemp
        '
        Me.extremeTemp.AutoSize = True
        Me.extremeTemp.Location = New System.Drawing.Point(189, 227)
        Me.extremeTemp.Name = "extremeTemp"
        Me.extremeTemp.Size = New System.Drawing.Size(144, 19)
        Me.extremeTemp.TabIndex = 129
        Me.extremeTemp.Text = "Extreme Temperature"
        Me.extremeTemp.UseVisualStyleBackColor = True
        '
        'wearingGloves
        '
        Me.wearingGloves.AutoSize = True
        Me.wearingGloves.Location = New System.Drawing.Point(16, 295)
        Me.wearingGloves.Name = "wearingGloves"
        Me.wearingGloves.Size = New System.Drawing.Size(160, 19)
        Me.wearingGloves.TabIndex = 130
        Me.wearingGloves.Text = "Perceiver Wearing Gloves"
        Me.wearingGloves.UseVisualStyleBackColor = True
        '
        'tasteObvious
        '
        Me.tasteObvious.AutoSize = True
        Me.tasteObvious.Location = New System.Drawing.Point(189, 228)
        Me.tasteObvious.Name = "tasteObvious"
        Me.tasteObvious.Size = New System.Drawing.Size(130, 19)
        Me.tasteObvious.TabIndex = 131
        Me.tasteObvious.Text = "Taste Very Obvious"
        Me.tasteObvious.UseVisualStyleBackColor = True
        '
        'hasCold
        '
        Me.hasCold.AutoSize = True
        Me.hasCold.Location = New System.Drawing.Point(16, 295)
        Me.hasCold.Name = "hasCold"
        Me.hasCold.Size = New System.Drawing.Size(134, 19)
        Me.hasCold.TabIndex = 132
        Me.hasCold.Text = "Perceiver has a Cold"
        Me.hasCold.UseVisualStyleBackColor = True
        '
        'painEditerTouch
        '
        Me.painEditerTouch.AutoSize = True
        Me.painEditerTouch.Location = New System.Drawing.Point(16, 311)
        Me.painEditerTouch.Name = "painEditerTouch"
        Me.painEditerTouch.Size = New System.Drawing.Size(152, 19)
        Me.painEditerTouch.TabIndex = 133
        Me.painEditerTouch.Text = "Perceiver is Editing Pain"
        Me.painEditerTouch.UseVisualStyleBackColor = True
        '
        'perception
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(347, 444)
        Me.Controls.Add(Me.painEditerTouch)
        Me.Controls.Add(Me.hasCold)
        Me.Controls.Add(Me.tasteObvious)
        Me.Controls.Add(Me.wearingGloves)
        Me.Controls.Add(Me.extremeTemp)
        Me.Controls.Add(Me.otherOdors)
        Me.Controls.Add(Me.odorObvious)
        Me.Controls.Add(Me.floorsAway)
        Me.Controls.Add(Me.sameFloor)
        Me.Controls.Add(Me.roomsAway)
        Me.Controls.Add(Me.personYell)
        Me.Controls.Add(Me.grenade)
        Me.Controls.Add(Me.suppressedFullAuto)
        Me.Controls.Add(Me.fullAuto)
        Me.Controls.Add(Me.suppressedBurst)
        Me.Controls.Add(Me.burstfire)
        Me.Controls.Add(Me.singleShot)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.actionNotObvious)
        Me.Controls.Add(Me.actionVeryObvious)
        Me.Controls.Add(Me.objectBright)
        Me.Controls.Add(Me.objectHidden)
        Me.Controls.Add(Me.smallObject)
        Me.Controls.Add(Me.distracted)
        Me.Controls.Add(Me.thermalSmoke)
        Me.Controls.Add(Me.heavySmokeFogRain)
        Me.Controls.Add(Me.lightSmokeFogRain)
        Me.Controls.Add(Me.mist)
        Me.Controls.Add(Me.glare)
        Me.Controls.Add(Me.fullDark)
        Me.Controls.Add(Me.minLight)
        Me.Controls.Add(Me.partialLight)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.charactersListView)
        Me.Font = New System.Drawing.Font("Lucida Sans Unicode", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "perception"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Group Perception"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents charactersListView As System.Windows.Forms.ListView
    Friend WithEvents nil As System.Windows.Forms.ColumnHeader
    Friend WithEvents PCName As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents naturalVision As System.Windows.Forms.RadioButton
    Friend WithEvents augVision As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents thermo As System.Windows.Forms.RadioButton
    Friend WithEvents normal As System.Windows.Forms.RadioButton
    Friend WithEvents lowLight As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Roll As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents tn As System.Windows.Forms.ColumnHeader
    Friend WithEvents partialLight As System.Windows.Forms.CheckBox
    Friend WithEvents minLight As System.Windows.Forms.CheckBox
    Friend WithEvents fullDark As System.Windows.Forms.CheckBox
    Friend WithEvents glare As System.Windows.Forms.CheckBox
    Friend WithEvents mist As System.Windows.Forms.CheckBox
    Friend WithEvents lightSmokeFogRain As System.Windows.Forms.CheckBox
    Friend WithEvents heavySmokeFogRain As System.Windows.Forms.CheckBox
    Friend WithEvents thermalSmoke As System.Windows.Forms.CheckBox
    Friend WithEvents actionNotObvious As System.Windows.Forms.CheckBox
    Friend WithEvents actionVeryObvious As System.Windows.Forms.CheckBox
    Friend WithEvents objectBright As System.Windows.Forms.CheckBox
    Friend WithEvents objectHidden As System.Windows.Forms.CheckBox
    Friend WithEvents smallObject As System.Windows.Forms.CheckBox
    Friend WithEvents distracted As System.Windows.Forms.CheckBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents taste As System.Windows.Forms.RadioButton
    Friend WithEvents touch As System.Windows.Forms.RadioButton
    Friend WithEvents smell As System.Windows.Forms.RadioButton
    Friend WithEvents sound As System.Windows.Forms.RadioButton
    Friend WithEvents sight As System.Windows.Forms.RadioButton
    Friend WithEvents singleShot As System.Windows.Forms.CheckBox
    Friend WithEvents burstfire As System.Windows.Forms.CheckBox
    Friend WithEvents suppressedBurst As System.Windows.Forms.CheckBox
    Friend WithEvents fullAuto As System.Windows.Forms.CheckBox
    Friend WithEvents suppressedFullAuto As System.Windows.Forms.CheckBox
    Friend WithEvents grenade As System.Windows.Forms.CheckBox
    Friend WithEvents personYell As System.Windows.Forms.CheckBox
    Friend WithEvents roomsAway As System.Windows.Forms.CheckBox
    Friend WithEvents sameFloor As System.Windows.Forms.CheckBox
    Friend WithEvents floorsAway As System.Windows.Forms.CheckBox
    Friend WithEvents odorObvious As System.Windows.Forms.CheckBox
    Friend WithEvents otherOdors As System.Windows.Forms.CheckBox
    Friend WithEvents extremeTemp As System.Windows.Forms.CheckBox
    Friend WithEvents wearingGloves As System.Windows.Forms.CheckBox
    Friend WithEvents tasteObvious As System.Windows.Forms.CheckBox
    Friend WithEvents hasCold As System.Windows.Forms.CheckBox
    Friend WithEvents painEditerTouch As System.Windows.Forms.CheckBox
End Class
