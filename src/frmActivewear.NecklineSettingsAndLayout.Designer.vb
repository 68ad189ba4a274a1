Partial Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Me.cmbWaistEase.Size = New System.Drawing.Size(54, 20)
        Me.cmbWaistEase.TabIndex = 30
        Me.LabelControl68.Location = New System.Drawing.Point(8, 62)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl68.TabIndex = 25
        Me.LabelControl68.Text = "Hip Ease:"
        Me.LabelControl69.Location = New System.Drawing.Point(7, 37)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl69.TabIndex = 24
        Me.LabelControl69.Text = "Waist Ease:"
        Me.LabelControl70.Location = New System.Drawing.Point(7, 11)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl70.TabIndex = 23
        Me.LabelControl70.Text = "Chest Ease:"
        Me.cmbChestEase.Location = New System.Drawing.Point(100, 8)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChestEase.Size = New System.Drawing.Size(54, 20)
        Me.cmbChestEase.TabIndex = 22
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(9, 11)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(168, 59)
        Me.GroupControl43.TabIndex = 12
        Me.GroupControl43.Text = "Allowances"
        Me.XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl42.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl67)
        Me.XtraScrollableControl42.Controls.Add(Me.cmbSeams)
        Me.XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl42.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(164, 35)
        Me.XtraScrollableControl42.TabIndex = 0
        Me.LabelControl67.Location = New System.Drawing.Point(7, 12)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        Me.cmbSeams.Location = New System.Drawing.Point(100, 9)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(54, 20)
        Me.cmbSeams.TabIndex = 22
        Me.GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl46.Appearance.Options.UseBackColor = True
        Me.GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl46.AppearanceCaption.Options.UseFont = True
        Me.GroupControl46.Controls.Add(Me.XtraScrollableControl45)
        Me.GroupControl46.Location = New System.Drawing.Point(183, 12)
        Me.GroupControl46.Name = "GroupControl46"
        Me.GroupControl46.Size = New System.Drawing.Size(158, 368)
        Me.GroupControl46.TabIndex = 11
        Me.GroupControl46.Text = "Settings"
        Me.XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl45.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl45.Controls.Add(Me.cmbCfLength)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbFlare)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbLength)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl89)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl39)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderPoint)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl38)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl78)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl43)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl85)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderHeight)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbCbExtension)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbShoulderLength)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbCfExtension)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbArmhole)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbRaiseWaist)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl80)
        Me.XtraScrollableControl45.Controls.Add(Me.lblRaise)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl82)
        Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl45.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
        Me.XtraScrollableControl45.Size = New System.Drawing.Size(154, 344)
        Me.XtraScrollableControl45.TabIndex = 0
        Me.cmbCfLength.Location = New System.Drawing.Point(94, 92)
        Me.cmbCfLength.Name = "cmbCfLength"
        Me.cmbCfLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbCfLength.TabIndex = 144
        Me.LabelControl1.Location = New System.Drawing.Point(7, 95)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(81, 13)
        Me.LabelControl1.TabIndex = 143
        Me.LabelControl1.Text = "Cf/Front Length:"
        Me.cmbFlare.Enabled = False
        Me.cmbFlare.Location = New System.Drawing.Point(94, 36)
        Me.cmbFlare.Name = "cmbFlare"
        Me.cmbFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFlare.Size = New System.Drawing.Size(54, 20)
        Me.cmbFlare.TabIndex = 142
        Me.LabelControl83.Location = New System.Drawing.Point(8, 39)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl83.TabIndex = 141
        Me.LabelControl83.Text = "Flare:"
        Me.cmbLength.Location = New System.Drawing.Point(94, 9)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbLength.TabIndex = 140
        Me.LabelControl89.Location = New System.Drawing.Point(8, 13)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl89.TabIndex = 139
        Me.LabelControl89.Text = "Length:"
        Me.LabelControl39.Location = New System.Drawing.Point(7, 313)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl39.TabIndex = 131
        Me.LabelControl39.Text = "Cb/Extension:"
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(95, 190)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(54, 20)
        Me.cmbShoulderPoint.TabIndex = 138
        Me.LabelControl38.Location = New System.Drawing.Point(7, 285)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(66, 13)
        Me.LabelControl38.TabIndex = 131
        Me.LabelControl38.Text = "Cf/Extension:"
        Me.LabelControl44.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl44.Appearance.Options.UseBackColor = True
        Me.LabelControl44.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl44.Location = New System.Drawing.Point(17, 271)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl44.TabIndex = 112
        Me.LabelControl78.Location = New System.Drawing.Point(8, 192)
        Me.LabelControl78.Name = "LabelControl78"
        Me.LabelControl78.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl78.TabIndex = 137
        Me.LabelControl78.Text = "Shoulder Point:"
        Me.LabelControl43.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl43.Appearance.Options.UseBackColor = True
        Me.LabelControl43.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl43.Location = New System.Drawing.Point(23, 126)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl43.TabIndex = 111
        Me.LabelControl85.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl85.Appearance.Options.UseBackColor = True
        Me.LabelControl85.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl85.Location = New System.Drawing.Point(18, 221)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl85.TabIndex = 111
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(95, 164)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(54, 20)
        Me.cmbShoulderHeight.TabIndex = 136
        Me.LabelControl88.Location = New System.Drawing.Point(8, 167)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl88.TabIndex = 135
        Me.LabelControl88.Text = "Shoulder Height:"
        Me.cmbCbExtension.Location = New System.Drawing.Point(94, 310)
        Me.cmbCbExtension.Name = "cmbCbExtension"
        Me.cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbExtension.Size = New System.Drawing.Size(54, 20)
        Me.cmbCbExtension.TabIndex = 36
        Me.cmbShoulderLength.Location = New System.Drawing.Point(97, 138)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbShoulderLength.TabIndex = 33
        Me.cmbCfExtension.Location = New System.Drawing.Point(94, 282)
        Me.cmbCfExtension.Name = "cmbCfExtension"
        Me.cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfExtension.Size = New System.Drawing.Size(54, 20)
        Me.cmbCfExtension.TabIndex = 36
        Me.cmbArmhole.Location = New System.Drawing.Point(94, 66)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbArmhole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbArmhole.Size = New System.Drawing.Size(54, 20)
        Me.cmbArmhole.TabIndex = 31
        Me.cmbRaiseWaist.Enabled = False
        Me.cmbRaiseWaist.Location = New System.Drawing.Point(95, 234)
        Me.cmbRaiseWaist.Name = "cmbRaiseWaist"
        Me.cmbRaiseWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRaiseWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRaiseWaist.Size = New System.Drawing.Size(54, 20)
        Me.cmbRaiseWaist.TabIndex = 30
        Me.LabelControl80.Location = New System.Drawing.Point(8, 141)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl80.TabIndex = 27
        Me.LabelControl80.Text = "Shoulder Length:"
        Me.lblRaise.Location = New System.Drawing.Point(8, 237)
        Me.lblRaise.Name = "lblRaise"
        Me.lblRaise.Size = New System.Drawing.Size(76, 13)
        Me.lblRaise.TabIndex = 24
        Me.lblRaise.Text = "Raise Waistline:"
        Me.LabelControl82.Location = New System.Drawing.Point(8, 69)
        Me.LabelControl82.Name = "LabelControl82"
        Me.LabelControl82.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl82.TabIndex = 25
        Me.LabelControl82.Text = "Armhole Depth:"
        Me.GroupControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl42.Appearance.Options.UseBackColor = True
        Me.GroupControl42.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl42.AppearanceCaption.Options.UseFont = True
        Me.GroupControl42.Controls.Add(Me.XtraScrollableControl41)
        Me.GroupControl42.Location = New System.Drawing.Point(8, 221)
        Me.GroupControl42.Name = "GroupControl42"
        Me.GroupControl42.Size = New System.Drawing.Size(168, 139)
        Me.GroupControl42.TabIndex = 11
        Me.GroupControl42.Text = "Neckline Settings"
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
        Me.XtraScrollableControl41.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl41.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
        Me.XtraScrollableControl41.Size = New System.Drawing.Size(164, 115)
        Me.XtraScrollableControl41.TabIndex = 0
        Me.cmbNeckPoint.Location = New System.Drawing.Point(100, 86)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckPoint.Size = New System.Drawing.Size(54, 20)
        Me.cmbNeckPoint.TabIndex = 32
        Me.cmbNeckWidth.Location = New System.Drawing.Point(100, 60)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbNeckWidth.TabIndex = 31
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(100, 35)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbBNeckDepth.TabIndex = 30
        Me.LabelControl57.Location = New System.Drawing.Point(8, 89)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl57.TabIndex = 26
        Me.LabelControl57.Text = "Neck Point:"
        Me.LabelControl58.Location = New System.Drawing.Point(8, 63)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl58.TabIndex = 25
        Me.LabelControl58.Text = "Neck Width:"
        Me.LabelControl59.Location = New System.Drawing.Point(7, 38)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl59.TabIndex = 24
        Me.LabelControl59.Text = "Back Neck Depth:"
        Me.LabelControl60.Location = New System.Drawing.Point(7, 12)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl60.TabIndex = 23
        Me.LabelControl60.Text = "Front Neck Depth:"
        Me.cmbFNeckDepth.EditValue = ""
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(100, 9)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbFNeckDepth.TabIndex = 22
        Me.TableLayoutPanel1.SetColumnSpan(Me.XtraScrollableControl1, 2)
        Me.XtraScrollableControl1.Controls.Add(Me.sbChartName)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1406, 25)
        Me.XtraScrollableControl1.TabIndex = 3
        Me.sbChartName.AutoSize = True
        Me.sbChartName.BackColor = System.Drawing.Color.Transparent
        Me.sbChartName.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbChartName.Location = New System.Drawing.Point(968, 9)
        Me.sbChartName.Name = "sbChartName"
        Me.sbChartName.Size = New System.Drawing.Size(87, 13)
        Me.sbChartName.TabIndex = 395
        Me.sbChartName.Text = "Chart Name:"
        Me.sbChartName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1412, 871)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.Name = "frmActivewear"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activewear"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPatterns.ResumeLayout(False)
        Me.tabPatt.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.tabPocket.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl51.ResumeLayout(False)
        Me.tabFitDefaults.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        Me.tabStyle.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPic.ResumeLayout(False)
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        Me.tabDarts.ResumeLayout(False)
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl20.ResumeLayout(False)
        Me.XtraScrollableControl20.PerformLayout()
        CType(Me.cmbDartOverride.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl37.ResumeLayout(False)
        Me.XtraScrollableControl36.ResumeLayout(False)
        Me.XtraScrollableControl36.PerformLayout()
        CType(Me.cmbBTorsoDartPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderDartPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl36, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl36.ResumeLayout(False)
        Me.XtraScrollableControl35.ResumeLayout(False)
        Me.XtraScrollableControl35.PerformLayout()
        CType(Me.cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSleeve.ResumeLayout(False)
        CType(Me.grpSlvCuff, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvCuff.ResumeLayout(False)
        Me.XtraScrollableControl17.ResumeLayout(False)
        Me.XtraScrollableControl17.PerformLayout()
        CType(Me.cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCuffLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvCap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvCap.ResumeLayout(False)
        Me.XtraScrollableControl25.ResumeLayout(False)
        Me.XtraScrollableControl25.PerformLayout()
        CType(Me.cmbSleeveGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvSettings.ResumeLayout(False)
        Me.XtraScrollableControl24.ResumeLayout(False)
        Me.XtraScrollableControl24.PerformLayout()
        CType(Me.cmbSleevePleatWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHemWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCollar.ResumeLayout(False)
        CType(Me.grpCollarStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarStyle.ResumeLayout(False)
        Me.XtraScrollableControl31.ResumeLayout(False)
        CType(Me.cmbCollarBandWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCollarBand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPants.ResumeLayout(False)
        CType(Me.GroupControl33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl33.ResumeLayout(False)
        Me.GroupControl33.PerformLayout()
        Me.XtraScrollableControl32.ResumeLayout(False)
        Me.XtraScrollableControl32.PerformLayout()
        CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUPocketWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLPocketWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.cmbPointDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl13.ResumeLayout(False)
        Me.XtraScrollableControl13.PerformLayout()
        CType(Me.cmbCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGodetWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGodetHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRuffleWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl16.ResumeLayout(False)
        Me.XtraScrollableControl26.ResumeLayout(False)
        Me.XtraScrollableControl26.PerformLayout()
        CType(Me.cmbBCrotchExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFCrotchExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl49.ResumeLayout(False)
        Me.XtraScrollableControl49.PerformLayout()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPantFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKneeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKneeWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHemCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbInseamLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSettings.ResumeLayout(False)
        CType(Me.GroupControl25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl25.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.XtraScrollableControl48.ResumeLayout(False)
        Me.XtraScrollableControl48.PerformLayout()
        CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl51.ResumeLayout(False)
        CType(Me.chkCasing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl45, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl45.ResumeLayout(False)
        Me.XtraScrollableControl15.ResumeLayout(False)
        Me.XtraScrollableControl15.PerformLayout()
        CType(Me.cmbSideHipPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSideWaistPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCrotchPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCrotchPanel.ResumeLayout(False)
        Me.XtraScrollableControl44.ResumeLayout(False)
        CType(Me.chkCrotchPanel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCrotchWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCrotchWidth.ResumeLayout(False)
        Me.XtraScrollableControl61.ResumeLayout(False)
        Me.XtraScrollableControl61.PerformLayout()
        CType(Me.cmbCrotchWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpStretch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStretch.ResumeLayout(False)
        Me.XtraScrollableControl22.ResumeLayout(False)
        CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl44, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl44.ResumeLayout(False)
        Me.XtraScrollableControl43.ResumeLayout(False)
        Me.XtraScrollableControl43.PerformLayout()
        CType(Me.cmbCrotchEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl43, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl43.ResumeLayout(False)
        Me.XtraScrollableControl42.ResumeLayout(False)
        Me.XtraScrollableControl42.PerformLayout()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl46.ResumeLayout(False)
        Me.XtraScrollableControl45.ResumeLayout(False)
        Me.XtraScrollableControl45.PerformLayout()
        CType(Me.cmbCfLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRaiseWaist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl42, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl42.ResumeLayout(False)
        Me.XtraScrollableControl41.ResumeLayout(False)
        Me.XtraScrollableControl41.PerformLayout()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
