<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccessories
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccessories))
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txtStyleDescription = New System.Windows.Forms.TextBox()
        Me.grpPic = New DevExpress.XtraEditors.GroupControl()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.grpSettings = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbStrapLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbCircum = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbStrapWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCatalog = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGuideSheet = New DevExpress.XtraBars.BarButtonItem()
        Me.tbView = New DevExpress.XtraBars.BarSubItem()
        Me.tbZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomWin = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFullScreen = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDecimal = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCalc = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabPatterns = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPatt = New DevExpress.XtraTab.XtraTabPage()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.webSummary = New System.Windows.Forms.WebBrowser()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPic.SuspendLayout()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSettings.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.cmbStrapLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCircum.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStrapWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPatterns.SuspendLayout()
        Me.tabPatt.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.txtStyleDescription)
        Me.GroupControl10.Location = New System.Drawing.Point(827, 333)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(469, 166)
        Me.GroupControl10.TabIndex = 134
        Me.GroupControl10.Text = "Style Description"
        '
        'txtStyleDescription
        '
        Me.txtStyleDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStyleDescription.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyleDescription.Location = New System.Drawing.Point(2, 25)
        Me.txtStyleDescription.Multiline = True
        Me.txtStyleDescription.Name = "txtStyleDescription"
        Me.txtStyleDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStyleDescription.Size = New System.Drawing.Size(465, 139)
        Me.txtStyleDescription.TabIndex = 2
        '
        'grpPic
        '
        Me.grpPic.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPic.Appearance.Options.UseBackColor = True
        Me.grpPic.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpPic.AppearanceCaption.Options.UseFont = True
        Me.grpPic.Controls.Add(Me.picFront)
        Me.grpPic.Location = New System.Drawing.Point(827, 24)
        Me.grpPic.Name = "grpPic"
        Me.grpPic.Size = New System.Drawing.Size(256, 295)
        Me.grpPic.TabIndex = 133
        Me.grpPic.Text = "Style"
        '
        'picFront
        '
        Me.picFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(2, 25)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(252, 268)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 125
        Me.picFront.TabStop = False
        '
        'grpSettings
        '
        Me.grpSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSettings.Appearance.Options.UseBackColor = True
        Me.grpSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSettings.Controls.Add(Me.XtraScrollableControl4)
        Me.grpSettings.Location = New System.Drawing.Point(1099, 24)
        Me.grpSettings.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.grpSettings.Name = "grpSettings"
        Me.grpSettings.Size = New System.Drawing.Size(197, 295)
        Me.grpSettings.TabIndex = 159
        Me.grpSettings.Text = "Settings"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl67)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbStrapLength)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbSeams)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl4.Controls.Add(Me.Label10)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbCircum)
        Me.XtraScrollableControl4.Controls.Add(Me.Label5)
        Me.XtraScrollableControl4.Controls.Add(Me.Label6)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbDepth)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbHeight)
        Me.XtraScrollableControl4.Controls.Add(Me.Label3)
        Me.XtraScrollableControl4.Controls.Add(Me.Label4)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbWidth)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbLength)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbStrapWidth)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl4.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(193, 268)
        Me.XtraScrollableControl4.TabIndex = 0
        '
        'LabelControl67
        '
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(13, 232)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        '
        'cmbStrapLength
        '
        Me.cmbStrapLength.Enabled = False
        Me.cmbStrapLength.Location = New System.Drawing.Point(116, 193)
        Me.cmbStrapLength.Name = "cmbStrapLength"
        Me.cmbStrapLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbStrapLength.Properties.Appearance.Options.UseFont = True
        Me.cmbStrapLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStrapLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStrapLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStrapLength.Size = New System.Drawing.Size(61, 20)
        Me.cmbStrapLength.TabIndex = 39
        '
        'cmbSeams
        '
        Me.cmbSeams.Location = New System.Drawing.Point(116, 229)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(61, 20)
        Me.cmbSeams.TabIndex = 22
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(13, 196)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl1.TabIndex = 38
        Me.LabelControl1.Text = "Strap Length:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(10, 139)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 17)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Circum:"
        '
        'cmbCircum
        '
        Me.cmbCircum.Enabled = False
        Me.cmbCircum.Location = New System.Drawing.Point(116, 132)
        Me.cmbCircum.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.cmbCircum.Name = "cmbCircum"
        Me.cmbCircum.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCircum.Properties.Appearance.Options.UseFont = True
        Me.cmbCircum.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCircum.Size = New System.Drawing.Size(61, 20)
        Me.cmbCircum.TabIndex = 36
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 107)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 17)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Depth:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 15)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(59, 17)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Height:"
        '
        'cmbDepth
        '
        Me.cmbDepth.Enabled = False
        Me.cmbDepth.Location = New System.Drawing.Point(116, 101)
        Me.cmbDepth.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.cmbDepth.Name = "cmbDepth"
        Me.cmbDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDepth.Size = New System.Drawing.Size(61, 20)
        Me.cmbDepth.TabIndex = 31
        '
        'cmbHeight
        '
        Me.cmbHeight.Enabled = False
        Me.cmbHeight.Location = New System.Drawing.Point(116, 8)
        Me.cmbHeight.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.cmbHeight.Name = "cmbHeight"
        Me.cmbHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHeight.Size = New System.Drawing.Size(61, 20)
        Me.cmbHeight.TabIndex = 32
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(10, 43)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 17)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Width:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 71)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 17)
        Me.Label4.TabIndex = 29
        Me.Label4.Text = "Length:"
        '
        'cmbWidth
        '
        Me.cmbWidth.Enabled = False
        Me.cmbWidth.Location = New System.Drawing.Point(116, 36)
        Me.cmbWidth.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.cmbWidth.Name = "cmbWidth"
        Me.cmbWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWidth.Size = New System.Drawing.Size(61, 20)
        Me.cmbWidth.TabIndex = 27
        '
        'cmbLength
        '
        Me.cmbLength.Enabled = False
        Me.cmbLength.Location = New System.Drawing.Point(116, 64)
        Me.cmbLength.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbLength.Properties.Appearance.Options.UseFont = True
        Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLength.Size = New System.Drawing.Size(61, 20)
        Me.cmbLength.TabIndex = 28
        '
        'cmbStrapWidth
        '
        Me.cmbStrapWidth.Enabled = False
        Me.cmbStrapWidth.Location = New System.Drawing.Point(116, 164)
        Me.cmbStrapWidth.Name = "cmbStrapWidth"
        Me.cmbStrapWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbStrapWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbStrapWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStrapWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStrapWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStrapWidth.Size = New System.Drawing.Size(61, 20)
        Me.cmbStrapWidth.TabIndex = 32
        '
        'LabelControl71
        '
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(13, 167)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl71.TabIndex = 26
        Me.LabelControl71.Text = "Strap Width:"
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbView, Me.tbHome, Me.tbGuideSheet, Me.tbSave, Me.tbPrint, Me.tbHelp, Me.tbCalc, Me.tbCatalog})
        Me.barTools.MaxItemId = 29
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCatalog, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGuideSheet, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbView, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCalc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'tbHome
        '
        Me.tbHome.Caption = "Home"
        Me.tbHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHome.Id = 6
        Me.tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHome.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHome.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbHome.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Tag = "tbHome"
        '
        'tbCatalog
        '
        Me.tbCatalog.Caption = "Catalog"
        Me.tbCatalog.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCatalog.Id = 28
        Me.tbCatalog.ImageOptions.Image = CType(resources.GetObject("tbCatalog.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCatalog.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCatalog.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCatalog.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbCatalog.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCatalog.Name = "tbCatalog"
        Me.tbCatalog.Tag = "tbCatalog"
        '
        'tbGuideSheet
        '
        Me.tbGuideSheet.Caption = "Guide Sheet"
        Me.tbGuideSheet.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbGuideSheet.Id = 9
        Me.tbGuideSheet.ImageOptions.Image = CType(resources.GetObject("tbGuideSheet.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGuideSheet.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbGuideSheet.ItemAppearance.Normal.Options.UseFont = True
        Me.tbGuideSheet.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbGuideSheet.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbGuideSheet.Name = "tbGuideSheet"
        Me.tbGuideSheet.Tag = "tbGuideSheet"
        '
        'tbView
        '
        Me.tbView.Caption = "View"
        Me.tbView.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbView.Id = 5
        Me.tbView.ImageOptions.Image = CType(resources.GetObject("tbView.ImageOptions.Image"), System.Drawing.Image)
        Me.tbView.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbView.ItemAppearance.Normal.Options.UseFont = True
        Me.tbView.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbView.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomWin, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFullScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDecimal, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu)})
        Me.tbView.Name = "tbView"
        '
        'tbZoomAll
        '
        Me.tbZoomAll.Caption = "Zoom All"
        Me.tbZoomAll.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZoomAll.Id = 0
        Me.tbZoomAll.ImageOptions.Image = CType(resources.GetObject("tbZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZoomAll.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZoomAll.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbZoomAll.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZoomAll.Name = "tbZoomAll"
        Me.tbZoomAll.Tag = "tbZoomAll"
        '
        'tbZoomWin
        '
        Me.tbZoomWin.Caption = "Zoom Window"
        Me.tbZoomWin.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZoomWin.Id = 1
        Me.tbZoomWin.ImageOptions.Image = CType(resources.GetObject("tbZoomWin.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZoomWin.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbZoomWin.ItemAppearance.Normal.Options.UseFont = True
        Me.tbZoomWin.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbZoomWin.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbZoomWin.Name = "tbZoomWin"
        Me.tbZoomWin.Tag = "tbZoomWin"
        '
        'tbFullScreen
        '
        Me.tbFullScreen.Caption = "Full Screen"
        Me.tbFullScreen.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbFullScreen.Id = 2
        Me.tbFullScreen.ImageOptions.Image = CType(resources.GetObject("tbFullScreen.ImageOptions.Image"), System.Drawing.Image)
        Me.tbFullScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbFullScreen.ItemAppearance.Normal.Options.UseFont = True
        Me.tbFullScreen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbFullScreen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbFullScreen.Name = "tbFullScreen"
        Me.tbFullScreen.Tag = "tbFullScreen"
        '
        'tbDecimal
        '
        Me.tbDecimal.Caption = "Decimal Chart"
        Me.tbDecimal.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbDecimal.Id = 3
        Me.tbDecimal.ImageOptions.Image = CType(resources.GetObject("tbDecimal.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDecimal.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbDecimal.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDecimal.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbDecimal.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDecimal.Name = "tbDecimal"
        Me.tbDecimal.Tag = "tbDecimal"
        '
        'tbSave
        '
        Me.tbSave.Caption = "Save"
        Me.tbSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSave.Id = 11
        Me.tbSave.ImageOptions.Image = CType(resources.GetObject("tbSave.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbSave.ItemAppearance.Normal.Options.UseFont = True
        Me.tbSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Tag = "tbSave"
        '
        'tbPrint
        '
        Me.tbPrint.Caption = "Print"
        Me.tbPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbPrint.Id = 12
        Me.tbPrint.ImageOptions.Image = CType(resources.GetObject("tbPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.tbPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.tbPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = "tbPrint"
        '
        'tbHelp
        '
        Me.tbHelp.Caption = "Help"
        Me.tbHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHelp.Id = 13
        Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "tbHelp"
        '
        'tbCalc
        '
        Me.tbCalc.Caption = "Calc:"
        Me.tbCalc.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCalc.Edit = Me.RepositoryItemCalcEdit1
        Me.tbCalc.Id = 15
        Me.tbCalc.ImageOptions.Image = CType(resources.GetObject("tbCalc.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCalc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCalc.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCalc.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbCalc.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCalc.Name = "tbCalc"
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1305, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 759)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1305, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 710)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1305, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 710)
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "B0.png")
        Me.ImageList1.Images.SetKeyName(1, "B4.png")
        Me.ImageList1.Images.SetKeyName(2, "B2.png")
        Me.ImageList1.Images.SetKeyName(3, "B1.png")
        Me.ImageList1.Images.SetKeyName(4, "B5.png")
        Me.ImageList1.Images.SetKeyName(5, "B3.png")
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.tabPatterns)
        Me.XtraScrollableControl2.Controls.Add(Me.GroupControl10)
        Me.XtraScrollableControl2.Controls.Add(Me.grpPic)
        Me.XtraScrollableControl2.Controls.Add(Me.grpSettings)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(0, 49)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1305, 710)
        Me.XtraScrollableControl2.TabIndex = 5
        '
        'tabPatterns
        '
        Me.tabPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.Appearance.Options.UseFont = True
        Me.tabPatterns.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.AppearancePage.Header.Options.UseFont = True
        Me.tabPatterns.Location = New System.Drawing.Point(12, 16)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.SelectedTabPage = Me.tabPatt
        Me.tabPatterns.Size = New System.Drawing.Size(782, 684)
        Me.tabPatterns.TabIndex = 164
        Me.tabPatterns.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatt, Me.tabSummary})
        '
        'tabPatt
        '
        Me.tabPatt.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabPatt.Appearance.Header.Options.UseFont = True
        Me.tabPatt.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatt.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPatt.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabPatt.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabPatt.Controls.Add(Me.CAD1)
        Me.tabPatt.ImageOptions.Image = CType(resources.GetObject("tabPatt.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPatt.Name = "tabPatt"
        Me.tabPatt.Size = New System.Drawing.Size(780, 640)
        Me.tabPatt.Text = "Patterns"
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(0, 0)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(780, 640)
        Me.CAD1.TabIndex = 160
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
        Me.tabSummary.PageVisible = False
        Me.tabSummary.Size = New System.Drawing.Size(780, 640)
        Me.tabSummary.Text = "Style Summary"
        '
        'webSummary
        '
        Me.webSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSummary.IsWebBrowserContextMenuEnabled = False
        Me.webSummary.Location = New System.Drawing.Point(0, 0)
        Me.webSummary.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webSummary.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webSummary.Name = "webSummary"
        Me.webSummary.Size = New System.Drawing.Size(780, 640)
        Me.webSummary.TabIndex = 117
        '
        'webPrint
        '
        Me.webPrint.Location = New System.Drawing.Point(1053, 61)
        Me.webPrint.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(83, 48)
        Me.webPrint.TabIndex = 116
        Me.webPrint.Visible = False
        '
        'frmAccessories
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1305, 759)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraScrollableControl2)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.Name = "frmAccessories"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accessories"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPic.ResumeLayout(False)
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSettings.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.PerformLayout()
        CType(Me.cmbStrapLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCircum.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStrapWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraScrollableControl2.ResumeLayout(False)
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPatterns.ResumeLayout(False)
        Me.tabPatt.ResumeLayout(False)
        Me.tabSummary.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbBTorsoDartPos As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStrapWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl71 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl67 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbSeams As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents grpPic As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picFront As System.Windows.Forms.PictureBox
    Friend WithEvents GroupControl10 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtStyleDescription As System.Windows.Forms.TextBox
    Friend WithEvents grpSettings As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbCircum As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbDepth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cmbStrapLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGuideSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbView As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tbZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomWin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFullScreen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDecimal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCalc As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tbCatalog As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPatt As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents webSummary As System.Windows.Forms.WebBrowser
End Class
