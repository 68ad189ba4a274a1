Partial Class frmTops
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seFArmUpDown.TabIndex = 132
        '
        'grpCollarSettings
        '
        Me.grpCollarSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarSettings.Appearance.Options.UseBackColor = True
        Me.grpCollarSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarSettings.AppearanceCaption.Options.UseFont = True
        Me.grpCollarSettings.Controls.Add(Me.XtraScrollableControl30)
        Me.grpCollarSettings.Location = New System.Drawing.Point(487, 17)
        Me.grpCollarSettings.Name = "grpCollarSettings"
        Me.grpCollarSettings.Size = New System.Drawing.Size(194, 252)
        Me.grpCollarSettings.TabIndex = 89
        Me.grpCollarSettings.Text = "Settings"
        Me.grpCollarSettings.Visible = False
        '
        'XtraScrollableControl30
        '
        Me.XtraScrollableControl30.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl30.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl30.Controls.Add(Me.cmbPeakDepth)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchPoint)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbLapelAngle)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbLapelWidth)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchAngle)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchDepth)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl16)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl17)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl18)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl19)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl20)
        Me.XtraScrollableControl30.Controls.Add(Me.LabelControl21)
        Me.XtraScrollableControl30.Controls.Add(Me.cmbNotchWidth)
        Me.XtraScrollableControl30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl30.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl30.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl30.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl30.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl30.Name = "XtraScrollableControl30"
        Me.XtraScrollableControl30.Size = New System.Drawing.Size(190, 225)
        Me.XtraScrollableControl30.TabIndex = 0
        '
        'cmbPeakDepth
        '
        Me.cmbPeakDepth.Location = New System.Drawing.Point(113, 181)
        Me.cmbPeakDepth.Name = "cmbPeakDepth"
        Me.cmbPeakDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbPeakDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbPeakDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbPeakDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbPeakDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPeakDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPeakDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPeakDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbPeakDepth.TabIndex = 35
        '
        'cmbNotchPoint
        '
        Me.cmbNotchPoint.Location = New System.Drawing.Point(113, 156)
        Me.cmbNotchPoint.Name = "cmbNotchPoint"
        Me.cmbNotchPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNotchPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNotchPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchPoint.Size = New System.Drawing.Size(65, 20)
        Me.cmbNotchPoint.TabIndex = 34
        '
        'cmbLapelAngle
        '
        Me.cmbLapelAngle.Location = New System.Drawing.Point(113, 123)
        Me.cmbLapelAngle.Name = "cmbLapelAngle"
        Me.cmbLapelAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbLapelAngle.Properties.Appearance.Options.UseFont = True
        Me.cmbLapelAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbLapelAngle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLapelAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLapelAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLapelAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLapelAngle.Size = New System.Drawing.Size(65, 20)
        Me.cmbLapelAngle.TabIndex = 33
        '
        'cmbLapelWidth
        '
        Me.cmbLapelWidth.Location = New System.Drawing.Point(113, 97)
        Me.cmbLapelWidth.Name = "cmbLapelWidth"
        Me.cmbLapelWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbLapelWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbLapelWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbLapelWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbLapelWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLapelWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLapelWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLapelWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbLapelWidth.TabIndex = 32
        '
        'cmbNotchAngle
        '
        Me.cmbNotchAngle.Location = New System.Drawing.Point(113, 62)
        Me.cmbNotchAngle.Name = "cmbNotchAngle"
        Me.cmbNotchAngle.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNotchAngle.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchAngle.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNotchAngle.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchAngle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchAngle.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchAngle.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchAngle.Size = New System.Drawing.Size(65, 20)
        Me.cmbNotchAngle.TabIndex = 31
        '
        'cmbNotchDepth
        '
        Me.cmbNotchDepth.Location = New System.Drawing.Point(113, 37)
        Me.cmbNotchDepth.Name = "cmbNotchDepth"
        Me.cmbNotchDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNotchDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNotchDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbNotchDepth.TabIndex = 30
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(14, 183)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl15.TabIndex = 29
        Me.LabelControl15.Text = "Peak Depth:"
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(14, 158)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(80, 16)
        Me.LabelControl16.TabIndex = 28
        Me.LabelControl16.Text = "Collar Point:"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(14, 125)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl17.TabIndex = 27
        Me.LabelControl17.Text = "Lapel Angle:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(14, 99)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl18.TabIndex = 26
        Me.LabelControl18.Text = "Lapel Width:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(14, 64)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl19.TabIndex = 25
        Me.LabelControl19.Text = "Notch Angle:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(13, 39)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl20.TabIndex = 24
        Me.LabelControl20.Text = "Notch Depth:"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(13, 13)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl21.TabIndex = 23
        Me.LabelControl21.Text = "Notch Width:"
        '
        'cmbNotchWidth
        '
        Me.cmbNotchWidth.Location = New System.Drawing.Point(113, 11)
        Me.cmbNotchWidth.Name = "cmbNotchWidth"
        Me.cmbNotchWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNotchWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNotchWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNotchWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNotchWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbNotchWidth.TabIndex = 22
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(530, 575)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(53, 21)
        Me.picStylePicBack.TabIndex = 88
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(442, 575)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(63, 21)
        Me.picStylePicFront.TabIndex = 87
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'grpSlvSettings
        '
        Me.grpSlvSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvSettings.Appearance.Options.UseBackColor = True
        Me.grpSlvSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSlvSettings.Controls.Add(Me.XtraScrollableControl24)
        Me.grpSlvSettings.Location = New System.Drawing.Point(255, 17)
        Me.grpSlvSettings.Name = "grpSlvSettings"
        Me.grpSlvSettings.Size = New System.Drawing.Size(218, 214)
        Me.grpSlvSettings.TabIndex = 10
        Me.grpSlvSettings.Text = "Sleeve Settings"
        '
        'XtraScrollableControl24
        '
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowCir)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHem)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCap)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveLength)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(214, 187)
        Me.XtraScrollableControl24.TabIndex = 0
        '
        'cmbSleeveCuffWidth
        '
        Me.cmbSleeveCuffWidth.Enabled = False
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(136, 88)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveCuffWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveCuffWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveCuffWidth.TabIndex = 19
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(11, 91)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl2.TabIndex = 20
        Me.LabelControl2.Text = "Cuff Width:"
        '
        'cmbSleeveElbowCir
        '
        Me.cmbSleeveElbowCir.Enabled = False
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(136, 140)
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowCir.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveElbowCir.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveElbowCir.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowCir.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveElbowCir.TabIndex = 33
        '
        'cmbSleeveElbowDepth
        '
        Me.cmbSleeveElbowDepth.Enabled = False
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(136, 114)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveElbowDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveElbowDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveElbowDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveElbowDepth.TabIndex = 32
        '
        'cmbSleeveHem
        '
        Me.cmbSleeveHem.Location = New System.Drawing.Point(136, 37)
        Me.cmbSleeveHem.Name = "cmbSleeveHem"
        Me.cmbSleeveHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveHem.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHem.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveHem.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHem.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveHem.TabIndex = 30
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(10, 143)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(93, 16)
        Me.LabelControl8.TabIndex = 27
        Me.LabelControl8.Text = "Elbow Circum:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(10, 117)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(88, 16)
        Me.LabelControl7.TabIndex = 26
        Me.LabelControl7.Text = "Elbow Depth:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(10, 40)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl5.TabIndex = 24
        Me.LabelControl5.Text = "Hem Circum:"
        '
        'cmbSleeveCap
        '
        Me.cmbSleeveCap.Location = New System.Drawing.Point(136, 63)
        Me.cmbSleeveCap.Name = "cmbSleeveCap"
        Me.cmbSleeveCap.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveCap.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCap.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveCap.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCap.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCap.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveCap.TabIndex = 34
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(10, 66)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "Cap Height:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(118, 16)
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "Underarm Length:"
        '
        'cmbSleeveLength
        '
        Me.cmbSleeveLength.Location = New System.Drawing.Point(136, 11)
        Me.cmbSleeveLength.Name = "cmbSleeveLength"
        Me.cmbSleeveLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveLength.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbSleeveLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveLength.TabIndex = 22
        '
        'grpCollarStyle
        '
        Me.grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarStyle.Appearance.Options.UseBackColor = True
        Me.grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarStyle.AppearanceCaption.Options.UseFont = True
        Me.grpCollarStyle.Controls.Add(Me.XtraScrollableControl31)
        Me.grpCollarStyle.Location = New System.Drawing.Point(255, 243)
        Me.grpCollarStyle.Name = "grpCollarStyle"
        Me.grpCollarStyle.Size = New System.Drawing.Size(218, 154)
        Me.grpCollarStyle.TabIndex = 13
        Me.grpCollarStyle.Text = "Collar Settings"
        '
        'XtraScrollableControl31
        '
        Me.XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl31.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl31.Controls.Add(Me.Label2)
        Me.XtraScrollableControl31.Controls.Add(Me.cmbCollarBandWidth)
        Me.XtraScrollableControl31.Controls.Add(Me.LabelControl101)
        Me.XtraScrollableControl31.Controls.Add(Me.Label1)
        Me.XtraScrollableControl31.Controls.Add(Me.cmbCollar)
        Me.XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl31.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl31.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl31.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl31.Name = "XtraScrollableControl31"
        Me.XtraScrollableControl31.Size = New System.Drawing.Size(214, 127)
        Me.XtraScrollableControl31.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 35)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Collar Band Width at CB"
        '
        'cmbCollarBandWidth
        '
        Me.cmbCollarBandWidth.Enabled = False
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(136, 88)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCollarBandWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCollarBandWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbCollarBandWidth.TabIndex = 31
        '
        'LabelControl101
        '
        Me.LabelControl101.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl101.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl101.Appearance.Options.UseBackColor = True
        Me.LabelControl101.Appearance.Options.UseFont = True
        Me.LabelControl101.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl101.Location = New System.Drawing.Point(18, 55)
        Me.LabelControl101.Name = "LabelControl101"
        Me.LabelControl101.Size = New System.Drawing.Size(165, 2)
        Me.LabelControl101.TabIndex = 29
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 29)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Collar Width at Center Back:"
        '
        'cmbCollar
        '
        Me.cmbCollar.Location = New System.Drawing.Point(136, 17)
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCollar.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCollar.Properties.Appearance.Options.UseFont = True
        Me.cmbCollar.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCollar.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollar.Size = New System.Drawing.Size(65, 20)
        Me.cmbCollar.TabIndex = 24
        '
        'grpNeckSettings
        '
        Me.grpNeckSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpNeckSettings.Appearance.Options.UseBackColor = True
        Me.grpNeckSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNeckSettings.AppearanceCaption.Options.UseFont = True
        Me.grpNeckSettings.Controls.Add(Me.XtraScrollableControl41)
        Me.grpNeckSettings.Location = New System.Drawing.Point(18, 17)
        Me.grpNeckSettings.Name = "grpNeckSettings"
        Me.grpNeckSettings.Size = New System.Drawing.Size(223, 151)
        Me.grpNeckSettings.TabIndex = 11
        Me.grpNeckSettings.Text = "Neckline Settings"
        '
        'XtraScrollableControl41
        '
        Me.XtraScrollableControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl41.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckPoint)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckWidth)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbBNeckDepth)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl57)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl58)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl59)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl60)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbFNeckDepth)
        Me.XtraScrollableControl41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl41.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl41.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
        Me.XtraScrollableControl41.Size = New System.Drawing.Size(219, 124)
        Me.XtraScrollableControl41.TabIndex = 0
        '
        'cmbNeckPoint
        '
        Me.cmbNeckPoint.Location = New System.Drawing.Point(141, 87)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNeckPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckPoint.Size = New System.Drawing.Size(65, 20)
        Me.cmbNeckPoint.TabIndex = 32
        '
        'cmbNeckWidth
        '
        Me.cmbNeckWidth.Location = New System.Drawing.Point(141, 61)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNeckWidth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbNeckWidth.TabIndex = 31
        '
        'cmbBNeckDepth
        '
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(141, 36)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbBNeckDepth.TabIndex = 30
        '
        'LabelControl57
        '
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl57.Appearance.Options.UseFont = True
        Me.LabelControl57.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl57.TabIndex = 26
        Me.LabelControl57.Text = "Neck Point:"
        '
        'LabelControl58
        '
        Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl58.Appearance.Options.UseFont = True
        Me.LabelControl58.Location = New System.Drawing.Point(8, 65)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl58.TabIndex = 25
        Me.LabelControl58.Text = "Neck Width:"
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(7, 40)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(118, 16)
        Me.LabelControl59.TabIndex = 24
        Me.LabelControl59.Text = "Back Neck Depth:"
        '
        'LabelControl60
        '
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(7, 14)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(122, 16)
        Me.LabelControl60.TabIndex = 23
        Me.LabelControl60.Text = "Front Neck Depth:"
        '
        'cmbFNeckDepth
        '
        Me.cmbFNeckDepth.EditValue = ""
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(141, 10)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFNeckDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbFNeckDepth.TabIndex = 22
        '
        'webSummary
        '
        Me.webSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSummary.IsWebBrowserContextMenuEnabled = False
        Me.webSummary.Location = New System.Drawing.Point(0, 0)
        Me.webSummary.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webSummary.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webSummary.Name = "webSummary"
        Me.webSummary.Size = New System.Drawing.Size(729, 794)
        Me.webSummary.TabIndex = 117
        '
        'webDefaults
        '
        Me.webDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webDefaults.IsWebBrowserContextMenuEnabled = False
        Me.webDefaults.Location = New System.Drawing.Point(0, 0)
        Me.webDefaults.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webDefaults.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webDefaults.Name = "webDefaults"
        Me.webDefaults.Size = New System.Drawing.Size(729, 794)
        Me.webDefaults.TabIndex = 2
        '
        'frmTops
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1468, 904)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.Name = "frmTops"
        Me.ShowInTaskbar = False
    End Sub

End Class
