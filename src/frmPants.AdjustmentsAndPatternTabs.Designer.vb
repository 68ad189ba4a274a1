Partial Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPants))
        Me.LabelControl54.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl54.Appearance.Options.UseFont = True
        Me.LabelControl54.Location = New System.Drawing.Point(12, 69)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl54.TabIndex = 74
        Me.LabelControl54.Text = "Hemline Gathers:"
        '
        'LabelControl55
        '
        Me.LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl55.Appearance.Options.UseFont = True
        Me.LabelControl55.Location = New System.Drawing.Point(12, 43)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(99, 16)
        Me.LabelControl55.TabIndex = 73
        Me.LabelControl55.Text = "Hemline Width:"
        '
        'cmbRuffleWidth
        '
        Me.cmbRuffleWidth.Enabled = False
        Me.cmbRuffleWidth.Location = New System.Drawing.Point(138, 40)
        Me.cmbRuffleWidth.Name = "cmbRuffleWidth"
        Me.cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbRuffleWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleWidth.Size = New System.Drawing.Size(65, 22)
        Me.cmbRuffleWidth.TabIndex = 72
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl49)
        Me.GroupControl2.Location = New System.Drawing.Point(18, 229)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(218, 354)
        Me.GroupControl2.TabIndex = 21
        Me.GroupControl2.Text = "Adjustments"
        '
        'XtraScrollableControl49
        '
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbBCrotchExt)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbFCrotchExt)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHipShape)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbSsDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbLowWaist)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbCbDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbCfDrop)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl72)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl73)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl74)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl85)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl89)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbSsMove)
        Me.XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl49.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl49.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(214, 327)
        Me.XtraScrollableControl49.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseBackColor = True
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl2.Location = New System.Drawing.Point(19, 44)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl2.TabIndex = 114
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(19, 143)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl1.TabIndex = 113
        '
        'LabelControl83
        '
        Me.LabelControl83.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl83.Appearance.Options.UseBackColor = True
        Me.LabelControl83.Appearance.Options.UseFont = True
        Me.LabelControl83.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl83.Location = New System.Drawing.Point(19, 219)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl83.TabIndex = 112
        '
        'cmbHipDepth
        '
        Me.cmbHipDepth.Location = New System.Drawing.Point(135, 287)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbHipDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbHipDepth.TabIndex = 37
        '
        'LabelControl79
        '
        Me.LabelControl79.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl79.Appearance.Options.UseFont = True
        Me.LabelControl79.Location = New System.Drawing.Point(12, 291)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl79.TabIndex = 36
        Me.LabelControl79.Text = "Hip Depth:"
        '
        'cmbBCrotchExt
        '
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(136, 179)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBCrotchExt.Properties.Appearance.Options.UseFont = True
        Me.cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(65, 20)
        Me.cmbBCrotchExt.TabIndex = 34
        '
        'cmbFCrotchExt
        '
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(136, 154)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFCrotchExt.Properties.Appearance.Options.UseFont = True
        Me.cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(65, 20)
        Me.cmbFCrotchExt.TabIndex = 33
        '
        'cmbHipShape
        '
        Me.cmbHipShape.Location = New System.Drawing.Point(136, 261)
        Me.cmbHipShape.Name = "cmbHipShape"
        Me.cmbHipShape.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbHipShape.Properties.Appearance.Options.UseFont = True
        Me.cmbHipShape.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipShape.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipShape.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipShape.Size = New System.Drawing.Size(65, 20)
        Me.cmbHipShape.TabIndex = 32
        '
        'cmbSsDrop
        '
        Me.cmbSsDrop.Location = New System.Drawing.Point(136, 108)
        Me.cmbSsDrop.Name = "cmbSsDrop"
        Me.cmbSsDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSsDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbSsDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsDrop.Size = New System.Drawing.Size(65, 20)
        Me.cmbSsDrop.TabIndex = 32
        '
        'cmbLowWaist
        '
        Me.cmbLowWaist.Location = New System.Drawing.Point(136, 235)
        Me.cmbLowWaist.Name = "cmbLowWaist"
        Me.cmbLowWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbLowWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbLowWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLowWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLowWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLowWaist.Size = New System.Drawing.Size(65, 20)
        Me.cmbLowWaist.TabIndex = 31
        '
        'cmbCbDrop
        '
        Me.cmbCbDrop.Location = New System.Drawing.Point(136, 82)
        Me.cmbCbDrop.Name = "cmbCbDrop"
        Me.cmbCbDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCbDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCbDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbDrop.Size = New System.Drawing.Size(65, 20)
        Me.cmbCbDrop.TabIndex = 31
        '
        'cmbCfDrop
        '
        Me.cmbCfDrop.Location = New System.Drawing.Point(136, 57)
        Me.cmbCfDrop.Name = "cmbCfDrop"
        Me.cmbCfDrop.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCfDrop.Properties.Appearance.Options.UseFont = True
        Me.cmbCfDrop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfDrop.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfDrop.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfDrop.Size = New System.Drawing.Size(65, 20)
        Me.cmbCfDrop.TabIndex = 30
        '
        'LabelControl71
        '
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(13, 183)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl71.TabIndex = 28
        Me.LabelControl71.Text = "Back Crotch Ext:"
        '
        'LabelControl72
        '
        Me.LabelControl72.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl72.Appearance.Options.UseFont = True
        Me.LabelControl72.Location = New System.Drawing.Point(13, 265)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(72, 16)
        Me.LabelControl72.TabIndex = 26
        Me.LabelControl72.Text = "Hip Shape:"
        '
        'LabelControl73
        '
        Me.LabelControl73.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl73.Appearance.Options.UseFont = True
        Me.LabelControl73.Location = New System.Drawing.Point(13, 158)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(116, 16)
        Me.LabelControl73.TabIndex = 27
        Me.LabelControl73.Text = "Front Crotch Ext:"
        '
        'LabelControl74
        '
        Me.LabelControl74.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl74.Appearance.Options.UseFont = True
        Me.LabelControl74.Location = New System.Drawing.Point(11, 239)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl74.TabIndex = 25
        Me.LabelControl74.Text = "Pant Waist:"
        '
        'LabelControl85
        '
        Me.LabelControl85.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl85.Appearance.Options.UseFont = True
        Me.LabelControl85.Location = New System.Drawing.Point(13, 112)
        Me.LabelControl85.Name = "LabelControl85"
        Me.LabelControl85.Size = New System.Drawing.Size(112, 16)
        Me.LabelControl85.TabIndex = 26
        Me.LabelControl85.Text = "Side/Waist Drop:"
        '
        'LabelControl87
        '
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.Location = New System.Drawing.Point(13, 86)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl87.TabIndex = 25
        Me.LabelControl87.Text = "Cb/Waist Drop:"
        '
        'LabelControl88
        '
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.Location = New System.Drawing.Point(12, 61)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(98, 16)
        Me.LabelControl88.TabIndex = 24
        Me.LabelControl88.Text = "Cf/Waist Drop:"
        '
        'LabelControl89
        '
        Me.LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl89.Appearance.Options.UseFont = True
        Me.LabelControl89.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(108, 16)
        Me.LabelControl89.TabIndex = 23
        Me.LabelControl89.Text = "Sideseam Move:"
        '
        'cmbSsMove
        '
        Me.cmbSsMove.Location = New System.Drawing.Point(136, 11)
        Me.cmbSsMove.Name = "cmbSsMove"
        Me.cmbSsMove.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSsMove.Properties.Appearance.Options.UseFont = True
        Me.cmbSsMove.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSsMove.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSsMove.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSsMove.Size = New System.Drawing.Size(65, 20)
        Me.cmbSsMove.TabIndex = 22
        '
        'grpYoke
        '
        Me.grpYoke.Appearance.BackColor = System.Drawing.Color.White
        Me.grpYoke.Appearance.Options.UseBackColor = True
        Me.grpYoke.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpYoke.AppearanceCaption.Options.UseFont = True
        Me.grpYoke.Controls.Add(Me.XtraScrollableControl46)
        Me.grpYoke.Location = New System.Drawing.Point(252, 587)
        Me.grpYoke.Name = "grpYoke"
        Me.grpYoke.Size = New System.Drawing.Size(230, 76)
        Me.grpYoke.TabIndex = 14
        Me.grpYoke.Text = "Yoke Depth"
        '
        'XtraScrollableControl46
        '
        Me.XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl46.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl56)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbYokeDepth)
        Me.XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl46.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl46.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl46.Name = "XtraScrollableControl46"
        Me.XtraScrollableControl46.Size = New System.Drawing.Size(226, 49)
        Me.XtraScrollableControl46.TabIndex = 0
        '
        'LabelControl56
        '
        Me.LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl56.Appearance.Options.UseFont = True
        Me.LabelControl56.Location = New System.Drawing.Point(16, 10)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl56.TabIndex = 23
        Me.LabelControl56.Text = "Yoke Depth:"
        '
        'cmbYokeDepth
        '
        Me.cmbYokeDepth.Location = New System.Drawing.Point(142, 8)
        Me.cmbYokeDepth.Name = "cmbYokeDepth"
        Me.cmbYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbYokeDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbYokeDepth.TabIndex = 22
        '
        'GroupControl44
        '
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(20, 98)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(216, 121)
        Me.GroupControl44.TabIndex = 13
        Me.GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl68)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl69)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl70)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbCrotchEase)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl43.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(212, 94)
        Me.XtraScrollableControl43.TabIndex = 0
        '
        'cmbHipEase
        '
        Me.cmbHipEase.Location = New System.Drawing.Point(134, 31)
        Me.cmbHipEase.Name = "cmbHipEase"
        Me.cmbHipEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbHipEase.Properties.Appearance.Options.UseFont = True
        Me.cmbHipEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipEase.Size = New System.Drawing.Size(60, 20)
        Me.cmbHipEase.TabIndex = 31
        '
        'cmbWaistEase
        '
        Me.cmbWaistEase.Location = New System.Drawing.Point(134, 6)
        Me.cmbWaistEase.Name = "cmbWaistEase"
        Me.cmbWaistEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbWaistEase.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistEase.Size = New System.Drawing.Size(60, 20)
        Me.cmbWaistEase.TabIndex = 30
        '
        'LabelControl68
        '
        Me.LabelControl68.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl68.Appearance.Options.UseFont = True
        Me.LabelControl68.Location = New System.Drawing.Point(10, 34)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(62, 16)
        Me.LabelControl68.TabIndex = 25
        Me.LabelControl68.Text = "Hip Ease:"
        '
        'LabelControl69
        '
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Appearance.Options.UseFont = True
        Me.LabelControl69.Location = New System.Drawing.Point(9, 9)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(79, 16)
        Me.LabelControl69.TabIndex = 24
        Me.LabelControl69.Text = "Waist Ease:"
        '
        'LabelControl70
        '
        Me.LabelControl70.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl70.Appearance.Options.UseFont = True
        Me.LabelControl70.Location = New System.Drawing.Point(9, 60)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(86, 16)
        Me.LabelControl70.TabIndex = 23
        Me.LabelControl70.Text = "Crotch Ease:"
        '
        'cmbCrotchEase
        '
        Me.cmbCrotchEase.Location = New System.Drawing.Point(134, 57)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCrotchEase.Properties.Appearance.Options.UseFont = True
        Me.cmbCrotchEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchEase.Size = New System.Drawing.Size(60, 20)
        Me.cmbCrotchEase.TabIndex = 22
        '
        'GroupControl43
        '
        Me.GroupControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl43.Appearance.Options.UseBackColor = True
        Me.GroupControl43.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl43.AppearanceCaption.Options.UseFont = True
        Me.GroupControl43.Controls.Add(Me.XtraScrollableControl42)
        Me.GroupControl43.Location = New System.Drawing.Point(20, 15)
        Me.GroupControl43.Name = "GroupControl43"
        Me.GroupControl43.Size = New System.Drawing.Size(216, 72)
        Me.GroupControl43.TabIndex = 12
        Me.GroupControl43.Text = "Allowances"
        '
        'XtraScrollableControl42
        '
        Me.XtraScrollableControl42.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl42.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl42.Controls.Add(Me.LabelControl67)
        Me.XtraScrollableControl42.Controls.Add(Me.cmbSeams)
        Me.XtraScrollableControl42.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl42.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl42.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl42.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl42.Name = "XtraScrollableControl42"
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(212, 45)
        Me.XtraScrollableControl42.TabIndex = 0
        '
        'LabelControl67
        '
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(7, 9)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        '
        'cmbSeams
        '
        Me.cmbSeams.Location = New System.Drawing.Point(133, 7)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(60, 20)
        Me.cmbSeams.TabIndex = 22
        '
        'tabPatterns
        '
        Me.tabPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.Appearance.Options.UseFont = True
        Me.tabPatterns.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.tabPatterns.AppearancePage.Header.Options.UseFont = True
        Me.tabPatterns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPatterns.Location = New System.Drawing.Point(3, 15)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.SelectedTabPage = Me.tabPatt
        Me.tabPatterns.Size = New System.Drawing.Size(717, 835)
        Me.tabPatterns.TabIndex = 163
        Me.tabPatterns.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatt, Me.tabSummary, Me.tabFitDefaults})
        '
        'tabPatt
        '
        Me.tabPatt.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabPatt.Appearance.Header.Options.UseFont = True
        Me.tabPatt.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatt.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPatt.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabPatt.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabPatt.Controls.Add(Me.TableLayoutPanel2)
        Me.tabPatt.ImageOptions.Image = CType(resources.GetObject("tabPatt.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPatt.Name = "tabPatt"
        Me.tabPatt.Size = New System.Drawing.Size(715, 791)
        Me.tabPatt.Text = "Patterns"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.tabDetails, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.PanelControl7, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 61.07692!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 38.92308!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(715, 791)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'tabDetails
        '
        Me.tabDetails.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.Appearance.Options.UseFont = True
        Me.tabDetails.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.AppearancePage.Header.Options.UseFont = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.tabDetails, 2)
        Me.tabDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDetails.Location = New System.Drawing.Point(3, 486)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.SelectedTabPage = Me.tabSleeve
        Me.tabDetails.Size = New System.Drawing.Size(709, 302)
        Me.tabDetails.TabIndex = 152
        Me.tabDetails.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSleeve, Me.tabPocket})
        '
        'tabSleeve
        '
        Me.tabSleeve.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSleeve.Appearance.Header.Options.UseFont = True
        Me.tabSleeve.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSleeve.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSleeve.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSleeve.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSleeve.Controls.Add(Me.TableLayoutPanel4)
        Me.tabSleeve.ImageOptions.Image = CType(resources.GetObject("tabSleeve.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSleeve.Name = "tabSleeve"
        Me.tabSleeve.PageVisible = False
        Me.tabSleeve.Size = New System.Drawing.Size(707, 253)
        Me.tabSleeve.Text = "Collar/Sleeve"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.PanelControl2, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PanelControl3, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(707, 253)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.AutoSize = True
        Me.PanelControl2.Controls.Add(Me.CADSleeve)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(356, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(348, 247)
        Me.PanelControl2.TabIndex = 123
        '
        'CADSleeve
        '
        Me.CADSleeve.BackColor = System.Drawing.Color.White
        Me.CADSleeve.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADSleeve.Location = New System.Drawing.Point(2, 2)
        Me.CADSleeve.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADSleeve.Name = "CADSleeve"
        Me.CADSleeve.Size = New System.Drawing.Size(344, 243)
        Me.CADSleeve.TabIndex = 0
        '
        'PanelControl3
        '
        Me.PanelControl3.AutoSize = True
        Me.PanelControl3.Controls.Add(Me.CADCollar)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(347, 247)
        Me.PanelControl3.TabIndex = 124
        '
        'CADCollar
        '
        Me.CADCollar.BackColor = System.Drawing.Color.White
        Me.CADCollar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADCollar.Location = New System.Drawing.Point(2, 2)
        Me.CADCollar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADCollar.Name = "CADCollar"
        Me.CADCollar.Size = New System.Drawing.Size(343, 243)
        Me.CADCollar.TabIndex = 0
        '
        'tabPocket
        '
        Me.tabPocket.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPocket.Appearance.Header.Options.UseFont = True
        Me.tabPocket.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPocket.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPocket.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.tabPocket.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabPocket.Controls.Add(Me.TableLayoutPanel5)
        Me.tabPocket.ImageOptions.Image = CType(resources.GetObject("tabPocket.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPocket.Name = "tabPocket"
        Me.tabPocket.Size = New System.Drawing.Size(707, 253)
        Me.tabPocket.Text = "Pocket"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.PanelControl5, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.PanelControl6, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(707, 253)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'PanelControl5
        '
        Me.PanelControl5.AutoSize = True
        Me.PanelControl5.Controls.Add(Me.CADLPocket)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(356, 3)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(348, 247)
        Me.PanelControl5.TabIndex = 124
        '
        'CADLPocket
        '
        Me.CADLPocket.BackColor = System.Drawing.Color.White
        Me.CADLPocket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADLPocket.Location = New System.Drawing.Point(2, 2)
        Me.CADLPocket.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADLPocket.Name = "CADLPocket"
        Me.CADLPocket.Size = New System.Drawing.Size(344, 243)
        Me.CADLPocket.TabIndex = 0
        '
        'PanelControl6
        '
        Me.PanelControl6.AutoSize = True
        Me.PanelControl6.Controls.Add(Me.CADUPocket)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(347, 247)
        Me.PanelControl6.TabIndex = 123
        '
        'CADUPocket
        '
        Me.CADUPocket.BackColor = System.Drawing.Color.White
        Me.CADUPocket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADUPocket.Location = New System.Drawing.Point(2, 2)
        Me.CADUPocket.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADUPocket.Name = "CADUPocket"
        Me.CADUPocket.Size = New System.Drawing.Size(343, 243)
        Me.CADUPocket.TabIndex = 0
        '
        'PanelControl7
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.PanelControl7, 2)
        Me.PanelControl7.Controls.Add(Me.CAD1)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(709, 477)
        Me.PanelControl7.TabIndex = 1
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(2, 2)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(705, 473)
        Me.CAD1.TabIndex = 0
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSummary.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.webSummary)
        Me.tabSummary.Controls.Add(Me.webPrint)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(715, 791)
        Me.tabSummary.Text = "Style Summary"
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
    End Sub
End Class
