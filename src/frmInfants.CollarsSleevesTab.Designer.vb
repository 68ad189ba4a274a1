Partial Class frmInfants
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfants))
        Me.btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBArmReset.Location = New System.Drawing.Point(194, 57)
        Me.btnBArmReset.Name = "btnBArmReset"
        Me.btnBArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBArmReset.TabIndex = 316
        Me.seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmLeftRight.Location = New System.Drawing.Point(123, 58)
        Me.seBArmLeftRight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.seBArmLeftRight.Name = "seBArmLeftRight"
        Me.seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBArmLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seBArmLeftRight.TabIndex = 132
        Me.btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFArmReset.Appearance.Options.UseBackColor = True
        Me.btnFArmReset.Appearance.Options.UseFont = True
        Me.btnFArmReset.AutoSize = True
        Me.btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFArmReset.Location = New System.Drawing.Point(194, 29)
        Me.btnFArmReset.Name = "btnFArmReset"
        Me.btnFArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFArmReset.TabIndex = 317
        Me.seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFArmLeftRight.Location = New System.Drawing.Point(123, 31)
        Me.seFArmLeftRight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.seFArmLeftRight.Name = "seFArmLeftRight"
        Me.seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFArmLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seFArmLeftRight.TabIndex = 132
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.Location = New System.Drawing.Point(125, 11)
        Me.LabelControl88.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl88.TabIndex = 31
        Me.LabelControl88.Text = "Left/Right"
        Me.LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl91.Appearance.Options.UseFont = True
        Me.LabelControl91.Location = New System.Drawing.Point(61, 11)
        Me.LabelControl91.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl91.TabIndex = 31
        Me.LabelControl91.Text = "Up/Down"
        Me.LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl92.Appearance.Options.UseFont = True
        Me.LabelControl92.Location = New System.Drawing.Point(7, 37)
        Me.LabelControl92.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl92.TabIndex = 31
        Me.LabelControl92.Text = "Front:"
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl22.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl22.TabIndex = 30
        Me.LabelControl22.Text = "Back:"
        Me.seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmUpDown.Location = New System.Drawing.Point(61, 58)
        Me.seBArmUpDown.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.seBArmUpDown.Name = "seBArmUpDown"
        Me.seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBArmUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seBArmUpDown.TabIndex = 132
        Me.seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFArmUpDown.Location = New System.Drawing.Point(61, 31)
        Me.seFArmUpDown.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.seFArmUpDown.MenuManager = Me.barTools
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seFArmUpDown.TabIndex = 132
        Me.cmbSleeveElbowCir.Enabled = False
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(200, 568)
        Me.cmbSleeveElbowCir.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowCir.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveElbowCir.TabIndex = 92
        Me.cmbSleeveElbowCir.Visible = False
        Me.cmbSleeveElbowDepth.Enabled = False
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(130, 568)
        Me.cmbSleeveElbowDepth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveElbowDepth.TabIndex = 91
        Me.cmbSleeveElbowDepth.Visible = False
        Me.picStylePicBack.Location = New System.Drawing.Point(364, 582)
        Me.picStylePicBack.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(53, 21)
        Me.picStylePicBack.TabIndex = 88
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        Me.cmbCollarBandWidth.Enabled = False
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(67, 568)
        Me.cmbCollarBandWidth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(57, 20)
        Me.cmbCollarBandWidth.TabIndex = 31
        Me.cmbCollarBandWidth.Visible = False
        Me.picStylePicFront.Location = New System.Drawing.Point(269, 582)
        Me.picStylePicFront.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(63, 21)
        Me.picStylePicFront.TabIndex = 87
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        Me.grpSlvSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvSettings.Appearance.Options.UseBackColor = True
        Me.grpSlvSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpSlvSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSlvSettings.Controls.Add(Me.XtraScrollableControl24)
        Me.grpSlvSettings.Location = New System.Drawing.Point(249, 17)
        Me.grpSlvSettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpSlvSettings.Name = "grpSlvSettings"
        Me.grpSlvSettings.Size = New System.Drawing.Size(226, 156)
        Me.grpSlvSettings.TabIndex = 10
        Me.grpSlvSettings.Text = "Sleeve Settings"
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHem)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveCap)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveLength)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl24.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(222, 129)
        Me.XtraScrollableControl24.TabIndex = 0
        Me.cmbSleeveCuffWidth.Enabled = False
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(142, 90)
        Me.cmbSleeveCuffWidth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveCuffWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveCuffWidth.TabIndex = 19
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(10, 91)
        Me.LabelControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(71, 14)
        Me.LabelControl2.TabIndex = 20
        Me.LabelControl2.Text = "Cuff Width:"
        Me.cmbSleeveHem.Location = New System.Drawing.Point(142, 38)
        Me.cmbSleeveHem.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSleeveHem.Name = "cmbSleeveHem"
        Me.cmbSleeveHem.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveHem.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHem.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveHem.TabIndex = 30
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(10, 40)
        Me.LabelControl5.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(79, 14)
        Me.LabelControl5.TabIndex = 24
        Me.LabelControl5.Text = "Hem Circum:"
        Me.cmbSleeveCap.Location = New System.Drawing.Point(142, 64)
        Me.cmbSleeveCap.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSleeveCap.Name = "cmbSleeveCap"
        Me.cmbSleeveCap.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveCap.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCap.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCap.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveCap.TabIndex = 34
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(10, 66)
        Me.LabelControl12.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(75, 14)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "Cap Height:"
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(10, 14)
        Me.LabelControl4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(115, 14)
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "Underarm Length:"
        Me.cmbSleeveLength.Location = New System.Drawing.Point(142, 12)
        Me.cmbSleeveLength.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSleeveLength.Name = "cmbSleeveLength"
        Me.cmbSleeveLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSleeveLength.Properties.Appearance.Options.UseFont = True
        Me.cmbSleeveLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbSleeveLength.TabIndex = 22
        Me.grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarStyle.Appearance.Options.UseBackColor = True
        Me.grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpCollarStyle.AppearanceCaption.Options.UseFont = True
        Me.grpCollarStyle.Controls.Add(Me.XtraScrollableControl31)
        Me.grpCollarStyle.Location = New System.Drawing.Point(14, 191)
        Me.grpCollarStyle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpCollarStyle.Name = "grpCollarStyle"
        Me.grpCollarStyle.Size = New System.Drawing.Size(214, 78)
        Me.grpCollarStyle.TabIndex = 13
        Me.grpCollarStyle.Text = "Collar Settings"
        Me.XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl31.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl31.Controls.Add(Me.Label1)
        Me.XtraScrollableControl31.Controls.Add(Me.cmbCollar)
        Me.XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl31.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl31.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl31.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl31.Name = "XtraScrollableControl31"
        Me.XtraScrollableControl31.Size = New System.Drawing.Size(210, 51)
        Me.XtraScrollableControl31.TabIndex = 0
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(7, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 36)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Collar Width at Center Back:"
        Me.cmbCollar.Location = New System.Drawing.Point(131, 14)
        Me.cmbCollar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCollar.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCollar.Properties.Appearance.Options.UseFont = True
        Me.cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollar.Size = New System.Drawing.Size(65, 20)
        Me.cmbCollar.TabIndex = 24
        Me.grpNeckSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpNeckSettings.Appearance.Options.UseBackColor = True
        Me.grpNeckSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpNeckSettings.AppearanceCaption.Options.UseFont = True
        Me.grpNeckSettings.Controls.Add(Me.XtraScrollableControl41)
        Me.grpNeckSettings.Location = New System.Drawing.Point(14, 17)
        Me.grpNeckSettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpNeckSettings.Name = "grpNeckSettings"
        Me.grpNeckSettings.Size = New System.Drawing.Size(214, 156)
        Me.grpNeckSettings.TabIndex = 11
        Me.grpNeckSettings.Text = "Neckline Settings"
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
        Me.XtraScrollableControl41.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
        Me.XtraScrollableControl41.Size = New System.Drawing.Size(210, 129)
        Me.XtraScrollableControl41.TabIndex = 0
        Me.cmbNeckPoint.Location = New System.Drawing.Point(131, 89)
        Me.cmbNeckPoint.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckPoint.Size = New System.Drawing.Size(65, 20)
        Me.cmbNeckPoint.TabIndex = 32
        Me.cmbNeckWidth.Location = New System.Drawing.Point(131, 63)
        Me.cmbNeckWidth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbNeckWidth.TabIndex = 31
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(131, 37)
        Me.cmbBNeckDepth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbBNeckDepth.TabIndex = 30
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl57.Appearance.Options.UseFont = True
        Me.LabelControl57.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl57.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(71, 14)
        Me.LabelControl57.TabIndex = 26
        Me.LabelControl57.Text = "Neck Point:"
        Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl58.Appearance.Options.UseFont = True
        Me.LabelControl58.Location = New System.Drawing.Point(8, 65)
        Me.LabelControl58.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(76, 14)
        Me.LabelControl58.TabIndex = 25
        Me.LabelControl58.Text = "Neck Width:"
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(7, 40)
        Me.LabelControl59.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(110, 14)
        Me.LabelControl59.TabIndex = 24
        Me.LabelControl59.Text = "Back Neck Depth:"
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(7, 14)
        Me.LabelControl60.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(114, 14)
        Me.LabelControl60.TabIndex = 23
        Me.LabelControl60.Text = "Front Neck Depth:"
        Me.cmbFNeckDepth.EditValue = ""
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(131, 11)
        Me.cmbFNeckDepth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbFNeckDepth.TabIndex = 22
        Me.TableLayoutPanel1.SetColumnSpan(Me.XtraScrollableControl1, 2)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(3, 2)
        Me.XtraScrollableControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1384, 14)
        Me.XtraScrollableControl1.TabIndex = 17
        Me.webSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSummary.IsWebBrowserContextMenuEnabled = False
        Me.webSummary.Location = New System.Drawing.Point(0, 0)
        Me.webSummary.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webSummary.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webSummary.Name = "webSummary"
        Me.webSummary.Size = New System.Drawing.Size(637, 712)
        Me.webSummary.TabIndex = 117
        Me.webDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webDefaults.IsWebBrowserContextMenuEnabled = False
        Me.webDefaults.Location = New System.Drawing.Point(0, 0)
        Me.webDefaults.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webDefaults.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webDefaults.Name = "webDefaults"
        Me.webDefaults.Size = New System.Drawing.Size(637, 712)
        Me.webDefaults.TabIndex = 2
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1390, 837)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MinimizeBox = False
        Me.Name = "frmInfants"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Design Style"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPatterns.ResumeLayout(False)
        Me.tabPatt.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        Me.tabSleeve.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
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
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDefaults.ResumeLayout(False)
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabStyle.ResumeLayout(False)
        Me.tabStyle.PerformLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPic.ResumeLayout(False)
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        Me.tabSettings.ResumeLayout(False)
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLPocketWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFooties.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpMisc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMisc.ResumeLayout(False)
        Me.XtraScrollableControl11.ResumeLayout(False)
        CType(Me.chkLapShoulder.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSkirts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSkirts.ResumeLayout(False)
        Me.grpSkirts.PerformLayout()
        Me.XtraScrollableControl37.ResumeLayout(False)
        Me.XtraScrollableControl37.PerformLayout()
        CType(Me.cmbSkirtGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRuffleWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBHemDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShoulders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpShoulders.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPantSettings.ResumeLayout(False)
        Me.XtraScrollableControl49.ResumeLayout(False)
        Me.XtraScrollableControl49.PerformLayout()
        CType(Me.cmbPantLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBCrotchExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFCrotchExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCrotchWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpStretch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStretch.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPockets.ResumeLayout(False)
        Me.XtraScrollableControl33.ResumeLayout(False)
        Me.XtraScrollableControl33.PerformLayout()
        CType(Me.cmbUPocketWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpEase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEase.ResumeLayout(False)
        Me.XtraScrollableControl43.ResumeLayout(False)
        Me.XtraScrollableControl43.PerformLayout()
        CType(Me.cmbCrotchEase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.cmbFootLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbButton.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbElastic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCollars.ResumeLayout(False)
        CType(Me.GroupControl25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl25.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl48.ResumeLayout(False)
        Me.XtraScrollableControl48.PerformLayout()
        CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollarBandWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvSettings.ResumeLayout(False)
        Me.XtraScrollableControl24.ResumeLayout(False)
        Me.XtraScrollableControl24.PerformLayout()
        CType(Me.cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarStyle.ResumeLayout(False)
        Me.XtraScrollableControl31.ResumeLayout(False)
        CType(Me.cmbCollar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNeckSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNeckSettings.ResumeLayout(False)
        Me.XtraScrollableControl41.ResumeLayout(False)
        Me.XtraScrollableControl41.PerformLayout()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
