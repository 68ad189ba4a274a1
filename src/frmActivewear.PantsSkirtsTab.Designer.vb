Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors


Partial Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivewear))
        Me.XtraScrollableControl32.Controls.Add(Me.cmbUPocketHeight)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbUPocketWidth)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl28)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl34)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl32)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl33)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktBag)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl25)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl29)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl30)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktDepth)
        Me.XtraScrollableControl32.Controls.Add(Me.cmbPktOpen)
        Me.XtraScrollableControl32.Controls.Add(Me.LabelControl31)
        Me.XtraScrollableControl32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl32.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl32.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl32.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl32.Name = "XtraScrollableControl32"
        Me.XtraScrollableControl32.Size = New System.Drawing.Size(138, 224)
        Me.XtraScrollableControl32.TabIndex = 0
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(74, 27)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(48, 20)
        Me.cmbLPocketHeight.TabIndex = 23
        '
        'cmbUPocketHeight
        '
        Me.cmbUPocketHeight.Enabled = False
        Me.cmbUPocketHeight.Location = New System.Drawing.Point(65, 167)
        Me.cmbUPocketHeight.Name = "cmbUPocketHeight"
        Me.cmbUPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbUPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUPocketHeight.Size = New System.Drawing.Size(48, 20)
        Me.cmbUPocketHeight.TabIndex = 28
        '
        'cmbUPocketWidth
        '
        Me.cmbUPocketWidth.Enabled = False
        Me.cmbUPocketWidth.Location = New System.Drawing.Point(65, 193)
        Me.cmbUPocketWidth.Name = "cmbUPocketWidth"
        Me.cmbUPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbUPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUPocketWidth.Size = New System.Drawing.Size(48, 20)
        Me.cmbUPocketWidth.TabIndex = 29
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(13, 16)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(100, 2)
        Me.LabelControl28.TabIndex = 22
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(24, 196)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl34.TabIndex = 30
        Me.LabelControl34.Text = "Width:"
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(10, 129)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl32.TabIndex = 33
        Me.LabelControl32.Text = "Bag Depth:"
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(24, 170)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl33.TabIndex = 31
        Me.LabelControl33.Text = "Height:"
        '
        'cmbPktBag
        '
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(74, 126)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(48, 20)
        Me.cmbPktBag.TabIndex = 32
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(10, 30)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Height:"
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(10, 77)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "Opening:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(10, 103)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl30.TabIndex = 30
        Me.LabelControl30.Text = "Depth:"
        '
        'cmbPktDepth
        '
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(74, 100)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(48, 20)
        Me.cmbPktDepth.TabIndex = 29
        '
        'cmbPktOpen
        '
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(74, 74)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(48, 20)
        Me.cmbPktOpen.TabIndex = 28
        '
        'LabelControl31
        '
        Me.LabelControl31.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl31.Appearance.Options.UseBackColor = True
        Me.LabelControl31.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl31.Location = New System.Drawing.Point(13, 57)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(100, 2)
        Me.LabelControl31.TabIndex = 27
        '
        'cmbLPocketWidth
        '
        Me.cmbLPocketWidth.Location = New System.Drawing.Point(77, 469)
        Me.cmbLPocketWidth.Name = "cmbLPocketWidth"
        Me.cmbLPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketWidth.Size = New System.Drawing.Size(48, 20)
        Me.cmbLPocketWidth.TabIndex = 24
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(13, 472)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl27.TabIndex = 25
        Me.LabelControl27.Text = "Width:"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.cmbPointDepth)
        Me.GroupControl1.Controls.Add(Me.LabelControl74)
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl13)
        Me.GroupControl1.Location = New System.Drawing.Point(266, 332)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(166, 164)
        Me.GroupControl1.TabIndex = 35
        Me.GroupControl1.Text = "Hemline Settings"
        '
        'cmbPointDepth
        '
        Me.cmbPointDepth.Enabled = False
        Me.cmbPointDepth.Location = New System.Drawing.Point(85, 190)
        Me.cmbPointDepth.Name = "cmbPointDepth"
        Me.cmbPointDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPointDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbPointDepth.TabIndex = 97
        '
        'LabelControl74
        '
        Me.LabelControl74.Location = New System.Drawing.Point(7, 191)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl74.TabIndex = 96
        Me.LabelControl74.Text = "Pt/Scallop:"
        '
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
        Me.XtraScrollableControl13.Controls.Add(Me.cmbRuffleWidth)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl13.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(162, 140)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'cmbCuffWidth
        '
        Me.cmbCuffWidth.Enabled = False
        Me.cmbCuffWidth.Location = New System.Drawing.Point(97, 8)
        Me.cmbCuffWidth.Name = "cmbCuffWidth"
        Me.cmbCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCuffWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbCuffWidth.TabIndex = 95
        '
        'LabelControl53
        '
        Me.LabelControl53.Location = New System.Drawing.Point(7, 11)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl53.TabIndex = 94
        Me.LabelControl53.Text = "Cuff Width:"
        '
        'cmbGodetWidth
        '
        Me.cmbGodetWidth.Enabled = False
        Me.cmbGodetWidth.Location = New System.Drawing.Point(97, 111)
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
        Me.cmbGodetHeight.Location = New System.Drawing.Point(97, 85)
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
        Me.cmbRuffleGathers.Location = New System.Drawing.Point(97, 60)
        Me.cmbRuffleGathers.Name = "cmbRuffleGathers"
        Me.cmbRuffleGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleGathers.Size = New System.Drawing.Size(54, 20)
        Me.cmbRuffleGathers.TabIndex = 91
        '
        'LabelControl51
        '
        Me.LabelControl51.Location = New System.Drawing.Point(7, 112)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl51.TabIndex = 90
        Me.LabelControl51.Text = "Godet Width:"
        '
        'LabelControl52
        '
        Me.LabelControl52.Location = New System.Drawing.Point(7, 88)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl52.TabIndex = 89
        Me.LabelControl52.Text = "Godet Height:"
        '
        'LabelControl54
        '
        Me.LabelControl54.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl54.TabIndex = 88
        Me.LabelControl54.Text = "Hemline Gathers:"
        '
        'LabelControl55
        '
        Me.LabelControl55.Location = New System.Drawing.Point(7, 35)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(72, 13)
        Me.LabelControl55.TabIndex = 87
        Me.LabelControl55.Text = "Hemline Width:"
        '
        'cmbRuffleWidth
        '
        Me.cmbRuffleWidth.Enabled = False
        Me.cmbRuffleWidth.Location = New System.Drawing.Point(97, 34)
        Me.cmbRuffleWidth.Name = "cmbRuffleWidth"
        Me.cmbRuffleWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRuffleWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbRuffleWidth.TabIndex = 86
        '
        'GroupControl16
        '
        Me.GroupControl16.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl16.Appearance.Options.UseBackColor = True
        Me.GroupControl16.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl16.AppearanceCaption.Options.UseFont = True
        Me.GroupControl16.Controls.Add(Me.XtraScrollableControl26)
        Me.GroupControl16.Location = New System.Drawing.Point(266, 241)
        Me.GroupControl16.Name = "GroupControl16"
        Me.GroupControl16.Size = New System.Drawing.Size(166, 85)
        Me.GroupControl16.TabIndex = 51
        Me.GroupControl16.Text = "Adjustments"
        '
        'XtraScrollableControl26
        '
        Me.XtraScrollableControl26.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl26.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl26.Controls.Add(Me.cmbBCrotchExt)
        Me.XtraScrollableControl26.Controls.Add(Me.cmbFCrotchExt)
        Me.XtraScrollableControl26.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl26.Controls.Add(Me.LabelControl73)
        Me.XtraScrollableControl26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl26.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl26.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl26.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl26.Name = "XtraScrollableControl26"
        Me.XtraScrollableControl26.Size = New System.Drawing.Size(162, 61)
        Me.XtraScrollableControl26.TabIndex = 0
        '
        'cmbBCrotchExt
        '
        Me.cmbBCrotchExt.Enabled = False
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(97, 35)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(56, 20)
        Me.cmbBCrotchExt.TabIndex = 34
        '
        'cmbFCrotchExt
        '
        Me.cmbFCrotchExt.Enabled = False
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(98, 9)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
        Me.cmbFCrotchExt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFCrotchExt.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFCrotchExt.Size = New System.Drawing.Size(55, 20)
        Me.cmbFCrotchExt.TabIndex = 33
        '
        'LabelControl71
        '
        Me.LabelControl71.Location = New System.Drawing.Point(8, 38)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl71.TabIndex = 28
        Me.LabelControl71.Text = "Back Crotch Ext:"
        '
        'LabelControl73
        '
        Me.LabelControl73.Location = New System.Drawing.Point(8, 13)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl73.TabIndex = 27
        Me.LabelControl73.Text = "Front Crotch Ext:"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl2.Appearance.Options.UseBackColor = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl49)
        Me.GroupControl2.Location = New System.Drawing.Point(266, 15)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(166, 215)
        Me.GroupControl2.TabIndex = 24
        Me.GroupControl2.Text = "Settings"
        '
        'XtraScrollableControl49
        '
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbPantFlare)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl42)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbKneeDepth)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbKneeWidth)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbHemCir)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl99)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbInseamLength)
        Me.XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl49.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(162, 191)
        Me.XtraScrollableControl49.TabIndex = 0
        '
        'cmbHipDepth
        '
        Me.cmbHipDepth.Location = New System.Drawing.Point(99, 71)
        Me.cmbHipDepth.Name = "cmbHipDepth"
        Me.cmbHipDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHipDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHipDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHipDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbHipDepth.TabIndex = 61
        '
        'LabelControl79
        '
        Me.LabelControl79.Location = New System.Drawing.Point(8, 74)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl79.TabIndex = 60
        Me.LabelControl79.Text = "Hip Depth:"
        '
        'cmbPantFlare
        '
        Me.cmbPantFlare.Enabled = False
        Me.cmbPantFlare.Location = New System.Drawing.Point(99, 160)
        Me.cmbPantFlare.Name = "cmbPantFlare"
        Me.cmbPantFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantFlare.Size = New System.Drawing.Size(54, 20)
        Me.cmbPantFlare.TabIndex = 59
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(9, 163)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl42.TabIndex = 58
        Me.LabelControl42.Text = "Flare:"
        '
        'cmbKneeDepth
        '
        Me.cmbKneeDepth.Enabled = False
        Me.cmbKneeDepth.Location = New System.Drawing.Point(99, 131)
        Me.cmbKneeDepth.Name = "cmbKneeDepth"
        Me.cmbKneeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbKneeDepth.TabIndex = 45
        '
        'cmbKneeWidth
        '
        Me.cmbKneeWidth.Enabled = False
        Me.cmbKneeWidth.Location = New System.Drawing.Point(100, 105)
        Me.cmbKneeWidth.Name = "cmbKneeWidth"
        Me.cmbKneeWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbKneeWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbKneeWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbKneeWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbKneeWidth.TabIndex = 44
        '
        'cmbHemCir
        '
        Me.cmbHemCir.Enabled = False
        Me.cmbHemCir.Location = New System.Drawing.Point(99, 39)
        Me.cmbHemCir.Name = "cmbHemCir"
        Me.cmbHemCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHemCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbHemCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbHemCir.Size = New System.Drawing.Size(54, 20)
        Me.cmbHemCir.TabIndex = 43
        '
        'LabelControl96
        '
        Me.LabelControl96.Location = New System.Drawing.Point(10, 134)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl96.TabIndex = 42
        Me.LabelControl96.Text = "Knee Depth"
        '
        'LabelControl98
        '
        Me.LabelControl98.Location = New System.Drawing.Point(10, 108)
        Me.LabelControl98.Name = "LabelControl98"
        Me.LabelControl98.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl98.TabIndex = 41
        Me.LabelControl98.Text = "Knee Width:"
        '
        'LabelControl99
        '
        Me.LabelControl99.Location = New System.Drawing.Point(8, 42)
        Me.LabelControl99.Name = "LabelControl99"
        Me.LabelControl99.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl99.TabIndex = 40
        Me.LabelControl99.Text = "Hem Circum:"
        '
        'LabelControl100
        '
        Me.LabelControl100.Location = New System.Drawing.Point(8, 15)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl100.TabIndex = 39
        Me.LabelControl100.Text = "Inseam Length:"
        '
        'cmbInseamLength
        '
        Me.cmbInseamLength.Enabled = False
        Me.cmbInseamLength.Location = New System.Drawing.Point(99, 12)
        Me.cmbInseamLength.Name = "cmbInseamLength"
        Me.cmbInseamLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbInseamLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbInseamLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbInseamLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbInseamLength.TabIndex = 38
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.GroupControl25)
        Me.tabSettings.Controls.Add(Me.GroupControl6)
        Me.tabSettings.Controls.Add(Me.GroupControl4)
        Me.tabSettings.Controls.Add(Me.GroupControl45)
        Me.tabSettings.Controls.Add(Me.grpCrotchPanel)
        Me.tabSettings.Controls.Add(Me.grpCrotchWidth)
        Me.tabSettings.Controls.Add(Me.grpStretch)
        Me.tabSettings.Controls.Add(Me.picStylePicFront)
        Me.tabSettings.Controls.Add(Me.picStylePicBack)
        Me.tabSettings.Controls.Add(Me.GroupControl44)
        Me.tabSettings.Controls.Add(Me.GroupControl43)
        Me.tabSettings.Controls.Add(Me.GroupControl46)
        Me.tabSettings.Controls.Add(Me.GroupControl42)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(612, 722)
        Me.tabSettings.Text = "Settings"
        '
        'GroupControl25
        '
        Me.GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl25.Appearance.Options.UseBackColor = True
        Me.GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl25.AppearanceCaption.Options.UseFont = True
        Me.GroupControl25.Controls.Add(Me.XtraScrollableControl4)
        Me.GroupControl25.Location = New System.Drawing.Point(364, 32)
        Me.GroupControl25.Name = "GroupControl25"
        Me.GroupControl25.Size = New System.Drawing.Size(209, 120)
        Me.GroupControl25.TabIndex = 315
        Me.GroupControl25.Text = "Neckline Shape"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.seBNeckLeftRight)
        Me.XtraScrollableControl4.Controls.Add(Me.seFNeckLeftRight)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl94)
        Me.XtraScrollableControl4.Controls.Add(Me.btnBNeckReset)
        Me.XtraScrollableControl4.Controls.Add(Me.btnFNeckReset)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl108)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl123)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl124)
        Me.XtraScrollableControl4.Controls.Add(Me.seBNeckUpDown)
        Me.XtraScrollableControl4.Controls.Add(Me.seFNeckUpDown)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(205, 96)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'seBNeckLeftRight
        '
        Me.seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckLeftRight.Location = New System.Drawing.Point(109, 59)
        Me.seBNeckLeftRight.Name = "seBNeckLeftRight"
        Me.seBNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBNeckLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seBNeckLeftRight.TabIndex = 132
        '
        'seFNeckLeftRight
        '
        Me.seFNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckLeftRight.Location = New System.Drawing.Point(109, 31)
        Me.seFNeckLeftRight.Name = "seFNeckLeftRight"
        Me.seFNeckLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFNeckLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFNeckLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seFNeckLeftRight.TabIndex = 132
        '
        'LabelControl94
        '
        Me.LabelControl94.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl94.Appearance.Options.UseFont = True
        Me.LabelControl94.Location = New System.Drawing.Point(112, 11)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl94.TabIndex = 31
        Me.LabelControl94.Text = "Left/Right"
        '
        'btnBNeckReset
        '
        Me.btnBNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBNeckReset.Appearance.Options.UseBackColor = True
        Me.btnBNeckReset.Appearance.Options.UseFont = True
        Me.btnBNeckReset.AutoSize = True
        Me.btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBNeckReset.Location = New System.Drawing.Point(177, 57)
        Me.btnBNeckReset.Name = "btnBNeckReset"
        Me.btnBNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBNeckReset.TabIndex = 47
        '
        'btnFNeckReset
        '
        Me.btnFNeckReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFNeckReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFNeckReset.Appearance.Options.UseBackColor = True
        Me.btnFNeckReset.Appearance.Options.UseFont = True
        Me.btnFNeckReset.AutoSize = True
        Me.btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFNeckReset.Location = New System.Drawing.Point(177, 29)
        Me.btnFNeckReset.Name = "btnFNeckReset"
        Me.btnFNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFNeckReset.TabIndex = 47
        '
        'LabelControl108
        '
        Me.LabelControl108.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl108.Appearance.Options.UseFont = True
        Me.LabelControl108.Location = New System.Drawing.Point(48, 11)
        Me.LabelControl108.Name = "LabelControl108"
        Me.LabelControl108.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl108.TabIndex = 31
        Me.LabelControl108.Text = "Up/Down"
        '
        'LabelControl123
        '
        Me.LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl123.Appearance.Options.UseFont = True
        Me.LabelControl123.Location = New System.Drawing.Point(7, 36)
        Me.LabelControl123.Name = "LabelControl123"
        Me.LabelControl123.Size = New System.Drawing.Size(34, 13)
        Me.LabelControl123.TabIndex = 31
        Me.LabelControl123.Text = "Front:"
        '
        'LabelControl124
        '
        Me.LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl124.Appearance.Options.UseFont = True
        Me.LabelControl124.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl124.Name = "LabelControl124"
        Me.LabelControl124.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl124.TabIndex = 30
        Me.LabelControl124.Text = "Back:"
        '
        'seBNeckUpDown
        '
        Me.seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckUpDown.Location = New System.Drawing.Point(48, 59)
        Me.seBNeckUpDown.Name = "seBNeckUpDown"
        Me.seBNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBNeckUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seBNeckUpDown.TabIndex = 132
        '
        'seFNeckUpDown
        '
        Me.seFNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFNeckUpDown.Location = New System.Drawing.Point(48, 31)
        Me.seFNeckUpDown.MenuManager = Me.barTools
        Me.seFNeckUpDown.Name = "seFNeckUpDown"
        Me.seFNeckUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFNeckUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFNeckUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFNeckUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFNeckUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seFNeckUpDown.TabIndex = 132
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("View", New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")), New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbEase, Me.tbView, Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbGuideSheet, Me.tbSloper, Me.tbSave, Me.tbPrint, Me.tbHelp, Me.tbCalc})
        Me.barTools.MaxItemId = 28
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        '
    End Sub

End Class
