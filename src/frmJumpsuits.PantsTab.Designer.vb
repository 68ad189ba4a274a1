Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.btnBPantReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBPantReset.Appearance.Options.UseBackColor = True
        Me.btnBPantReset.Appearance.Options.UseFont = True
        Me.btnBPantReset.AutoSize = True
        Me.btnBPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnBPantReset.Location = New System.Drawing.Point(177, 57)
        Me.btnBPantReset.Name = "btnBPantReset"
        Me.btnBPantReset.Size = New System.Drawing.Size(8, 8)
        Me.btnBPantReset.TabIndex = 47
        Me.btnFPantReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFPantReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFPantReset.Appearance.Options.UseBackColor = True
        Me.btnFPantReset.Appearance.Options.UseFont = True
        Me.btnFPantReset.AutoSize = True
        Me.btnFPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFPantReset.Location = New System.Drawing.Point(177, 29)
        Me.btnFPantReset.Name = "btnFPantReset"
        Me.btnFPantReset.Size = New System.Drawing.Size(8, 8)
        Me.btnFPantReset.TabIndex = 47
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(48, 11)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl16.TabIndex = 31
        Me.LabelControl16.Text = "Up/Down"
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(7, 36)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl19.TabIndex = 31
        Me.LabelControl19.Text = "Front:"
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl20.TabIndex = 30
        Me.LabelControl20.Text = "Back:"
        Me.seBPantUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBPantUpDown.Location = New System.Drawing.Point(48, 59)
        Me.seBPantUpDown.Name = "seBPantUpDown"
        Me.seBPantUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBPantUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBPantUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seBPantUpDown.TabIndex = 132
        Me.seFPantUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFPantUpDown.Location = New System.Drawing.Point(48, 31)
        Me.seFPantUpDown.Name = "seFPantUpDown"
        Me.seFPantUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFPantUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFPantUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seFPantUpDown.TabIndex = 132
        Me.grpHemSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpHemSettings.Appearance.Options.UseBackColor = True
        Me.grpHemSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpHemSettings.AppearanceCaption.Options.UseFont = True
        Me.grpHemSettings.Controls.Add(Me.cmbPointDepth)
        Me.grpHemSettings.Controls.Add(Me.LabelControl74)
        Me.grpHemSettings.Controls.Add(Me.XtraScrollableControl13)
        Me.grpHemSettings.Location = New System.Drawing.Point(183, 157)
        Me.grpHemSettings.Name = "grpHemSettings"
        Me.grpHemSettings.Size = New System.Drawing.Size(163, 164)
        Me.grpHemSettings.TabIndex = 38
        Me.grpHemSettings.Text = "Settings"
        Me.grpHemSettings.Visible = False
        Me.cmbPointDepth.Enabled = False
        Me.cmbPointDepth.Location = New System.Drawing.Point(85, 190)
        Me.cmbPointDepth.Name = "cmbPointDepth"
        Me.cmbPointDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPointDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbPointDepth.TabIndex = 97
        Me.LabelControl74.Location = New System.Drawing.Point(7, 191)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl74.TabIndex = 96
        Me.LabelControl74.Text = "Pt/Scallop:"
        'XtraScrollableControl13
        '
        Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl13.Controls.Add(Me.cmbCuffWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl53)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbGodetWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbGodetHeight)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbRuffleGathers)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl51)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl52)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl54)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl55)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbFlounceWidth)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl13.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(159, 139)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'cmbCuffWidth
        '
        Me.cmbCuffWidth.Enabled = False
        Me.cmbCuffWidth.Location = New System.Drawing.Point(94, 9)
        Me.cmbCuffWidth.Name = "cmbCuffWidth"
        Me.cmbCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCuffWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbCuffWidth.TabIndex = 95
        '
        'LabelControl53
        '
        Me.LabelControl53.Location = New System.Drawing.Point(9, 12)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl53.TabIndex = 94
        Me.LabelControl53.Text = "Cuff Width:"
        '
        'cmbGodetWidth
        '
        Me.cmbGodetWidth.Enabled = False
        Me.cmbGodetWidth.Location = New System.Drawing.Point(94, 112)
        Me.cmbGodetWidth.Name = "cmbGodetWidth"
        Me.cmbGodetWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbGodetWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbGodetWidth.TabIndex = 93
        '
        'cmbGodetHeight
        '
        Me.cmbGodetHeight.Enabled = False
        Me.cmbGodetHeight.Location = New System.Drawing.Point(94, 86)
        Me.cmbGodetHeight.Name = "cmbGodetHeight"
        Me.cmbGodetHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbGodetHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbGodetHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbGodetHeight.Size = New System.Drawing.Size(54, 20)
        Me.cmbGodetHeight.TabIndex = 92
        '
        'cmbRuffleGathers
        '
        Me.cmbRuffleGathers.Enabled = False
        Me.cmbRuffleGathers.Location = New System.Drawing.Point(94, 61)
        Me.cmbRuffleGathers.Name = "cmbRuffleGathers"
        Me.cmbRuffleGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleGathers.Size = New System.Drawing.Size(54, 20)
        Me.cmbRuffleGathers.TabIndex = 91
        '
        'LabelControl51
        '
        Me.LabelControl51.Location = New System.Drawing.Point(9, 113)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl51.TabIndex = 90
        Me.LabelControl51.Text = "Godet Width:"
        '
        'LabelControl52
        '
        Me.LabelControl52.Location = New System.Drawing.Point(9, 89)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl52.TabIndex = 89
        Me.LabelControl52.Text = "Godet Height:"
        '
        'LabelControl54
        '
        Me.LabelControl54.Location = New System.Drawing.Point(9, 62)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl54.TabIndex = 88
        Me.LabelControl54.Text = "Hemline Gathers:"
        '
        'LabelControl55
        '
        Me.LabelControl55.Location = New System.Drawing.Point(9, 36)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl55.TabIndex = 87
        Me.LabelControl55.Text = "Hemline Width:"
        '
        'cmbFlounceWidth
        '
        Me.cmbFlounceWidth.Enabled = False
        Me.cmbFlounceWidth.Location = New System.Drawing.Point(94, 35)
        Me.cmbFlounceWidth.Name = "cmbFlounceWidth"
        Me.cmbFlounceWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFlounceWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFlounceWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFlounceWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbFlounceWidth.TabIndex = 86
        '
        'grpPantSettings
        '
        Me.grpPantSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPantSettings.Appearance.Options.UseBackColor = True
        Me.grpPantSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPantSettings.AppearanceCaption.Options.UseFont = True
        Me.grpPantSettings.Controls.Add(Me.XtraScrollableControl49)
        Me.grpPantSettings.Location = New System.Drawing.Point(20, 19)
        Me.grpPantSettings.Name = "grpPantSettings"
        Me.grpPantSettings.Size = New System.Drawing.Size(157, 302)
        Me.grpPantSettings.TabIndex = 36
        Me.grpPantSettings.Text = "Settings"
        '
        'XtraScrollableControl49
        '
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl49.Controls.Add(Me.ComboBoxEdit1)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbKneeDepth)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbKneeWidth)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHemCir)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl99)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl49.Controls.Add(Me.ComboBoxEdit2)
        Me.XtraScrollableControl49.Controls.Add(Me.ComboBoxEdit3)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl14)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbBCrotchExt)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbFCrotchExt)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHipShape)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl72)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl73)
        Me.XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl49.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(153, 277)
        Me.XtraScrollableControl49.TabIndex = 0
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl9.Location = New System.Drawing.Point(20, 130)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl9.TabIndex = 112
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(20, 66)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl10.TabIndex = 111
        Me.ComboBoxEdit1.Location = New System.Drawing.Point(91, 246)
        Me.ComboBoxEdit1.Name = "ComboBoxEdit1"
        Me.ComboBoxEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit1.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ComboBoxEdit1.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit1.Size = New System.Drawing.Size(54, 20)
        Me.ComboBoxEdit1.TabIndex = 59
        Me.LabelControl11.Location = New System.Drawing.Point(8, 249)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl11.TabIndex = 58
        Me.LabelControl11.Text = "Flare:"
        Me.cmbKneeDepth.Location = New System.Drawing.Point(91, 220)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbKneeDepth.TabIndex = 45
        Me.cmbKneeWidth.Location = New System.Drawing.Point(92, 194)
        Me.cmbKneeWidth.Name = "cmbKneeWidth"
        Me.cmbKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbKneeWidth.TabIndex = 44
        Me.cmbHemCir.Location = New System.Drawing.Point(92, 169)
        Me.cmbHemCir.Name = "cmbHemCir"
        Me.cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHemCir.Size = New System.Drawing.Size(54, 20)
        Me.cmbHemCir.TabIndex = 43
        Me.LabelControl13.Location = New System.Drawing.Point(9, 223)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl13.TabIndex = 42
        Me.LabelControl13.Text = "Knee Depth"
        Me.LabelControl98.Location = New System.Drawing.Point(9, 197)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl98.TabIndex = 41
        Me.LabelControl98.Text = "Knee Width:"
        Me.LabelControl99.Location = New System.Drawing.Point(8, 172)
        Me.LabelControl99.Name = "LabelControl99"
        Me.LabelControl99.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl99.TabIndex = 40
        Me.LabelControl99.Text = "Hem Circum:"
        Me.LabelControl100.Location = New System.Drawing.Point(8, 145)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl100.TabIndex = 39
        Me.LabelControl100.Text = "Inseam Length:"
        Me.ComboBoxEdit2.Location = New System.Drawing.Point(92, 142)
        Me.ComboBoxEdit2.Name = "ComboBoxEdit2"
        Me.ComboBoxEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit2.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ComboBoxEdit2.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit2.Size = New System.Drawing.Size(54, 20)
        Me.ComboBoxEdit2.TabIndex = 38
        Me.ComboBoxEdit3.Location = New System.Drawing.Point(91, 101)
        Me.ComboBoxEdit3.Name = "ComboBoxEdit3"
        Me.ComboBoxEdit3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ComboBoxEdit3.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ComboBoxEdit3.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.ComboBoxEdit3.Size = New System.Drawing.Size(54, 20)
        Me.ComboBoxEdit3.TabIndex = 37
        Me.LabelControl14.Location = New System.Drawing.Point(8, 104)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl14.TabIndex = 36
        Me.LabelControl14.Text = "Hip Depth:"
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(92, 38)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(54, 20)
        Me.cmbBCrotchExt.TabIndex = 34
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(92, 13)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(54, 20)
        Me.cmbFCrotchExt.TabIndex = 33
        Me.cmbHipShape.Location = New System.Drawing.Point(92, 75)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipShape.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipShape.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipShape.Size = New System.Drawing.Size(54, 20)
        Me.cmbHipShape.TabIndex = 32
        Me.LabelControl71.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl71.TabIndex = 28
        Me.LabelControl71.Text = "Bk Crotch Ext:"
        Me.LabelControl72.Location = New System.Drawing.Point(9, 78)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl72.TabIndex = 26
        Me.LabelControl72.Text = "Hip Shape:"
        Me.LabelControl73.Location = New System.Drawing.Point(9, 16)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl73.TabIndex = 27
        Me.LabelControl73.Text = "Ft Crotch Ext:"
        '
        'frmJumpsuits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1276, 844)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.Name = "frmJumpsuits"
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
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl51.ResumeLayout(False)
        Me.tabFitDefaults.ResumeLayout(False)
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        Me.XtraScrollableControl5.ResumeLayout(False)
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
        Me.tabSettings.PerformLayout()
        CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLPocketWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpYokes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpYokes.ResumeLayout(False)
        Me.XtraScrollableControl46.ResumeLayout(False)
        Me.XtraScrollableControl46.PerformLayout()
        CType(Me.cmbBYokeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFYokeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBodices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBodices.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.cmbBlousing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRaiseWaist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShoulders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpShoulders.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpStretch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStretch.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPockets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPockets.ResumeLayout(False)
        Me.XtraScrollableControl33.ResumeLayout(False)
        Me.XtraScrollableControl33.PerformLayout()
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUPocketWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUPocketHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpDartLengths, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDartLengths.ResumeLayout(False)
        Me.XtraScrollableControl35.ResumeLayout(False)
        Me.XtraScrollableControl35.PerformLayout()
        CType(Me.cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFUDartLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSideseam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSideseam.ResumeLayout(False)
        Me.XtraScrollableControl44.ResumeLayout(False)
        Me.XtraScrollableControl44.PerformLayout()
        CType(Me.cmbSideHipPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSideWaistPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.grpDartPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDartPosition.ResumeLayout(False)
        Me.XtraScrollableControl36.ResumeLayout(False)
        Me.XtraScrollableControl36.PerformLayout()
        CType(Me.cmbDartOverride.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBTorsoDartPos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBustPt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBustDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl46.ResumeLayout(False)
        Me.XtraScrollableControl45.ResumeLayout(False)
        Me.XtraScrollableControl45.PerformLayout()
        CType(Me.cmbFlareDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbButton.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCollars.ResumeLayout(False)
        CType(Me.grpNeckShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNeckShape.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        Me.XtraScrollableControl7.PerformLayout()
        CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpArmShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpArmShape.ResumeLayout(False)
        Me.XtraScrollableControl48.ResumeLayout(False)
        Me.XtraScrollableControl48.PerformLayout()
        CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSlvSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSlvSettings.ResumeLayout(False)
        Me.XtraScrollableControl24.ResumeLayout(False)
        Me.XtraScrollableControl24.PerformLayout()
        CType(Me.cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveHem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSleeveLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCollarStyle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCollarStyle.ResumeLayout(False)
        Me.XtraScrollableControl31.ResumeLayout(False)
        CType(Me.cmbCollarBandWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCollar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNeckSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNeckSettings.ResumeLayout(False)
        Me.XtraScrollableControl41.ResumeLayout(False)
        Me.XtraScrollableControl41.PerformLayout()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPants.ResumeLayout(False)
        CType(Me.grpCrotchShape, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCrotchShape.ResumeLayout(False)
        Me.XtraScrollableControl6.ResumeLayout(False)
        Me.XtraScrollableControl6.PerformLayout()
        CType(Me.seBPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBPantUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFPantUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpHemSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpHemSettings.ResumeLayout(False)
        Me.grpHemSettings.PerformLayout()
        CType(Me.cmbPointDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl13.ResumeLayout(False)
        Me.XtraScrollableControl13.PerformLayout()
        CType(Me.cmbCuffWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGodetWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGodetHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlounceWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPantSettings.ResumeLayout(False)
        Me.XtraScrollableControl49.ResumeLayout(False)
        Me.XtraScrollableControl49.PerformLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKneeDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbKneeWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHemCir.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBCrotchExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFCrotchExt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHipShape.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
