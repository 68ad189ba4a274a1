Partial Class frmInfants
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfants))
        Me.cmbFCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFCrotchExt.Properties.Appearance.Options.UseFont = True
        Me.cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(65, 20)
        Me.cmbFCrotchExt.TabIndex = 33
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(12, 37)
        Me.LabelControl71.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(89, 14)
        Me.LabelControl71.TabIndex = 28
        Me.LabelControl71.Text = "Bk Crotch Ext:"
        Me.LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl73.Appearance.Options.UseFont = True
        Me.LabelControl73.Location = New System.Drawing.Point(12, 12)
        Me.LabelControl73.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(86, 14)
        Me.LabelControl73.TabIndex = 27
        Me.LabelControl73.Text = "Ft Crotch Ext:"
        Me.cmbCrotchWidth.Enabled = False
        Me.cmbCrotchWidth.Location = New System.Drawing.Point(224, 468)
        Me.cmbCrotchWidth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbCrotchWidth.Name = "cmbCrotchWidth"
        Me.cmbCrotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchWidth.Size = New System.Drawing.Size(48, 20)
        Me.cmbCrotchWidth.TabIndex = 34
        Me.cmbCrotchWidth.Visible = False
        Me.grpStretch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpStretch.Appearance.Options.UseBackColor = True
        Me.grpStretch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpStretch.AppearanceCaption.Options.UseFont = True
        Me.grpStretch.Controls.Add(Me.XtraScrollableControl2)
        Me.grpStretch.Location = New System.Drawing.Point(20, 322)
        Me.grpStretch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpStretch.Name = "grpStretch"
        Me.grpStretch.Size = New System.Drawing.Size(212, 80)
        Me.grpStretch.TabIndex = 294
        Me.grpStretch.Text = "Stretch Type"
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl2.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(208, 53)
        Me.XtraScrollableControl2.TabIndex = 0
        Me.cmbStretch.Location = New System.Drawing.Point(10, 17)
        Me.cmbStretch.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(179, 20)
        Me.cmbStretch.TabIndex = 34
        Me.grpPockets.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPockets.Appearance.Options.UseBackColor = True
        Me.grpPockets.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpPockets.AppearanceCaption.Options.UseFont = True
        Me.grpPockets.Controls.Add(Me.XtraScrollableControl33)
        Me.grpPockets.Location = New System.Drawing.Point(20, 204)
        Me.grpPockets.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpPockets.Name = "grpPockets"
        Me.grpPockets.Size = New System.Drawing.Size(212, 99)
        Me.grpPockets.TabIndex = 17
        Me.grpPockets.Text = "Pockets"
        Me.XtraScrollableControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl33.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl33)
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl34)
        Me.XtraScrollableControl33.Controls.Add(Me.cmbUPocketWidth)
        Me.XtraScrollableControl33.Controls.Add(Me.cmbUPocketHeight)
        Me.XtraScrollableControl33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl33.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl33.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl33.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl33.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl33.Name = "XtraScrollableControl33"
        Me.XtraScrollableControl33.Size = New System.Drawing.Size(208, 72)
        Me.XtraScrollableControl33.TabIndex = 0
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Location = New System.Drawing.Point(10, 12)
        Me.LabelControl33.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(46, 14)
        Me.LabelControl33.TabIndex = 31
        Me.LabelControl33.Text = "Height:"
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Location = New System.Drawing.Point(10, 38)
        Me.LabelControl34.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(42, 14)
        Me.LabelControl34.TabIndex = 30
        Me.LabelControl34.Text = "Width:"
        Me.cmbUPocketWidth.Enabled = False
        Me.cmbUPocketWidth.Location = New System.Drawing.Point(124, 35)
        Me.cmbUPocketWidth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbUPocketWidth.Name = "cmbUPocketWidth"
        Me.cmbUPocketWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbUPocketWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbUPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbUPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUPocketWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbUPocketWidth.TabIndex = 29
        Me.cmbUPocketHeight.Enabled = False
        Me.cmbUPocketHeight.Location = New System.Drawing.Point(124, 9)
        Me.cmbUPocketHeight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbUPocketHeight.Name = "cmbUPocketHeight"
        Me.cmbUPocketHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbUPocketHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbUPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbUPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUPocketHeight.Size = New System.Drawing.Size(65, 20)
        Me.cmbUPocketHeight.TabIndex = 28
        Me.grpEase.Appearance.BackColor = System.Drawing.Color.White
        Me.grpEase.Appearance.Options.UseBackColor = True
        Me.grpEase.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpEase.AppearanceCaption.Options.UseFont = True
        Me.grpEase.Controls.Add(Me.XtraScrollableControl43)
        Me.grpEase.Location = New System.Drawing.Point(20, 93)
        Me.grpEase.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpEase.Name = "grpEase"
        Me.grpEase.Size = New System.Drawing.Size(212, 103)
        Me.grpEase.TabIndex = 13
        Me.grpEase.Text = "Ease Settings"
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbCrotchEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl63)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl70)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbChestEase)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl43.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(208, 76)
        Me.XtraScrollableControl43.TabIndex = 0
        Me.cmbCrotchEase.Location = New System.Drawing.Point(124, 37)
        Me.cmbCrotchEase.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCrotchEase.Properties.Appearance.Options.UseFont = True
        Me.cmbCrotchEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchEase.Size = New System.Drawing.Size(65, 20)
        Me.cmbCrotchEase.TabIndex = 299
        Me.LabelControl63.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl63.Appearance.Options.UseFont = True
        Me.LabelControl63.Location = New System.Drawing.Point(10, 40)
        Me.LabelControl63.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(81, 14)
        Me.LabelControl63.TabIndex = 298
        Me.LabelControl63.Text = "Crotch Ease:"
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(10, 13)
        Me.LabelControl70.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(102, 14)
        Me.LabelControl70.TabIndex = 23
        Me.LabelControl70.Text = "Chest/Hip Ease:"
        Me.cmbChestEase.Location = New System.Drawing.Point(124, 11)
        Me.cmbChestEase.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbChestEase.Properties.Appearance.Options.UseFont = True
        Me.cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChestEase.Size = New System.Drawing.Size(65, 20)
        Me.cmbChestEase.TabIndex = 22
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(20, 17)
        Me.GroupControl43.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(212, 66)
        Me.GroupControl43.TabIndex = 12
        Me.GroupControl43.Text = "Allowances"
        Me.XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl42.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl67)
        Me.XtraScrollableControl42.Controls.Add(Me.cmbSeams)
        Me.XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl42.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl42.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(208, 39)
        Me.XtraScrollableControl42.TabIndex = 0
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(13, 11)
        Me.LabelControl67.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(47, 14)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        Me.cmbSeams.Location = New System.Drawing.Point(124, 8)
        Me.cmbSeams.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(65, 20)
        Me.cmbSeams.TabIndex = 22
        Me.GroupControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl46.Appearance.Options.UseBackColor = True
        Me.GroupControl46.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl46.AppearanceCaption.Options.UseFont = True
        Me.GroupControl46.Controls.Add(Me.XtraScrollableControl45)
        Me.GroupControl46.Location = New System.Drawing.Point(247, 17)
        Me.GroupControl46.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl46.Name = "GroupControl46"
        Me.GroupControl46.Size = New System.Drawing.Size(199, 179)
        Me.GroupControl46.TabIndex = 11
        Me.GroupControl46.Text = "Settings"
        Me.XtraScrollableControl45.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl45.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl45.Controls.Add(Me.cmbFootLength)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl90)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbButton)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbArmhole)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl30)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl82)
        Me.XtraScrollableControl45.Controls.Add(Me.LabelControl84)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbElastic)
        Me.XtraScrollableControl45.Controls.Add(Me.cmbLength)
        Me.XtraScrollableControl45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl45.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl45.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl45.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl45.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl45.Name = "XtraScrollableControl45"
        Me.XtraScrollableControl45.Size = New System.Drawing.Size(195, 152)
        Me.XtraScrollableControl45.TabIndex = 0
        Me.cmbFootLength.Enabled = False
        Me.cmbFootLength.Location = New System.Drawing.Point(115, 34)
        Me.cmbFootLength.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbFootLength.Name = "cmbFootLength"
        Me.cmbFootLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFootLength.Properties.Appearance.Options.UseFont = True
        Me.cmbFootLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFootLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFootLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFootLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbFootLength.TabIndex = 299
        Me.LabelControl90.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl90.Appearance.Options.UseFont = True
        Me.LabelControl90.Location = New System.Drawing.Point(7, 37)
        Me.LabelControl90.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl90.Name = "LabelControl90"
        Me.LabelControl90.Size = New System.Drawing.Size(81, 14)
        Me.LabelControl90.TabIndex = 298
        Me.LabelControl90.Text = "Foot Length:"
        Me.cmbButton.Enabled = False
        Me.cmbButton.Location = New System.Drawing.Point(114, 86)
        Me.cmbButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbButton.Name = "cmbButton"
        Me.cmbButton.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbButton.Properties.Appearance.Options.UseFont = True
        Me.cmbButton.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbButton.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbButton.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbButton.Size = New System.Drawing.Size(65, 20)
        Me.cmbButton.TabIndex = 299
        Me.LabelControl61.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl61.Appearance.Options.UseFont = True
        Me.LabelControl61.Location = New System.Drawing.Point(9, 89)
        Me.LabelControl61.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(77, 14)
        Me.LabelControl61.TabIndex = 298
        Me.LabelControl61.Text = "Button Size:"
        Me.cmbArmhole.Location = New System.Drawing.Point(115, 60)
        Me.cmbArmhole.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbArmhole.Properties.Appearance.Options.UseFont = True
        Me.cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbArmhole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbArmhole.Size = New System.Drawing.Size(65, 20)
        Me.cmbArmhole.TabIndex = 31
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(9, 115)
        Me.LabelControl30.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(86, 14)
        Me.LabelControl30.TabIndex = 36
        Me.LabelControl30.Text = "Elastic Width:"
        Me.LabelControl82.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl82.Appearance.Options.UseFont = True
        Me.LabelControl82.Location = New System.Drawing.Point(9, 63)
        Me.LabelControl82.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl82.Name = "LabelControl82"
        Me.LabelControl82.Size = New System.Drawing.Size(98, 14)
        Me.LabelControl82.TabIndex = 25
        Me.LabelControl82.Text = "Armhole Depth:"
        Me.LabelControl84.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl84.Appearance.Options.UseFont = True
        Me.LabelControl84.Location = New System.Drawing.Point(7, 13)
        Me.LabelControl84.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl84.Name = "LabelControl84"
        Me.LabelControl84.Size = New System.Drawing.Size(81, 14)
        Me.LabelControl84.TabIndex = 23
        Me.LabelControl84.Text = "Hem Length:"
        Me.cmbElastic.Enabled = False
        Me.cmbElastic.Location = New System.Drawing.Point(114, 112)
        Me.cmbElastic.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbElastic.Name = "cmbElastic"
        Me.cmbElastic.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbElastic.Properties.Appearance.Options.UseFont = True
        Me.cmbElastic.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbElastic.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbElastic.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbElastic.Size = New System.Drawing.Size(65, 20)
        Me.cmbElastic.TabIndex = 35
        Me.cmbLength.Location = New System.Drawing.Point(115, 8)
        Me.cmbLength.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbLength.Properties.Appearance.Options.UseFont = True
        Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbLength.TabIndex = 22
        Me.tabCollars.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabCollars.Appearance.Header.Options.UseFont = True
        Me.tabCollars.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabCollars.Appearance.HeaderActive.Options.UseFont = True
        Me.tabCollars.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabCollars.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabCollars.Controls.Add(Me.GroupControl25)
        Me.tabCollars.Controls.Add(Me.GroupControl2)
        Me.tabCollars.Controls.Add(Me.cmbSleeveElbowCir)
        Me.tabCollars.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.tabCollars.Controls.Add(Me.picStylePicBack)
        Me.tabCollars.Controls.Add(Me.cmbCollarBandWidth)
        Me.tabCollars.Controls.Add(Me.picStylePicFront)
        Me.tabCollars.Controls.Add(Me.grpSlvSettings)
        Me.tabCollars.Controls.Add(Me.grpCollarStyle)
        Me.tabCollars.Controls.Add(Me.grpNeckSettings)
        Me.tabCollars.ImageOptions.Image = CType(resources.GetObject("tabCollars.ImageOptions.Image"), System.Drawing.Image)
        Me.tabCollars.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabCollars.Name = "tabCollars"
        Me.tabCollars.Size = New System.Drawing.Size(715, 711)
        Me.tabCollars.Text = "Collars/Sleeves"
        Me.GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl25.Appearance.Options.UseBackColor = True
        Me.GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl25.AppearanceCaption.Options.UseFont = True
        Me.GroupControl25.Controls.Add(Me.XtraScrollableControl4)
        Me.GroupControl25.Location = New System.Drawing.Point(67, 413)
        Me.GroupControl25.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl25.Name = "GroupControl25"
        Me.GroupControl25.Size = New System.Drawing.Size(209, 119)
        Me.GroupControl25.TabIndex = 315
        Me.GroupControl25.Text = "Neckline Shape"
        Me.GroupControl25.Visible = False
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.btnBNeckReset)
        Me.XtraScrollableControl4.Controls.Add(Me.seBNeckLeftRight)
        Me.XtraScrollableControl4.Controls.Add(Me.btnFNeckReset)
        Me.XtraScrollableControl4.Controls.Add(Me.seFNeckLeftRight)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl94)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl108)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl123)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl124)
        Me.XtraScrollableControl4.Controls.Add(Me.seBNeckUpDown)
        Me.XtraScrollableControl4.Controls.Add(Me.seFNeckUpDown)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(205, 95)
        Me.XtraScrollableControl4.TabIndex = 0
        Me.btnBNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBNeckReset.Appearance.Options.UseBackColor = True
        Me.btnBNeckReset.Appearance.Options.UseFont = True
        Me.btnBNeckReset.AutoSize = True
        Me.btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBNeckReset.Location = New System.Drawing.Point(180, 57)
        Me.btnBNeckReset.Name = "btnBNeckReset"
        Me.btnBNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBNeckReset.TabIndex = 48
        Me.seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckLeftRight.Location = New System.Drawing.Point(110, 58)
        Me.seBNeckLeftRight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.seBNeckLeftRight.Name = "seBNeckLeftRight"
        Me.seBNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBNeckLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seBNeckLeftRight.TabIndex = 132
        Me.btnFNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFNeckReset.Appearance.Options.UseBackColor = True
        Me.btnFNeckReset.Appearance.Options.UseFont = True
        Me.btnFNeckReset.AutoSize = True
        Me.btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFNeckReset.Location = New System.Drawing.Point(180, 29)
        Me.btnFNeckReset.Name = "btnFNeckReset"
        Me.btnFNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFNeckReset.TabIndex = 49
        Me.seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckLeftRight.Location = New System.Drawing.Point(110, 31)
        Me.seFNeckLeftRight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.seFNeckLeftRight.Name = "seFNeckLeftRight"
        Me.seFNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFNeckLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seFNeckLeftRight.TabIndex = 132
        Me.LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl94.Appearance.Options.UseFont = True
        Me.LabelControl94.Location = New System.Drawing.Point(112, 11)
        Me.LabelControl94.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl94.TabIndex = 31
        Me.LabelControl94.Text = "Left/Right"
        Me.LabelControl108.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl108.Appearance.Options.UseFont = True
        Me.LabelControl108.Location = New System.Drawing.Point(48, 11)
        Me.LabelControl108.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl108.Name = "LabelControl108"
        Me.LabelControl108.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl108.TabIndex = 31
        Me.LabelControl108.Text = "Up/Down"
        Me.LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl123.Appearance.Options.UseFont = True
        Me.LabelControl123.Location = New System.Drawing.Point(7, 37)
        Me.LabelControl123.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl123.Name = "LabelControl123"
        Me.LabelControl123.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl123.TabIndex = 31
        Me.LabelControl123.Text = "Front:"
        Me.LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl124.Appearance.Options.UseFont = True
        Me.LabelControl124.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl124.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl124.Name = "LabelControl124"
        Me.LabelControl124.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl124.TabIndex = 30
        Me.LabelControl124.Text = "Back:"
        Me.seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckUpDown.Location = New System.Drawing.Point(48, 58)
        Me.seBNeckUpDown.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.seBNeckUpDown.Name = "seBNeckUpDown"
        Me.seBNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seBNeckUpDown.TabIndex = 132
        Me.seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckUpDown.Location = New System.Drawing.Point(48, 31)
        Me.seFNeckUpDown.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.seFNeckUpDown.MenuManager = Me.barTools
        Me.seFNeckUpDown.Name = "seFNeckUpDown"
        Me.seFNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seFNeckUpDown.TabIndex = 132
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl48)
        Me.GroupControl2.Location = New System.Drawing.Point(249, 191)
        Me.GroupControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(226, 119)
        Me.GroupControl2.TabIndex = 314
        Me.GroupControl2.Text = "Armhole Shape"
        Me.XtraScrollableControl48.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl48.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl48.Controls.Add(Me.btnBArmReset)
        Me.XtraScrollableControl48.Controls.Add(Me.seBArmLeftRight)
        Me.XtraScrollableControl48.Controls.Add(Me.btnFArmReset)
        Me.XtraScrollableControl48.Controls.Add(Me.seFArmLeftRight)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl91)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl92)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl22)
        Me.XtraScrollableControl48.Controls.Add(Me.seBArmUpDown)
        Me.XtraScrollableControl48.Controls.Add(Me.seFArmUpDown)
        Me.XtraScrollableControl48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl48.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl48.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl48.Name = "XtraScrollableControl48"
        Me.XtraScrollableControl48.Size = New System.Drawing.Size(222, 92)
        Me.XtraScrollableControl48.TabIndex = 0
        Me.btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBArmReset.Appearance.Options.UseBackColor = True
        Me.btnBArmReset.Appearance.Options.UseFont = True
        Me.btnBArmReset.AutoSize = True
    End Sub

End Class
