Partial Class frmActivewear
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmActivewear))
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 125
        Me.picFront.TabStop = False
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.tvStyleOptions)
        Me.GroupControl5.Location = New System.Drawing.Point(280, 18)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(245, 364)
        Me.GroupControl5.TabIndex = 138
        Me.GroupControl5.Text = "Style Options"
        '
        'tvStyleOptions
        '
        Me.tvStyleOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvStyleOptions.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvStyleOptions.ImageIndex = 0
        Me.tvStyleOptions.ImageList = Me.ImageList1
        Me.tvStyleOptions.Location = New System.Drawing.Point(2, 22)
        Me.tvStyleOptions.Name = "tvStyleOptions"
        Me.tvStyleOptions.SelectedImageIndex = 0
        Me.tvStyleOptions.ShowPlusMinus = False
        Me.tvStyleOptions.Size = New System.Drawing.Size(241, 340)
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
        Me.GroupControl10.Location = New System.Drawing.Point(12, 621)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(511, 84)
        Me.GroupControl10.TabIndex = 137
        Me.GroupControl10.Text = "Style Description"
        '
        'txtStyleDescription
        '
        Me.txtStyleDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStyleDescription.Location = New System.Drawing.Point(2, 22)
        Me.txtStyleDescription.Multiline = True
        Me.txtStyleDescription.Name = "txtStyleDescription"
        Me.txtStyleDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStyleDescription.Size = New System.Drawing.Size(507, 60)
        Me.txtStyleDescription.TabIndex = 2
        '
        'tabDarts
        '
        Me.tabDarts.Controls.Add(Me.GroupControl3)
        Me.tabDarts.Controls.Add(Me.GroupControl37)
        Me.tabDarts.Controls.Add(Me.GroupControl36)
        Me.tabDarts.Name = "tabDarts"
        Me.tabDarts.Size = New System.Drawing.Size(612, 722)
        Me.tabDarts.Text = "Styleline"
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.Appearance.Options.UseFont = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl20)
        Me.GroupControl3.Location = New System.Drawing.Point(156, 269)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(158, 63)
        Me.GroupControl3.TabIndex = 136
        Me.GroupControl3.Text = "Dart Override"
        '
        'XtraScrollableControl20
        '
        Me.XtraScrollableControl20.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl20.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl20.Controls.Add(Me.cmbDartOverride)
        Me.XtraScrollableControl20.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl20.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl20.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl20.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl20.Name = "XtraScrollableControl20"
        Me.XtraScrollableControl20.Size = New System.Drawing.Size(154, 39)
        Me.XtraScrollableControl20.TabIndex = 0
        '
        'cmbDartOverride
        '
        Me.cmbDartOverride.Enabled = False
        Me.cmbDartOverride.Location = New System.Drawing.Point(91, 10)
        Me.cmbDartOverride.Name = "cmbDartOverride"
        Me.cmbDartOverride.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDartOverride.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbDartOverride.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbDartOverride.Size = New System.Drawing.Size(54, 20)
        Me.cmbDartOverride.TabIndex = 45
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(12, 13)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl15.TabIndex = 44
        Me.LabelControl15.Text = "Dart Override:"
        '
        'GroupControl37
        '
        Me.GroupControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl37.Appearance.Options.UseBackColor = True
        Me.GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl37.AppearanceCaption.Options.UseFont = True
        Me.GroupControl37.Controls.Add(Me.XtraScrollableControl36)
        Me.GroupControl37.Location = New System.Drawing.Point(155, 173)
        Me.GroupControl37.Name = "GroupControl37"
        Me.GroupControl37.Size = New System.Drawing.Size(159, 90)
        Me.GroupControl37.TabIndex = 138
        Me.GroupControl37.Text = "Dart Position"
        '
        'XtraScrollableControl36
        '
        Me.XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl36.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl36.Controls.Add(Me.cmbBTorsoDartPos)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl16)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbShoulderDartPos)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl17)
        Me.XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl36.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl36.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl36.Name = "XtraScrollableControl36"
        Me.XtraScrollableControl36.Size = New System.Drawing.Size(155, 66)
        Me.XtraScrollableControl36.TabIndex = 0
        '
        'cmbBTorsoDartPos
        '
        Me.cmbBTorsoDartPos.Enabled = False
        Me.cmbBTorsoDartPos.Location = New System.Drawing.Point(84, 35)
        Me.cmbBTorsoDartPos.Name = "cmbBTorsoDartPos"
        Me.cmbBTorsoDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBTorsoDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBTorsoDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBTorsoDartPos.Size = New System.Drawing.Size(54, 20)
        Me.cmbBTorsoDartPos.TabIndex = 42
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(5, 38)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl16.TabIndex = 41
        Me.LabelControl16.Text = "1st Back Dart"
        '
        'cmbShoulderDartPos
        '
        Me.cmbShoulderDartPos.Enabled = False
        Me.cmbShoulderDartPos.Location = New System.Drawing.Point(84, 9)
        Me.cmbShoulderDartPos.Name = "cmbShoulderDartPos"
        Me.cmbShoulderDartPos.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderDartPos.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderDartPos.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderDartPos.Size = New System.Drawing.Size(54, 20)
        Me.cmbShoulderDartPos.TabIndex = 40
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(5, 13)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl17.TabIndex = 39
        Me.LabelControl17.Text = "Shoulder Dart:"
        '
        'GroupControl36
        '
        Me.GroupControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl36.Appearance.Options.UseBackColor = True
        Me.GroupControl36.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl36.AppearanceCaption.Options.UseFont = True
        Me.GroupControl36.Controls.Add(Me.XtraScrollableControl35)
        Me.GroupControl36.Location = New System.Drawing.Point(155, 26)
        Me.GroupControl36.Name = "GroupControl36"
        Me.GroupControl36.Size = New System.Drawing.Size(159, 143)
        Me.GroupControl36.TabIndex = 137
        Me.GroupControl36.Text = "Dart Lengths"
        '
        'XtraScrollableControl35
        '
        Me.XtraScrollableControl35.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl35.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBLDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbBUDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbFLDartLength)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl19)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl20)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl47)
        Me.XtraScrollableControl35.Controls.Add(Me.LabelControl48)
        Me.XtraScrollableControl35.Controls.Add(Me.cmbFUDartLength)
        Me.XtraScrollableControl35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl35.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl35.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl35.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl35.Name = "XtraScrollableControl35"
        Me.XtraScrollableControl35.Size = New System.Drawing.Size(155, 119)
        Me.XtraScrollableControl35.TabIndex = 0
        '
        'cmbBLDartLength
        '
        Me.cmbBLDartLength.Enabled = False
        Me.cmbBLDartLength.Location = New System.Drawing.Point(84, 88)
        Me.cmbBLDartLength.Name = "cmbBLDartLength"
        Me.cmbBLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBLDartLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbBLDartLength.TabIndex = 32
        '
        'cmbBUDartLength
        '
        Me.cmbBUDartLength.Enabled = False
        Me.cmbBUDartLength.Location = New System.Drawing.Point(84, 62)
        Me.cmbBUDartLength.Name = "cmbBUDartLength"
        Me.cmbBUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBUDartLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbBUDartLength.TabIndex = 31
        '
        'cmbFLDartLength
        '
        Me.cmbFLDartLength.Enabled = False
        Me.cmbFLDartLength.Location = New System.Drawing.Point(84, 37)
        Me.cmbFLDartLength.Name = "cmbFLDartLength"
        Me.cmbFLDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFLDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFLDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFLDartLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbFLDartLength.TabIndex = 30
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl19.TabIndex = 26
        Me.LabelControl19.Text = "Lower Back:"
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(8, 65)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl20.TabIndex = 25
        Me.LabelControl20.Text = "Upper Back:"
        '
        'LabelControl47
        '
        Me.LabelControl47.Location = New System.Drawing.Point(7, 40)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl47.TabIndex = 24
        Me.LabelControl47.Text = "Lower Front:"
        '
        'LabelControl48
        '
        Me.LabelControl48.Location = New System.Drawing.Point(7, 14)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl48.TabIndex = 23
        Me.LabelControl48.Text = "Upper Front:"
        '
        'cmbFUDartLength
        '
        Me.cmbFUDartLength.Enabled = False
        Me.cmbFUDartLength.Location = New System.Drawing.Point(84, 11)
        Me.cmbFUDartLength.Name = "cmbFUDartLength"
        Me.cmbFUDartLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFUDartLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFUDartLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFUDartLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbFUDartLength.TabIndex = 22
        '
        'tabSleeve
        '
        Me.tabSleeve.Controls.Add(Me.grpSlvCuff)
        Me.tabSleeve.Controls.Add(Me.grpSlvCap)
        Me.tabSleeve.Controls.Add(Me.grpSlvSettings)
        Me.tabSleeve.Name = "tabSleeve"
        Me.tabSleeve.Size = New System.Drawing.Size(612, 722)
        Me.tabSleeve.Text = "Sleeve"
        '
        'grpSlvCuff
        '
        Me.grpSlvCuff.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvCuff.Appearance.Options.UseBackColor = True
        Me.grpSlvCuff.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvCuff.AppearanceCaption.Options.UseFont = True
        Me.grpSlvCuff.Controls.Add(Me.XtraScrollableControl17)
        Me.grpSlvCuff.Location = New System.Drawing.Point(257, 11)
        Me.grpSlvCuff.Name = "grpSlvCuff"
        Me.grpSlvCuff.Size = New System.Drawing.Size(101, 143)
        Me.grpSlvCuff.TabIndex = 12
        Me.grpSlvCuff.Text = "Cuffs"
        '
        'XtraScrollableControl17
        '
        Me.XtraScrollableControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl17.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl17.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl17.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl17.Controls.Add(Me.cmbSleeveCuffWidth)
        Me.XtraScrollableControl17.Controls.Add(Me.cmbSleeveCuffLength)
        Me.XtraScrollableControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl17.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl17.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl17.Name = "XtraScrollableControl17"
        Me.XtraScrollableControl17.Size = New System.Drawing.Size(97, 119)
        Me.XtraScrollableControl17.TabIndex = 0
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(19, 14)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl3.TabIndex = 21
        Me.LabelControl3.Text = "Cuff Length:"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(21, 62)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl2.TabIndex = 20
        Me.LabelControl2.Text = "Cuff Width:"
        '
        'cmbSleeveCuffWidth
        '
        Me.cmbSleeveCuffWidth.Enabled = False
        Me.cmbSleeveCuffWidth.Location = New System.Drawing.Point(19, 82)
        Me.cmbSleeveCuffWidth.Name = "cmbSleeveCuffWidth"
        Me.cmbSleeveCuffWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffWidth.Size = New System.Drawing.Size(67, 20)
        Me.cmbSleeveCuffWidth.TabIndex = 19
        '
        'cmbSleeveCuffLength
        '
        Me.cmbSleeveCuffLength.Enabled = False
        Me.cmbSleeveCuffLength.Location = New System.Drawing.Point(17, 33)
        Me.cmbSleeveCuffLength.Name = "cmbSleeveCuffLength"
        Me.cmbSleeveCuffLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCuffLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCuffLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCuffLength.Size = New System.Drawing.Size(67, 20)
        Me.cmbSleeveCuffLength.TabIndex = 18
        '
        'grpSlvCap
        '
        Me.grpSlvCap.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvCap.Appearance.Options.UseBackColor = True
        Me.grpSlvCap.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvCap.AppearanceCaption.Options.UseFont = True
        Me.grpSlvCap.Controls.Add(Me.XtraScrollableControl25)
        Me.grpSlvCap.Location = New System.Drawing.Point(365, 234)
        Me.grpSlvCap.Name = "grpSlvCap"
        Me.grpSlvCap.Size = New System.Drawing.Size(150, 150)
        Me.grpSlvCap.TabIndex = 11
        Me.grpSlvCap.Text = "Cap Settings"
        '
        'XtraScrollableControl25
        '
        Me.XtraScrollableControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl25.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapReset)
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapUp)
        Me.XtraScrollableControl25.Controls.Add(Me.cmdCapDown)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl14)
        Me.XtraScrollableControl25.Controls.Add(Me.lblCapEase)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl25.Controls.Add(Me.cmbSleeveGathers)
        Me.XtraScrollableControl25.Controls.Add(Me.cmbSleeveCap)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl11)
        Me.XtraScrollableControl25.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl25.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl25.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl25.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl25.Name = "XtraScrollableControl25"
        Me.XtraScrollableControl25.Size = New System.Drawing.Size(146, 126)
        Me.XtraScrollableControl25.TabIndex = 0
        '
        'cmdCapReset
        '
        Me.cmdCapReset.Location = New System.Drawing.Point(114, 6)
        Me.cmdCapReset.Name = "cmdCapReset"
        Me.cmdCapReset.Size = New System.Drawing.Size(25, 20)
        Me.cmdCapReset.TabIndex = 41
        '
        'cmdCapUp
        '
        Me.cmdCapUp.Enabled = False
        Me.cmdCapUp.Location = New System.Drawing.Point(88, 30)
        Me.cmdCapUp.Name = "cmdCapUp"
        Me.cmdCapUp.Size = New System.Drawing.Size(25, 20)
        Me.cmdCapUp.TabIndex = 40
        '
        'cmdCapDown
        '
        Me.cmdCapDown.Enabled = False
        Me.cmdCapDown.Location = New System.Drawing.Point(61, 30)
        Me.cmdCapDown.Name = "cmdCapDown"
        Me.cmdCapDown.Size = New System.Drawing.Size(25, 20)
        Me.cmdCapDown.TabIndex = 39
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(20, 59)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(105, 2)
        Me.LabelControl14.TabIndex = 38
        '
        'lblCapEase
        '
        Me.lblCapEase.BackColor = System.Drawing.Color.FloralWhite
        Me.lblCapEase.CharacterOnly = False
        Me.lblCapEase.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblCapEase.EnterKey = False
        Me.lblCapEase.Location = New System.Drawing.Point(63, 7)
        Me.lblCapEase.Mandatory = False
        Me.lblCapEase.MandatoryColor = System.Drawing.Color.Empty
        Me.lblCapEase.Name = "lblCapEase"
        Me.lblCapEase.NumericOnly = True
        Me.lblCapEase.ReadOnly = True
        Me.lblCapEase.ReplaceApostrophe = False
        Me.lblCapEase.ReplaceChar = False
        Me.lblCapEase.ReplacePeriod = False
        Me.lblCapEase.SelectAllText = False
        Me.lblCapEase.Size = New System.Drawing.Size(48, 21)
        Me.lblCapEase.TabIndex = 37
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(7, 11)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl13.TabIndex = 36
        Me.LabelControl13.Text = "Cap Ease:"
        '
        'cmbSleeveGathers
        '
        Me.cmbSleeveGathers.Enabled = False
        Me.cmbSleeveGathers.Location = New System.Drawing.Point(81, 94)
        Me.cmbSleeveGathers.Name = "cmbSleeveGathers"
        Me.cmbSleeveGathers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveGathers.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveGathers.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveGathers.TabIndex = 35
        '
        'cmbSleeveCap
        '
        Me.cmbSleeveCap.Enabled = False
        Me.cmbSleeveCap.Location = New System.Drawing.Point(81, 69)
        Me.cmbSleeveCap.Name = "cmbSleeveCap"
        Me.cmbSleeveCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveCap.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveCap.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveCap.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveCap.TabIndex = 34
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(8, 97)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl11.TabIndex = 29
        Me.LabelControl11.Text = "Gather Ratio:"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(8, 72)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl12.TabIndex = 28
        Me.LabelControl12.Text = "Cap Height:"
        '
        'grpSlvSettings
        '
        Me.grpSlvSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSlvSettings.Appearance.Options.UseBackColor = True
        Me.grpSlvSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSlvSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSlvSettings.Controls.Add(Me.XtraScrollableControl24)
        Me.grpSlvSettings.Location = New System.Drawing.Point(365, 11)
        Me.grpSlvSettings.Name = "grpSlvSettings"
        Me.grpSlvSettings.Size = New System.Drawing.Size(168, 220)
        Me.grpSlvSettings.TabIndex = 10
        Me.grpSlvSettings.Text = "Settings"
        '
        'XtraScrollableControl24
        '
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleevePleatWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveFlare)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowCir)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveElbowDepth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHemWidth)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveHem)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl10)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl9)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl8)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl7)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl5)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl4)
        Me.XtraScrollableControl24.Controls.Add(Me.cmbSleeveLength)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl24.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(164, 196)
        Me.XtraScrollableControl24.TabIndex = 0
        '
        'cmbSleevePleatWidth
        '
        Me.cmbSleevePleatWidth.Enabled = False
        Me.cmbSleevePleatWidth.Location = New System.Drawing.Point(102, 164)
        Me.cmbSleevePleatWidth.Name = "cmbSleevePleatWidth"
        Me.cmbSleevePleatWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleevePleatWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleevePleatWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleevePleatWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleevePleatWidth.TabIndex = 35
        '
        'cmbSleeveFlare
        '
        Me.cmbSleeveFlare.Enabled = False
        Me.cmbSleeveFlare.Location = New System.Drawing.Point(102, 139)
        Me.cmbSleeveFlare.Name = "cmbSleeveFlare"
        Me.cmbSleeveFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveFlare.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveFlare.TabIndex = 34
        '
        'cmbSleeveElbowCir
        '
        Me.cmbSleeveElbowCir.Enabled = False
        Me.cmbSleeveElbowCir.Location = New System.Drawing.Point(102, 114)
        Me.cmbSleeveElbowCir.Name = "cmbSleeveElbowCir"
        Me.cmbSleeveElbowCir.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowCir.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowCir.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowCir.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveElbowCir.TabIndex = 33
        '
        'cmbSleeveElbowDepth
        '
        Me.cmbSleeveElbowDepth.Enabled = False
        Me.cmbSleeveElbowDepth.Location = New System.Drawing.Point(102, 88)
        Me.cmbSleeveElbowDepth.Name = "cmbSleeveElbowDepth"
        Me.cmbSleeveElbowDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveElbowDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveElbowDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveElbowDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveElbowDepth.TabIndex = 32
        '
        'cmbSleeveHemWidth
        '
        Me.cmbSleeveHemWidth.Enabled = False
        Me.cmbSleeveHemWidth.Location = New System.Drawing.Point(102, 62)
        Me.cmbSleeveHemWidth.Name = "cmbSleeveHemWidth"
        Me.cmbSleeveHemWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHemWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHemWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHemWidth.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveHemWidth.TabIndex = 31
        '
        'cmbSleeveHem
        '
        Me.cmbSleeveHem.Enabled = False
        Me.cmbSleeveHem.Location = New System.Drawing.Point(102, 37)
        Me.cmbSleeveHem.Name = "cmbSleeveHem"
        Me.cmbSleeveHem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveHem.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveHem.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveHem.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveHem.TabIndex = 30
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(8, 167)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl10.TabIndex = 29
        Me.LabelControl10.Text = "Pleat Width:"
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(8, 142)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl9.TabIndex = 28
        Me.LabelControl9.Text = "Sleeve Flare"
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(8, 117)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl8.TabIndex = 27
        Me.LabelControl8.Text = "Elbow Circum:"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(8, 91)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl7.TabIndex = 26
        Me.LabelControl7.Text = "Elbow Depth:"
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(8, 65)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl6.TabIndex = 25
        Me.LabelControl6.Text = "Hem Width:"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(7, 40)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl5.TabIndex = 24
        Me.LabelControl5.Text = "Hem Circum:"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(7, 14)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(87, 13)
        Me.LabelControl4.TabIndex = 23
        Me.LabelControl4.Text = "Underarm Length:"
        '
        'cmbSleeveLength
        '
        Me.cmbSleeveLength.Enabled = False
        Me.cmbSleeveLength.Location = New System.Drawing.Point(102, 11)
        Me.cmbSleeveLength.Name = "cmbSleeveLength"
        Me.cmbSleeveLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSleeveLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSleeveLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSleeveLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbSleeveLength.TabIndex = 22
        '
        'tabCollar
        '
        Me.tabCollar.Controls.Add(Me.grpCollarStyle)
        Me.tabCollar.Name = "tabCollar"
        Me.tabCollar.Size = New System.Drawing.Size(612, 722)
        Me.tabCollar.Text = "Collar"
        '
        'grpCollarStyle
        '
        Me.grpCollarStyle.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCollarStyle.Appearance.Options.UseBackColor = True
        Me.grpCollarStyle.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCollarStyle.AppearanceCaption.Options.UseFont = True
        Me.grpCollarStyle.Controls.Add(Me.XtraScrollableControl31)
        Me.grpCollarStyle.Location = New System.Drawing.Point(160, 11)
        Me.grpCollarStyle.Name = "grpCollarStyle"
        Me.grpCollarStyle.Size = New System.Drawing.Size(112, 205)
        Me.grpCollarStyle.TabIndex = 13
        Me.grpCollarStyle.Text = "Style Line"
        '
        'XtraScrollableControl31
        '
        Me.XtraScrollableControl31.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl31.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl31.Controls.Add(Me.Label2)
        Me.XtraScrollableControl31.Controls.Add(Me.cmbCollarBandWidth)
        Me.XtraScrollableControl31.Controls.Add(Me.chkCollarBand)
        Me.XtraScrollableControl31.Controls.Add(Me.LabelControl41)
        Me.XtraScrollableControl31.Controls.Add(Me.Label1)
        Me.XtraScrollableControl31.Controls.Add(Me.cmbCollar)
        Me.XtraScrollableControl31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl31.Location = New System.Drawing.Point(2, 22)
        Me.XtraScrollableControl31.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl31.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl31.Name = "XtraScrollableControl31"
        Me.XtraScrollableControl31.Size = New System.Drawing.Size(108, 181)
        Me.XtraScrollableControl31.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(14, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 29)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Collar Band Width at CB"
        '
        'cmbCollarBandWidth
        '
        Me.cmbCollarBandWidth.Enabled = False
        Me.cmbCollarBandWidth.Location = New System.Drawing.Point(19, 152)
        Me.cmbCollarBandWidth.Name = "cmbCollarBandWidth"
        Me.cmbCollarBandWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollarBandWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollarBandWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollarBandWidth.Size = New System.Drawing.Size(70, 20)
        Me.cmbCollarBandWidth.TabIndex = 35
        '
        'chkCollarBand
        '
        Me.chkCollarBand.Enabled = False
        Me.chkCollarBand.Location = New System.Drawing.Point(9, 89)
        Me.chkCollarBand.Name = "chkCollarBand"
        Me.chkCollarBand.Properties.Caption = "Collar Band"
        Me.chkCollarBand.Size = New System.Drawing.Size(78, 19)
        Me.chkCollarBand.TabIndex = 34
        '
        'LabelControl41
        '
        Me.LabelControl41.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl41.Appearance.Options.UseBackColor = True
        Me.LabelControl41.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl41.Location = New System.Drawing.Point(15, 76)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(75, 2)
        Me.LabelControl41.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 29)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Collar Width at Center Back:"
        '
        'cmbCollar
        '
        Me.cmbCollar.Location = New System.Drawing.Point(19, 47)
        Me.cmbCollar.Name = "cmbCollar"
        Me.cmbCollar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCollar.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCollar.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCollar.Size = New System.Drawing.Size(67, 20)
        Me.cmbCollar.TabIndex = 24
        '
        'tabPants
        '
        Me.tabPants.Controls.Add(Me.GroupControl33)
        Me.tabPants.Controls.Add(Me.GroupControl1)
        Me.tabPants.Controls.Add(Me.GroupControl16)
        Me.tabPants.Controls.Add(Me.GroupControl2)
        Me.tabPants.Name = "tabPants"
        Me.tabPants.Size = New System.Drawing.Size(612, 722)
        Me.tabPants.Text = "Pants/Skirts"
        '
        'GroupControl33
        '
        Me.GroupControl33.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl33.Appearance.Options.UseBackColor = True
        Me.GroupControl33.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl33.AppearanceCaption.Options.UseFont = True
        Me.GroupControl33.Controls.Add(Me.XtraScrollableControl32)
        Me.GroupControl33.Controls.Add(Me.cmbLPocketWidth)
        Me.GroupControl33.Controls.Add(Me.LabelControl27)
        Me.GroupControl33.Location = New System.Drawing.Point(106, 78)
        Me.GroupControl33.Name = "GroupControl33"
        Me.GroupControl33.Size = New System.Drawing.Size(142, 248)
        Me.GroupControl33.TabIndex = 16
        Me.GroupControl33.Text = "Integrated Pocket"
        '
        'XtraScrollableControl32
        '
        Me.XtraScrollableControl32.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl32.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl32.Controls.Add(Me.cmbLPocketHeight)
    End Sub

End Class
