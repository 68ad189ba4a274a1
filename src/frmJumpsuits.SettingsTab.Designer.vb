Imports cyneRia.Utilities
Imports cyneRia.Entities
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports CADEngineCameo.NET
Imports System.IO.Path
Imports DevExpress.XtraRichEdit.Client
Imports DevExpress.XtraRichEdit.Fields
Imports DevExpress.XtraPrinting.Native
Imports FocusedTextBox

Partial Public Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJumpsuits))
        Me.grpPic.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPic.AppearanceCaption.Options.UseFont = True
        Me.grpPic.Controls.Add(Me.picFront)
        Me.grpPic.Location = New System.Drawing.Point(9, 13)
        Me.grpPic.Name = "grpPic"
        Me.grpPic.Size = New System.Drawing.Size(256, 364)
        Me.grpPic.TabIndex = 133
        Me.grpPic.Text = "Style"
        '
        'picFront
        '
        Me.picFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(2, 23)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(252, 339)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 125
        Me.picFront.TabStop = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.tvStyleOptions)
        Me.GroupControl1.Location = New System.Drawing.Point(277, 13)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(245, 364)
        Me.GroupControl1.TabIndex = 135
        Me.GroupControl1.Text = "Style Options"
        '
        'tvStyleOptions
        '
        Me.tvStyleOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvStyleOptions.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvStyleOptions.ImageIndex = 0
        Me.tvStyleOptions.ImageList = Me.ImageList1
        Me.tvStyleOptions.Location = New System.Drawing.Point(2, 23)
        Me.tvStyleOptions.Name = "tvStyleOptions"
        Me.tvStyleOptions.SelectedImageIndex = 0
        Me.tvStyleOptions.ShowPlusMinus = False
        Me.tvStyleOptions.Size = New System.Drawing.Size(241, 339)
        Me.tvStyleOptions.TabIndex = 329
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "b14.png")
        Me.ImageList1.Images.SetKeyName(1, "b11.png")
        Me.ImageList1.Images.SetKeyName(2, "b4.png")
        Me.ImageList1.Images.SetKeyName(3, "b6.png")
        Me.ImageList1.Images.SetKeyName(4, "b12.png")
        Me.ImageList1.Images.SetKeyName(5, "b13.png")
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.txtStyleDescription)
        Me.GroupControl10.Location = New System.Drawing.Point(9, 614)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(513, 84)
        Me.GroupControl10.TabIndex = 134
        Me.GroupControl10.Text = "Style Description"
        '
        'txtStyleDescription
        '
        Me.txtStyleDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStyleDescription.Location = New System.Drawing.Point(2, 23)
        Me.txtStyleDescription.Multiline = True
        Me.txtStyleDescription.Name = "txtStyleDescription"
        Me.txtStyleDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStyleDescription.Size = New System.Drawing.Size(509, 59)
        Me.txtStyleDescription.TabIndex = 2
        '
        'tabSettings
        '
        Me.tabSettings.Controls.Add(Me.LabelControl18)
        Me.tabSettings.Controls.Add(Me.cmbLPocketHeight)
        Me.tabSettings.Controls.Add(Me.cmbLPocketWidth)
        Me.tabSettings.Controls.Add(Me.LabelControl25)
        Me.tabSettings.Controls.Add(Me.grpYokes)
        Me.tabSettings.Controls.Add(Me.grpBodices)
        Me.tabSettings.Controls.Add(Me.grpShoulders)
        Me.tabSettings.Controls.Add(Me.grpStretch)
        Me.tabSettings.Controls.Add(Me.grpPockets)
        Me.tabSettings.Controls.Add(Me.grpDartLengths)
        Me.tabSettings.Controls.Add(Me.grpSideseam)
        Me.tabSettings.Controls.Add(Me.GroupControl44)
        Me.tabSettings.Controls.Add(Me.GroupControl43)
        Me.tabSettings.Controls.Add(Me.grpDartPosition)
        Me.tabSettings.Controls.Add(Me.GroupControl46)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(556, 707)
        Me.tabSettings.Text = "Settings"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(32, 599)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl18.TabIndex = 301
        Me.LabelControl18.Text = "Width:"
        Me.LabelControl18.Visible = False
        '
        'cmbLPocketHeight
        '
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(79, 567)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(56, 20)
        Me.cmbLPocketHeight.TabIndex = 298
        Me.cmbLPocketHeight.Visible = False
        '
        'cmbLPocketWidth
        '
        Me.cmbLPocketWidth.Location = New System.Drawing.Point(79, 596)
        Me.cmbLPocketWidth.Name = "cmbLPocketWidth"
        Me.cmbLPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketWidth.Size = New System.Drawing.Size(58, 20)
        Me.cmbLPocketWidth.TabIndex = 299
        Me.cmbLPocketWidth.Visible = False
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(32, 570)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl25.TabIndex = 300
        Me.LabelControl25.Text = "Height:"
        Me.LabelControl25.Visible = False
        '
        'grpYokes
        '
        Me.grpYokes.Appearance.BackColor = System.Drawing.Color.White
        Me.grpYokes.Appearance.Options.UseBackColor = True
        Me.grpYokes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYokes.AppearanceCaption.Options.UseFont = True
        Me.grpYokes.Controls.Add(Me.XtraScrollableControl46)
        Me.grpYokes.Location = New System.Drawing.Point(359, 436)
        Me.grpYokes.Name = "grpYokes"
        Me.grpYokes.Size = New System.Drawing.Size(158, 87)
        Me.grpYokes.TabIndex = 297
        Me.grpYokes.Text = "Yoke Depth"
        Me.grpYokes.Visible = False
        '
        'XtraScrollableControl46
        '
        Me.XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl46.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl46.Controls.Add(Me.cmbBYokeDepth)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl56)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbFYokeDepth)
        Me.XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl46.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl46.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl46.Name = "XtraScrollableControl46"
        Me.XtraScrollableControl46.Size = New System.Drawing.Size(154, 62)
        Me.XtraScrollableControl46.TabIndex = 0
        '
        'cmbBYokeDepth
        '
        Me.cmbBYokeDepth.Location = New System.Drawing.Point(94, 32)
        Me.cmbBYokeDepth.Name = "cmbBYokeDepth"
        Me.cmbBYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBYokeDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbBYokeDepth.TabIndex = 30
        '
        'LabelControl44
        '
        Me.LabelControl44.Location = New System.Drawing.Point(7, 35)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl44.TabIndex = 24
        Me.LabelControl44.Text = "Back Yoke:"
        '
        'LabelControl56
        '
        Me.LabelControl56.Location = New System.Drawing.Point(7, 9)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl56.TabIndex = 23
        Me.LabelControl56.Text = "Front Yoke:"
        '
        'cmbFYokeDepth
        '
        Me.cmbFYokeDepth.Location = New System.Drawing.Point(94, 6)
        Me.cmbFYokeDepth.Name = "cmbFYokeDepth"
        Me.cmbFYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFYokeDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbFYokeDepth.TabIndex = 22
        '
        'grpBodices
        '
        Me.grpBodices.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBodices.Appearance.Options.UseBackColor = True
        Me.grpBodices.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBodices.AppearanceCaption.Options.UseFont = True
        Me.grpBodices.Controls.Add(Me.XtraScrollableControl4)
        Me.grpBodices.Location = New System.Drawing.Point(359, 331)
        Me.grpBodices.Name = "grpBodices"
        Me.grpBodices.Size = New System.Drawing.Size(158, 99)
        Me.grpBodices.TabIndex = 296
        Me.grpBodices.Text = "Bodice Settings"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.cmbBlousing)
        Me.XtraScrollableControl4.Controls.Add(Me.lblRaise)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl93)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbRaiseWaist)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl4.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(154, 74)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'cmbBlousing
        '
        Me.cmbBlousing.Enabled = False
        Me.cmbBlousing.Location = New System.Drawing.Point(89, 11)
        Me.cmbBlousing.Name = "cmbBlousing"
        Me.cmbBlousing.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBlousing.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBlousing.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBlousing.Size = New System.Drawing.Size(54, 20)
        Me.cmbBlousing.TabIndex = 45
        '
        'lblRaise
        '
        Me.lblRaise.Location = New System.Drawing.Point(10, 43)
        Me.lblRaise.Name = "lblRaise"
        Me.lblRaise.Size = New System.Drawing.Size(60, 13)
        Me.lblRaise.TabIndex = 42
        Me.lblRaise.Text = "Raise Waist:"
        '
        'LabelControl93
        '
        Me.LabelControl93.Location = New System.Drawing.Point(11, 17)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl93.TabIndex = 43
        Me.LabelControl93.Text = "Blousing:"
        '
        'cmbRaiseWaist
        '
        Me.cmbRaiseWaist.Enabled = False
        Me.cmbRaiseWaist.Location = New System.Drawing.Point(89, 37)
        Me.cmbRaiseWaist.Name = "cmbRaiseWaist"
        Me.cmbRaiseWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRaiseWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRaiseWaist.Size = New System.Drawing.Size(54, 20)
        Me.cmbRaiseWaist.TabIndex = 44
        '
        'grpShoulders
        '
        Me.grpShoulders.Appearance.BackColor = System.Drawing.Color.White
        Me.grpShoulders.Appearance.Options.UseBackColor = True
        Me.grpShoulders.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpShoulders.AppearanceCaption.Options.UseFont = True
        Me.grpShoulders.Controls.Add(Me.XtraScrollableControl3)
        Me.grpShoulders.Location = New System.Drawing.Point(183, 362)
        Me.grpShoulders.Name = "grpShoulders"
        Me.grpShoulders.Size = New System.Drawing.Size(170, 121)
        Me.grpShoulders.TabIndex = 295
        Me.grpShoulders.Text = "Shoulder Settings"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.cmbShoulderPoint)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl80)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbShoulderLength)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbShoulderHeight)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl86)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl3.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(166, 96)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'cmbShoulderPoint
        '
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(101, 38)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(52, 20)
        Me.cmbShoulderPoint.TabIndex = 138
        '
        'LabelControl80
        '
        Me.LabelControl80.Location = New System.Drawing.Point(9, 67)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl80.TabIndex = 27
        Me.LabelControl80.Text = "Shoulder Length:"
        '
        'cmbShoulderLength
        '
        Me.cmbShoulderLength.Location = New System.Drawing.Point(101, 64)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbShoulderLength.TabIndex = 33
        '
        'LabelControl87
        '
        Me.LabelControl87.Location = New System.Drawing.Point(9, 15)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl87.TabIndex = 135
        Me.LabelControl87.Text = "Shoulder Height:"
        '
        'cmbShoulderHeight
        '
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(101, 12)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(52, 20)
        Me.cmbShoulderHeight.TabIndex = 136
        '
        'LabelControl86
        '
        Me.LabelControl86.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl86.TabIndex = 137
        Me.LabelControl86.Text = "Shoulder Point:"
        '
        'grpStretch
        '
        Me.grpStretch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpStretch.Appearance.Options.UseBackColor = True
        Me.grpStretch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStretch.AppearanceCaption.Options.UseFont = True
        Me.grpStretch.Controls.Add(Me.XtraScrollableControl2)
        Me.grpStretch.Location = New System.Drawing.Point(183, 492)
        Me.grpStretch.Name = "grpStretch"
        Me.grpStretch.Size = New System.Drawing.Size(170, 80)
        Me.grpStretch.TabIndex = 294
        Me.grpStretch.Text = "Stretch Type"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl2.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(166, 55)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'cmbStretch
        '
        Me.cmbStretch.Location = New System.Drawing.Point(10, 17)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(134, 20)
        Me.cmbStretch.TabIndex = 34
        '
        'grpPockets
        '
        Me.grpPockets.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPockets.Appearance.Options.UseBackColor = True
        Me.grpPockets.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPockets.AppearanceCaption.Options.UseFont = True
        Me.grpPockets.Controls.Add(Me.XtraScrollableControl33)
        Me.grpPockets.Location = New System.Drawing.Point(8, 355)
        Me.grpPockets.Name = "grpPockets"
        Me.grpPockets.Size = New System.Drawing.Size(168, 195)
        Me.grpPockets.TabIndex = 17
        Me.grpPockets.Text = "Pockets"
        '
        'XtraScrollableControl33
        '
        Me.XtraScrollableControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl33.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl32)
        Me.XtraScrollableControl33.Controls.Add(Me.cmbPktBag)
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl29)
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl30)
        Me.XtraScrollableControl33.Controls.Add(Me.cmbPktDepth)
        Me.XtraScrollableControl33.Controls.Add(Me.cmbPktOpen)
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl33)
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl17)
        Me.XtraScrollableControl33.Controls.Add(Me.LabelControl34)
        Me.XtraScrollableControl33.Controls.Add(Me.cmbUPocketWidth)
        Me.XtraScrollableControl33.Controls.Add(Me.cmbUPocketHeight)
        Me.XtraScrollableControl33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl33.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl33.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl33.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl33.Name = "XtraScrollableControl33"
        Me.XtraScrollableControl33.Size = New System.Drawing.Size(164, 170)
        Me.XtraScrollableControl33.TabIndex = 0
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(9, 139)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl32.TabIndex = 39
        Me.LabelControl32.Text = "Bag Depth:"
        '
        'cmbPktBag
        '
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(100, 134)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(48, 20)
        Me.cmbPktBag.TabIndex = 38
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(9, 87)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl29.TabIndex = 37
        Me.LabelControl29.Text = "Opening:"
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(9, 113)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl30.TabIndex = 36
        Me.LabelControl30.Text = "Depth:"
        '
        'cmbPktDepth
        '
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(100, 108)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(48, 20)
        Me.cmbPktDepth.TabIndex = 35
        '
        'cmbPktOpen
        '
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(100, 82)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(48, 20)
        Me.cmbPktOpen.TabIndex = 34
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(11, 12)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl33.TabIndex = 31
        Me.LabelControl33.Text = "Height:"
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl17.Appearance.Options.UseBackColor = True
        Me.LabelControl17.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl17.Location = New System.Drawing.Point(22, 69)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl17.TabIndex = 110
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(11, 38)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl34.TabIndex = 30
        Me.LabelControl34.Text = "Width:"
        '
        'cmbUPocketWidth
        '
        Me.cmbUPocketWidth.Enabled = False
        Me.cmbUPocketWidth.Location = New System.Drawing.Point(100, 35)
        Me.cmbUPocketWidth.Name = "cmbUPocketWidth"
        Me.cmbUPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbUPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUPocketWidth.Size = New System.Drawing.Size(52, 20)
        Me.cmbUPocketWidth.TabIndex = 29
        '
        'cmbUPocketHeight
        '
        Me.cmbUPocketHeight.Enabled = False
        Me.cmbUPocketHeight.Location = New System.Drawing.Point(100, 9)
        Me.cmbUPocketHeight.Name = "cmbUPocketHeight"
        Me.cmbUPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbUPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbUPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbUPocketHeight.Size = New System.Drawing.Size(52, 20)
        Me.cmbUPocketHeight.TabIndex = 28
        '
        'grpDartLengths
        '
        Me.grpDartLengths.Appearance.BackColor = System.Drawing.Color.White
        Me.grpDartLengths.Appearance.Options.UseBackColor = True
        Me.grpDartLengths.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDartLengths.AppearanceCaption.Options.UseFont = True
        Me.grpDartLengths.Controls.Add(Me.XtraScrollableControl35)
        Me.grpDartLengths.Location = New System.Drawing.Point(359, 11)
        Me.grpDartLengths.Name = "grpDartLengths"
        Me.grpDartLengths.Size = New System.Drawing.Size(158, 140)
        Me.grpDartLengths.TabIndex = 12
        Me.grpDartLengths.Text = "Dart Lengths"
        '
        'XtraScrollableControl35
        '
        Me.XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl35.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBLDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBUDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbFLDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl45)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl46)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl47)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl48)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbFUDartLength)
        Me.XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl35.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl35.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl35.Name = "XtraScrollableControl35"
        Me.XtraScrollableControl35.Size = New System.Drawing.Size(154, 115)
        Me.XtraScrollableControl35.TabIndex = 0
        '
        'cmbBLDartLength
        '
        Me.cmbBLDartLength.Location = New System.Drawing.Point(89, 87)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBLDartLength.Size = New System.Drawing.Size(52, 20)
        Me.cmbBLDartLength.TabIndex = 32
        '
        'cmbBUDartLength
        '
        Me.cmbBUDartLength.Location = New System.Drawing.Point(89, 61)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBUDartLength.Size = New System.Drawing.Size(52, 20)
        Me.cmbBUDartLength.TabIndex = 31
        '
        'cmbFLDartLength
        '
        Me.cmbFLDartLength.Location = New System.Drawing.Point(89, 36)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFLDartLength.Size = New System.Drawing.Size(52, 20)
        Me.cmbFLDartLength.TabIndex = 30
        '
        'LabelControl45
        '
        Me.LabelControl45.Location = New System.Drawing.Point(11, 90)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl45.TabIndex = 26
        Me.LabelControl45.Text = "Lower Back:"
        '
        'LabelControl46
        '
        Me.LabelControl46.Location = New System.Drawing.Point(11, 64)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl46.TabIndex = 25
        Me.LabelControl46.Text = "Upper Back:"
        '
        'LabelControl47
        '
        Me.LabelControl47.Location = New System.Drawing.Point(10, 39)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl47.TabIndex = 24
        Me.LabelControl47.Text = "Lower Front:"
        '
        'LabelControl48
        '
        Me.LabelControl48.Location = New System.Drawing.Point(10, 13)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl48.TabIndex = 23
        Me.LabelControl48.Text = "Upper Front:"
        '
        'cmbFUDartLength
        '
        Me.cmbFUDartLength.Location = New System.Drawing.Point(89, 10)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFUDartLength.Size = New System.Drawing.Size(52, 20)
        Me.cmbFUDartLength.TabIndex = 22
        '
        'grpSideseam
        '
        Me.grpSideseam.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSideseam.Appearance.Options.UseBackColor = True
        Me.grpSideseam.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSideseam.AppearanceCaption.Options.UseFont = True
        Me.grpSideseam.Controls.Add(Me.XtraScrollableControl44)
        Me.grpSideseam.Location = New System.Drawing.Point(8, 236)
        Me.grpSideseam.Name = "grpSideseam"
        Me.grpSideseam.Size = New System.Drawing.Size(168, 113)
        Me.grpSideseam.TabIndex = 11
        Me.grpSideseam.Text = "Sideseam Placement"
        '
        'XtraScrollableControl44
        '
        Me.XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl44.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl44.Controls.Add(Me.cmbSideHipPoint)
        Me.XtraScrollableControl44.Controls.Add(Me.cmbSideWaistPoint)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl75)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl76)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl77)
        Me.XtraScrollableControl44.Controls.Add(Me.cmbSideArmPoint)
        Me.XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl44.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl44.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl44.Name = "XtraScrollableControl44"
        Me.XtraScrollableControl44.Size = New System.Drawing.Size(164, 88)
        Me.XtraScrollableControl44.TabIndex = 0
        '
        'cmbSideHipPoint
        '
        Me.cmbSideHipPoint.Location = New System.Drawing.Point(100, 60)
        Me.cmbSideHipPoint.Name = "cmbSideHipPoint"
        Me.cmbSideHipPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideHipPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideHipPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideHipPoint.Size = New System.Drawing.Size(54, 20)
        Me.cmbSideHipPoint.TabIndex = 31
        '
        'cmbSideWaistPoint
        '
        Me.cmbSideWaistPoint.Location = New System.Drawing.Point(100, 35)
        Me.cmbSideWaistPoint.Name = "cmbSideWaistPoint"
        Me.cmbSideWaistPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideWaistPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideWaistPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideWaistPoint.Size = New System.Drawing.Size(54, 20)
        Me.cmbSideWaistPoint.TabIndex = 30
        '
        'LabelControl75
        '
        Me.LabelControl75.Location = New System.Drawing.Point(8, 63)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl75.TabIndex = 25
        Me.LabelControl75.Text = "Side/Hip Point:"
        '
        'LabelControl76
        '
        Me.LabelControl76.Location = New System.Drawing.Point(7, 38)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl76.TabIndex = 24
        Me.LabelControl76.Text = "Side/Waist Point:"
        '
        'LabelControl77
        '
        Me.LabelControl77.Location = New System.Drawing.Point(7, 12)
        Me.LabelControl77.Name = "LabelControl77"
        Me.LabelControl77.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl77.TabIndex = 23
        Me.LabelControl77.Text = "Side/Arm Point:"
        '
        'cmbSideArmPoint
        '
        Me.cmbSideArmPoint.Location = New System.Drawing.Point(100, 9)
        Me.cmbSideArmPoint.Name = "cmbSideArmPoint"
        Me.cmbSideArmPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSideArmPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSideArmPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSideArmPoint.Size = New System.Drawing.Size(54, 20)
        Me.cmbSideArmPoint.TabIndex = 22
        '
        'GroupControl44
        '
        Me.GroupControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl44.Appearance.Options.UseBackColor = True
        Me.GroupControl44.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl44.AppearanceCaption.Options.UseFont = True
        Me.GroupControl44.Controls.Add(Me.XtraScrollableControl43)
        Me.GroupControl44.Location = New System.Drawing.Point(9, 87)
        Me.GroupControl44.Name = "GroupControl44"
        Me.GroupControl44.Size = New System.Drawing.Size(168, 143)
        Me.GroupControl44.TabIndex = 13
        Me.GroupControl44.Text = "Ease Settings"
        '
        'XtraScrollableControl43
        '
        Me.XtraScrollableControl43.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl43.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl43.Controls.Add(Me.cmbCrotchEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl63)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbHipEase)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbWaistEase)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl68)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl69)
        Me.XtraScrollableControl43.Controls.Add(Me.LabelControl70)
        Me.XtraScrollableControl43.Controls.Add(Me.cmbChestEase)
        Me.XtraScrollableControl43.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl43.Location = New System.Drawing.Point(2, 23)
        Me.XtraScrollableControl43.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl43.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl43.Name = "XtraScrollableControl43"
        Me.XtraScrollableControl43.Size = New System.Drawing.Size(164, 118)
        Me.XtraScrollableControl43.TabIndex = 0
        '
        'cmbCrotchEase
        '
        Me.cmbCrotchEase.Location = New System.Drawing.Point(100, 85)
        Me.cmbCrotchEase.Name = "cmbCrotchEase"
        Me.cmbCrotchEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchEase.Size = New System.Drawing.Size(54, 20)
        Me.cmbCrotchEase.TabIndex = 299
        '
        'LabelControl63
        '
        Me.LabelControl63.Location = New System.Drawing.Point(8, 88)
        Me.LabelControl63.Name = "LabelControl63"
    End Sub

End Class
