Partial Class frmTops
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbStretch.Size = New System.Drawing.Size(186, 20)
        cmbStretch.TabIndex = 34
        grpPockets.Appearance.BackColor = System.Drawing.Color.White
        grpPockets.Appearance.Options.UseBackColor = True
        grpPockets.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpPockets.AppearanceCaption.Options.UseFont = True
        grpPockets.Controls.Add(XtraScrollableControl33)
        grpPockets.Location = New System.Drawing.Point(15, 369)
        grpPockets.Name = "grpPockets"
        grpPockets.Size = New System.Drawing.Size(216, 91)
        grpPockets.TabIndex = 17
        grpPockets.Text = "Pockets"
        '
        'XtraScrollableControl33
        '
        XtraScrollableControl33.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl33.Appearance.Options.UseBackColor = True
        XtraScrollableControl33.Controls.Add(LabelControl33)
        XtraScrollableControl33.Controls.Add(LabelControl34)
        XtraScrollableControl33.Controls.Add(cmbUPocketWidth)
        XtraScrollableControl33.Controls.Add(cmbUPocketHeight)
        XtraScrollableControl33.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl33.Location = New System.Drawing.Point(2, 25)
        XtraScrollableControl33.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl33.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl33.Name = "XtraScrollableControl33"
        XtraScrollableControl33.Size = New System.Drawing.Size(212, 64)
        XtraScrollableControl33.TabIndex = 0
        '
        'LabelControl33
        '
        LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl33.Appearance.Options.UseFont = True
        LabelControl33.Location = New System.Drawing.Point(11, 9)
        LabelControl33.Name = "LabelControl33"
        LabelControl33.Size = New System.Drawing.Size(48, 16)
        LabelControl33.TabIndex = 31
        LabelControl33.Text = "Height:"
        '
        'LabelControl34
        '
        LabelControl34.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl34.Appearance.Options.UseFont = True
        LabelControl34.Location = New System.Drawing.Point(11, 38)
        LabelControl34.Name = "LabelControl34"
        LabelControl34.Size = New System.Drawing.Size(44, 16)
        LabelControl34.TabIndex = 30
        LabelControl34.Text = "Width:"
        '
        'cmbUPocketWidth
        '
        cmbUPocketWidth.Enabled = False
        cmbUPocketWidth.Location = New System.Drawing.Point(131, 33)
        cmbUPocketWidth.Name = "cmbUPocketWidth"
        cmbUPocketWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbUPocketWidth.Properties.Appearance.Options.UseFont = True
        cmbUPocketWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbUPocketWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbUPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbUPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbUPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbUPocketWidth.Size = New System.Drawing.Size(65, 20)
        cmbUPocketWidth.TabIndex = 29
        '
        'cmbUPocketHeight
        '
        cmbUPocketHeight.Enabled = False
        cmbUPocketHeight.Location = New System.Drawing.Point(131, 7)
        cmbUPocketHeight.Name = "cmbUPocketHeight"
        cmbUPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbUPocketHeight.Properties.Appearance.Options.UseFont = True
        cmbUPocketHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbUPocketHeight.Properties.AppearanceDropDown.Options.UseFont = True
        cmbUPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbUPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbUPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbUPocketHeight.Size = New System.Drawing.Size(65, 20)
        cmbUPocketHeight.TabIndex = 28
        '
        'grpDartLengths
        '
        grpDartLengths.Appearance.BackColor = System.Drawing.Color.White
        grpDartLengths.Appearance.Options.UseBackColor = True
        grpDartLengths.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpDartLengths.AppearanceCaption.Options.UseFont = True
        grpDartLengths.Controls.Add(XtraScrollableControl35)
        grpDartLengths.Location = New System.Drawing.Point(474, 274)
        grpDartLengths.Name = "grpDartLengths"
        grpDartLengths.Size = New System.Drawing.Size(201, 140)
        grpDartLengths.TabIndex = 12
        grpDartLengths.Text = "Dart Lengths"
        '
        'XtraScrollableControl35
        '
        XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl35.Appearance.Options.UseBackColor = True
        XtraScrollableControl35.Controls.Add(cmbBLDartLength)
        XtraScrollableControl35.Controls.Add(cmbBUDartLength)
        XtraScrollableControl35.Controls.Add(cmbFLDartLength)
        XtraScrollableControl35.Controls.Add(LabelControl45)
        XtraScrollableControl35.Controls.Add(LabelControl46)
        XtraScrollableControl35.Controls.Add(LabelControl47)
        XtraScrollableControl35.Controls.Add(LabelControl48)
        XtraScrollableControl35.Controls.Add(cmbFUDartLength)
        XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl35.Location = New System.Drawing.Point(2, 25)
        XtraScrollableControl35.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl35.Name = "XtraScrollableControl35"
        XtraScrollableControl35.Size = New System.Drawing.Size(197, 113)
        XtraScrollableControl35.TabIndex = 0
        '
        'cmbBLDartLength
        '
        cmbBLDartLength.Location = New System.Drawing.Point(118, 83)
        cmbBLDartLength.Name = "cmbBLDartLength"
        cmbBLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBLDartLength.Properties.Appearance.Options.UseFont = True
        cmbBLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBLDartLength.Size = New System.Drawing.Size(65, 20)
        cmbBLDartLength.TabIndex = 32
        '
        'cmbBUDartLength
        '
        cmbBUDartLength.Location = New System.Drawing.Point(118, 57)
        cmbBUDartLength.Name = "cmbBUDartLength"
        cmbBUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBUDartLength.Properties.Appearance.Options.UseFont = True
        cmbBUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBUDartLength.Size = New System.Drawing.Size(65, 20)
        cmbBUDartLength.TabIndex = 31
        '
        'cmbFLDartLength
        '
        cmbFLDartLength.Location = New System.Drawing.Point(118, 32)
        cmbFLDartLength.Name = "cmbFLDartLength"
        cmbFLDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbFLDartLength.Properties.Appearance.Options.UseFont = True
        cmbFLDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbFLDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFLDartLength.Size = New System.Drawing.Size(65, 20)
        cmbFLDartLength.TabIndex = 30
        '
        'LabelControl45
        '
        LabelControl45.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl45.Appearance.Options.UseFont = True
        LabelControl45.Location = New System.Drawing.Point(11, 86)
        LabelControl45.Name = "LabelControl45"
        LabelControl45.Size = New System.Drawing.Size(81, 16)
        LabelControl45.TabIndex = 26
        LabelControl45.Text = "Lower Back:"
        '
        'LabelControl46
        '
        LabelControl46.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl46.Appearance.Options.UseFont = True
        LabelControl46.Location = New System.Drawing.Point(11, 60)
        LabelControl46.Name = "LabelControl46"
        LabelControl46.Size = New System.Drawing.Size(80, 16)
        LabelControl46.TabIndex = 25
        LabelControl46.Text = "Upper Back:"
        '
        'LabelControl47
        '
        LabelControl47.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl47.Appearance.Options.UseFont = True
        LabelControl47.Location = New System.Drawing.Point(10, 35)
        LabelControl47.Name = "LabelControl47"
        LabelControl47.Size = New System.Drawing.Size(85, 16)
        LabelControl47.TabIndex = 24
        LabelControl47.Text = "Lower Front:"
        '
        'LabelControl48
        '
        LabelControl48.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl48.Appearance.Options.UseFont = True
        LabelControl48.Location = New System.Drawing.Point(10, 9)
        LabelControl48.Name = "LabelControl48"
        LabelControl48.Size = New System.Drawing.Size(84, 16)
        LabelControl48.TabIndex = 23
        LabelControl48.Text = "Upper Front:"
        '
        'cmbFUDartLength
        '
        cmbFUDartLength.Location = New System.Drawing.Point(118, 6)
        cmbFUDartLength.Name = "cmbFUDartLength"
        cmbFUDartLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbFUDartLength.Properties.Appearance.Options.UseFont = True
        cmbFUDartLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbFUDartLength.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFUDartLength.Size = New System.Drawing.Size(65, 20)
        cmbFUDartLength.TabIndex = 22
        '
        'grpSideseam
        '
        grpSideseam.Appearance.BackColor = System.Drawing.Color.White
        grpSideseam.Appearance.Options.UseBackColor = True
        grpSideseam.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpSideseam.AppearanceCaption.Options.UseFont = True
        grpSideseam.Controls.Add(XtraScrollableControl44)
        grpSideseam.Location = New System.Drawing.Point(15, 232)
        grpSideseam.Name = "grpSideseam"
        grpSideseam.Size = New System.Drawing.Size(216, 126)
        grpSideseam.TabIndex = 11
        grpSideseam.Text = "Sideseam Placement"
        '
        'XtraScrollableControl44
        '
        XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl44.Appearance.Options.UseBackColor = True
        XtraScrollableControl44.Controls.Add(cmbSideHipPoint)
        XtraScrollableControl44.Controls.Add(cmbSideWaistPoint)
        XtraScrollableControl44.Controls.Add(LabelControl75)
        XtraScrollableControl44.Controls.Add(LabelControl76)
        XtraScrollableControl44.Controls.Add(LabelControl77)
        XtraScrollableControl44.Controls.Add(cmbSideArmPoint)
        XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl44.Location = New System.Drawing.Point(2, 25)
        XtraScrollableControl44.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl44.Name = "XtraScrollableControl44"
        XtraScrollableControl44.Size = New System.Drawing.Size(212, 99)
        XtraScrollableControl44.TabIndex = 0
        '
        'cmbSideHipPoint
        '
        cmbSideHipPoint.Location = New System.Drawing.Point(131, 62)
        cmbSideHipPoint.Name = "cmbSideHipPoint"
        cmbSideHipPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbSideHipPoint.Properties.Appearance.Options.UseFont = True
        cmbSideHipPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbSideHipPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSideHipPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideHipPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideHipPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideHipPoint.Size = New System.Drawing.Size(65, 20)
        cmbSideHipPoint.TabIndex = 31
        '
        'cmbSideWaistPoint
        '
        cmbSideWaistPoint.Location = New System.Drawing.Point(131, 37)
        cmbSideWaistPoint.Name = "cmbSideWaistPoint"
        cmbSideWaistPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbSideWaistPoint.Properties.Appearance.Options.UseFont = True
        cmbSideWaistPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbSideWaistPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSideWaistPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideWaistPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideWaistPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideWaistPoint.Size = New System.Drawing.Size(65, 20)
        cmbSideWaistPoint.TabIndex = 30
        '
        'LabelControl75
        '
        LabelControl75.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl75.Appearance.Options.UseFont = True
        LabelControl75.Location = New System.Drawing.Point(8, 63)
        LabelControl75.Name = "LabelControl75"
        LabelControl75.Size = New System.Drawing.Size(98, 16)
        LabelControl75.TabIndex = 25
        LabelControl75.Text = "Side/Hip Point:"
        '
        'LabelControl76
        '
        LabelControl76.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl76.Appearance.Options.UseFont = True
        LabelControl76.Location = New System.Drawing.Point(7, 38)
        LabelControl76.Name = "LabelControl76"
        LabelControl76.Size = New System.Drawing.Size(115, 16)
        LabelControl76.TabIndex = 24
        LabelControl76.Text = "Side/Waist Point:"
        '
        'LabelControl77
        '
        LabelControl77.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl77.Appearance.Options.UseFont = True
        LabelControl77.Location = New System.Drawing.Point(7, 12)
        LabelControl77.Name = "LabelControl77"
        LabelControl77.Size = New System.Drawing.Size(103, 16)
        LabelControl77.TabIndex = 23
        LabelControl77.Text = "Side/Arm Point:"
        '
        'cmbSideArmPoint
        '
        cmbSideArmPoint.Location = New System.Drawing.Point(131, 11)
        cmbSideArmPoint.Name = "cmbSideArmPoint"
        cmbSideArmPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbSideArmPoint.Properties.Appearance.Options.UseFont = True
        cmbSideArmPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbSideArmPoint.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSideArmPoint.Size = New System.Drawing.Size(65, 20)
        cmbSideArmPoint.TabIndex = 22
        '
        'GroupControl44
        '
        GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        GroupControl44.Appearance.Options.UseBackColor = True
        GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl44.AppearanceCaption.Options.UseFont = True
        GroupControl44.Controls.Add(XtraScrollableControl43)
        GroupControl44.Location = New System.Drawing.Point(15, 87)
        GroupControl44.Name = "GroupControl44"
        GroupControl44.Size = New System.Drawing.Size(216, 121)
        GroupControl44.TabIndex = 13
        GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl43.Appearance.Options.UseBackColor = True
        XtraScrollableControl43.Controls.Add(cmbHipEase)
        XtraScrollableControl43.Controls.Add(cmbWaistEase)
        XtraScrollableControl43.Controls.Add(LabelControl68)
        XtraScrollableControl43.Controls.Add(LabelControl69)
        XtraScrollableControl43.Controls.Add(LabelControl70)
        XtraScrollableControl43.Controls.Add(cmbChestEase)
        XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl43.Location = New System.Drawing.Point(2, 25)
        XtraScrollableControl43.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl43.Name = "XtraScrollableControl43"
        XtraScrollableControl43.Size = New System.Drawing.Size(212, 94)
        XtraScrollableControl43.TabIndex = 0
        '
        'cmbHipEase
        '
        cmbHipEase.Location = New System.Drawing.Point(131, 62)
        cmbHipEase.Name = "cmbHipEase"
        cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbHipEase.Properties.Appearance.Options.UseFont = True
        cmbHipEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbHipEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbHipEase.Size = New System.Drawing.Size(65, 20)
        cmbHipEase.TabIndex = 31
        '
        'cmbWaistEase
        '
        cmbWaistEase.Location = New System.Drawing.Point(131, 37)
        cmbWaistEase.Name = "cmbWaistEase"
        cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbWaistEase.Properties.Appearance.Options.UseFont = True
        cmbWaistEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbWaistEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbWaistEase.Size = New System.Drawing.Size(65, 20)
        cmbWaistEase.TabIndex = 30
        '
        'LabelControl68
        '
        LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl68.Appearance.Options.UseFont = True
        LabelControl68.Location = New System.Drawing.Point(8, 64)
        LabelControl68.Name = "LabelControl68"
        LabelControl68.Size = New System.Drawing.Size(62, 16)
        LabelControl68.TabIndex = 25
        LabelControl68.Text = "Hip Ease:"
        '
        'LabelControl69
        '
        LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl69.Appearance.Options.UseFont = True
        LabelControl69.Location = New System.Drawing.Point(7, 39)
        LabelControl69.Name = "LabelControl69"
        LabelControl69.Size = New System.Drawing.Size(79, 16)
        LabelControl69.TabIndex = 24
        LabelControl69.Text = "Waist Ease:"
        '
        'LabelControl70
        '
        LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl70.Appearance.Options.UseFont = True
        LabelControl70.Location = New System.Drawing.Point(7, 13)
        LabelControl70.Name = "LabelControl70"
        LabelControl70.Size = New System.Drawing.Size(80, 16)
        LabelControl70.TabIndex = 23
        LabelControl70.Text = "Chest Ease:"
        '
        'cmbChestEase
        '
        cmbChestEase.Location = New System.Drawing.Point(131, 11)
        cmbChestEase.Name = "cmbChestEase"
        cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbChestEase.Properties.Appearance.Options.UseFont = True
        cmbChestEase.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbChestEase.Properties.AppearanceDropDown.Options.UseFont = True
        cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbChestEase.Size = New System.Drawing.Size(65, 20)
        cmbChestEase.TabIndex = 22
        '
        'GroupControl43
        '
        GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        GroupControl43.Appearance.Options.UseBackColor = True
        GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupControl43.AppearanceCaption.Options.UseFont = True
        GroupControl43.Controls.Add(XtraScrollableControl42)
        GroupControl43.Location = New System.Drawing.Point(15, 11)
        GroupControl43.Name = "GroupControl43"
        GroupControl43.Size = New System.Drawing.Size(216, 66)
        GroupControl43.TabIndex = 12
        GroupControl43.Text = "Allowances"
        '
        'XtraScrollableControl42
        '
        XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl42.Appearance.Options.UseBackColor = True
        XtraScrollableControl42.Controls.Add(LabelControl67)
        XtraScrollableControl42.Controls.Add(cmbSeams)
        XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl42.Location = New System.Drawing.Point(2, 25)
        XtraScrollableControl42.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl42.Name = "XtraScrollableControl42"
        XtraScrollableControl42.Size = New System.Drawing.Size(212, 39)
        XtraScrollableControl42.TabIndex = 0
        '
        'LabelControl67
        '
        LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl67.Appearance.Options.UseFont = True
        LabelControl67.Location = New System.Drawing.Point(10, 10)
        LabelControl67.Name = "LabelControl67"
        LabelControl67.Size = New System.Drawing.Size(49, 16)
        LabelControl67.TabIndex = 23
        LabelControl67.Text = "Seams:"
        '
        'cmbSeams
        '
        cmbSeams.Location = New System.Drawing.Point(131, 8)
        cmbSeams.Name = "cmbSeams"
        cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbSeams.Properties.Appearance.Options.UseFont = True
        cmbSeams.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbSeams.Properties.AppearanceDropDown.Options.UseFont = True
        cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbSeams.Size = New System.Drawing.Size(65, 20)
        cmbSeams.TabIndex = 22
        '
        'grpDartPosition
        '
        grpDartPosition.Appearance.BackColor = System.Drawing.Color.White
        grpDartPosition.Appearance.Options.UseBackColor = True
        grpDartPosition.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpDartPosition.AppearanceCaption.Options.UseFont = True
        grpDartPosition.Controls.Add(XtraScrollableControl36)
        grpDartPosition.Location = New System.Drawing.Point(474, 11)
        grpDartPosition.Name = "grpDartPosition"
        grpDartPosition.Size = New System.Drawing.Size(201, 245)
        grpDartPosition.TabIndex = 14
        grpDartPosition.Text = "Darts"
        '
        'XtraScrollableControl36
        '
        XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        XtraScrollableControl36.Appearance.Options.UseBackColor = True
        XtraScrollableControl36.Controls.Add(cmbDartWidth)
        XtraScrollableControl36.Controls.Add(LabelControl13)
        XtraScrollableControl36.Controls.Add(cmbDartOverride)
        XtraScrollableControl36.Controls.Add(LabelControl40)
        XtraScrollableControl36.Controls.Add(cmbFTorsoDartPos)
        XtraScrollableControl36.Controls.Add(LabelControl11)
        XtraScrollableControl36.Controls.Add(cmbBTorsoDartPos)
        XtraScrollableControl36.Controls.Add(LabelControl96)
        XtraScrollableControl36.Controls.Add(LabelControl14)
        XtraScrollableControl36.Controls.Add(LabelControl39)
        XtraScrollableControl36.Controls.Add(cmbBustPt)
        XtraScrollableControl36.Controls.Add(cmbBustDepth)
        XtraScrollableControl36.Controls.Add(LabelControl49)
        XtraScrollableControl36.Controls.Add(LabelControl50)
        XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        XtraScrollableControl36.Location = New System.Drawing.Point(2, 25)
        XtraScrollableControl36.LookAndFeel.SkinName = "MySkin_Silver"
        XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        XtraScrollableControl36.Name = "XtraScrollableControl36"
        XtraScrollableControl36.Size = New System.Drawing.Size(197, 218)
        XtraScrollableControl36.TabIndex = 0
        '
        'cmbDartWidth
        '
        cmbDartWidth.Location = New System.Drawing.Point(118, 160)
        cmbDartWidth.Name = "cmbDartWidth"
        cmbDartWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbDartWidth.Properties.Appearance.Options.UseFont = True
        cmbDartWidth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbDartWidth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartWidth.Size = New System.Drawing.Size(65, 20)
        cmbDartWidth.TabIndex = 308
        '
        'LabelControl13
        '
        LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl13.Appearance.Options.UseFont = True
        LabelControl13.Location = New System.Drawing.Point(8, 163)
        LabelControl13.Name = "LabelControl13"
        LabelControl13.Size = New System.Drawing.Size(77, 16)
        LabelControl13.TabIndex = 307
        LabelControl13.Text = "Dart Width:"
        '
        'cmbDartOverride
        '
        cmbDartOverride.Location = New System.Drawing.Point(118, 184)
        cmbDartOverride.Name = "cmbDartOverride"
        cmbDartOverride.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbDartOverride.Properties.Appearance.Options.UseFont = True
        cmbDartOverride.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbDartOverride.Properties.AppearanceDropDown.Options.UseFont = True
        cmbDartOverride.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbDartOverride.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbDartOverride.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbDartOverride.Size = New System.Drawing.Size(65, 20)
        cmbDartOverride.TabIndex = 35
        '
        'LabelControl40
        '
        LabelControl40.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl40.Appearance.Options.UseFont = True
        LabelControl40.Location = New System.Drawing.Point(8, 187)
        LabelControl40.Name = "LabelControl40"
        LabelControl40.Size = New System.Drawing.Size(94, 16)
        LabelControl40.TabIndex = 29
        LabelControl40.Text = "Dart Override:"
        '
        'cmbFTorsoDartPos
        '
        cmbFTorsoDartPos.Location = New System.Drawing.Point(118, 85)
        cmbFTorsoDartPos.Name = "cmbFTorsoDartPos"
        cmbFTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbFTorsoDartPos.Properties.Appearance.Options.UseFont = True
        cmbFTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbFTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        cmbFTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbFTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbFTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbFTorsoDartPos.Size = New System.Drawing.Size(65, 20)
        cmbFTorsoDartPos.TabIndex = 306
        '
        'LabelControl11
        '
        LabelControl11.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl11.Appearance.Options.UseFont = True
        LabelControl11.Location = New System.Drawing.Point(8, 88)
        LabelControl11.Name = "LabelControl11"
        LabelControl11.Size = New System.Drawing.Size(100, 16)
        LabelControl11.TabIndex = 305
        LabelControl11.Text = "1st Front Dart:"
        '
        'cmbBTorsoDartPos
        '
        cmbBTorsoDartPos.Location = New System.Drawing.Point(118, 111)
        cmbBTorsoDartPos.Name = "cmbBTorsoDartPos"
        cmbBTorsoDartPos.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBTorsoDartPos.Properties.Appearance.Options.UseFont = True
        cmbBTorsoDartPos.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBTorsoDartPos.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBTorsoDartPos.Size = New System.Drawing.Size(65, 20)
        cmbBTorsoDartPos.TabIndex = 42
        '
        'LabelControl96
        '
        LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl96.Appearance.Options.UseFont = True
        LabelControl96.Location = New System.Drawing.Point(8, 114)
        LabelControl96.Name = "LabelControl96"
        LabelControl96.Size = New System.Drawing.Size(90, 16)
        LabelControl96.TabIndex = 41
        LabelControl96.Text = "1st Back Dart"
        '
        'LabelControl14
        '
        LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl14.Appearance.Options.UseBackColor = True
        LabelControl14.Appearance.Options.UseFont = True
        LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl14.Location = New System.Drawing.Point(20, 143)
        LabelControl14.Name = "LabelControl14"
        LabelControl14.Size = New System.Drawing.Size(150, 2)
        LabelControl14.TabIndex = 38
        '
        'LabelControl39
        '
        LabelControl39.Appearance.BackColor = System.Drawing.Color.Gainsboro
        LabelControl39.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        LabelControl39.Appearance.Options.UseBackColor = True
        LabelControl39.Appearance.Options.UseFont = True
        LabelControl39.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        LabelControl39.Location = New System.Drawing.Point(20, 71)
        LabelControl39.Name = "LabelControl39"
        LabelControl39.Size = New System.Drawing.Size(150, 2)
        LabelControl39.TabIndex = 38
        '
        'cmbBustPt
        '
        cmbBustPt.Location = New System.Drawing.Point(118, 38)
        cmbBustPt.Name = "cmbBustPt"
        cmbBustPt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBustPt.Properties.Appearance.Options.UseFont = True
        cmbBustPt.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBustPt.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBustPt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        cmbBustPt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        cmbBustPt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        cmbBustPt.Size = New System.Drawing.Size(65, 20)
        cmbBustPt.TabIndex = 35
        '
        'cmbBustDepth
        '
        cmbBustDepth.Location = New System.Drawing.Point(118, 12)
        cmbBustDepth.Name = "cmbBustDepth"
        cmbBustDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBustDepth.Properties.Appearance.Options.UseFont = True
        cmbBustDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        cmbBustDepth.Properties.AppearanceDropDown.Options.UseFont = True
        cmbBustDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
    End Sub

End Class
