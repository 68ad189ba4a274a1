<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.GroupControl39 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl38 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optUnits0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optUnits1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl83 = New DevExpress.XtraEditors.LabelControl()
        Me.chkSuppressPrint = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAllToBlack = New DevExpress.XtraEditors.CheckEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.optLineWidth3 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLineWidth2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optLineWidth1 = New DevExpress.XtraEditors.CheckEdit()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkAutoUpdate = New DevExpress.XtraEditors.CheckEdit()
        Me.fraTEChange = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl29 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cboHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cboFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblNull2 = New System.Windows.Forms.Label()
        Me.lblNull1 = New System.Windows.Forms.Label()
        Me.chkPrintText = New DevExpress.XtraEditors.CheckEdit()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.tabNewPatterns = New DevExpress.XtraTab.XtraTabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstPatterns = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.grpPatternsLink = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl10 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnPatternsUpdate = New DevExpress.XtraEditors.SimpleButton()
        Me.tabUpdates = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.lblLastUpdate = New DevExpress.XtraEditors.LabelControl()
        Me.lnkUpdate = New DevExpress.XtraEditors.HyperlinkLabelControl()
        Me.lblUpdates = New DevExpress.XtraEditors.LabelControl()
        Me.treeImage = New System.Windows.Forms.ImageList(Me.components)
        Me.tabActivation = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New FocusedTextBox.FocusedTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblDeactivate2 = New FocusedTextBox.FocusedTextBox()
        Me.lblDeactivate1 = New FocusedTextBox.FocusedTextBox()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDownload = New DevExpress.XtraBars.BarButtonItem()
        Me.btnLock = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl39.SuspendLayout()
        Me.XtraScrollableControl38.SuspendLayout()
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.chkSuppressPrint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAllToBlack.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLineWidth1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.chkAutoUpdate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraTEChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTEChange.SuspendLayout()
        Me.XtraScrollableControl29.SuspendLayout()
        CType(Me.cboHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrintText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        Me.tabNewPatterns.SuspendLayout()
        CType(Me.lstPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPatternsLink, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPatternsLink.SuspendLayout()
        Me.XtraScrollableControl10.SuspendLayout()
        Me.tabUpdates.SuspendLayout()
        Me.tabActivation.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl39
        '
        Me.GroupControl39.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl39.Appearance.Options.UseBackColor = True
        Me.GroupControl39.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl39.AppearanceCaption.Options.UseFont = True
        Me.GroupControl39.Controls.Add(Me.XtraScrollableControl38)
        Me.GroupControl39.Location = New System.Drawing.Point(24, 25)
        Me.GroupControl39.Name = "GroupControl39"
        Me.GroupControl39.Size = New System.Drawing.Size(307, 90)
        Me.GroupControl39.TabIndex = 133
        Me.GroupControl39.Text = "Display Units"
        '
        'XtraScrollableControl38
        '
        Me.XtraScrollableControl38.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl38.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl38.Controls.Add(Me.optUnits0)
        Me.XtraScrollableControl38.Controls.Add(Me.optUnits1)
        Me.XtraScrollableControl38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl38.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl38.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl38.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl38.Name = "XtraScrollableControl38"
        Me.XtraScrollableControl38.Size = New System.Drawing.Size(303, 63)
        Me.XtraScrollableControl38.TabIndex = 0
        '
        'optUnits0
        '
        Me.optUnits0.EditValue = True
        Me.optUnits0.Location = New System.Drawing.Point(24, 20)
        Me.optUnits0.Name = "optUnits0"
        Me.optUnits0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits0.Properties.Appearance.Options.UseFont = True
        Me.optUnits0.Properties.Caption = "Inches"
        Me.optUnits0.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUnits0.Properties.RadioGroupIndex = 1
        Me.optUnits0.Size = New System.Drawing.Size(68, 20)
        Me.optUnits0.TabIndex = 11
        Me.optUnits0.Tag = "0"
        '
        'optUnits1
        '
        Me.optUnits1.Location = New System.Drawing.Point(162, 20)
        Me.optUnits1.Name = "optUnits1"
        Me.optUnits1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUnits1.Properties.Appearance.Options.UseFont = True
        Me.optUnits1.Properties.Caption = "Centimeters"
        Me.optUnits1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optUnits1.Properties.RadioGroupIndex = 1
        Me.optUnits1.Size = New System.Drawing.Size(123, 20)
        Me.optUnits1.TabIndex = 0
        Me.optUnits1.TabStop = False
        Me.optUnits1.Tag = "1"
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(362, 141)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(339, 241)
        Me.GroupControl1.TabIndex = 139
        Me.GroupControl1.Text = "Print Settings"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl1.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl1.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl1.Controls.Add(Me.chkSuppressPrint)
        Me.XtraScrollableControl1.Controls.Add(Me.chkAllToBlack)
        Me.XtraScrollableControl1.Controls.Add(Me.Label8)
        Me.XtraScrollableControl1.Controls.Add(Me.optLineWidth3)
        Me.XtraScrollableControl1.Controls.Add(Me.optLineWidth2)
        Me.XtraScrollableControl1.Controls.Add(Me.optLineWidth1)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(335, 214)
        Me.XtraScrollableControl1.TabIndex = 0
        '
        'LabelControl83
        '
        Me.LabelControl83.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl83.Appearance.Options.UseBackColor = True
        Me.LabelControl83.Appearance.Options.UseFont = True
        Me.LabelControl83.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl83.Location = New System.Drawing.Point(22, 127)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(300, 2)
        Me.LabelControl83.TabIndex = 141
        '
        'chkSuppressPrint
        '
        Me.chkSuppressPrint.Location = New System.Drawing.Point(15, 170)
        Me.chkSuppressPrint.Name = "chkSuppressPrint"
        Me.chkSuppressPrint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSuppressPrint.Properties.Appearance.Options.UseFont = True
        Me.chkSuppressPrint.Properties.Caption = "Suppress print marks and numbering"
        Me.chkSuppressPrint.Size = New System.Drawing.Size(274, 20)
        Me.chkSuppressPrint.TabIndex = 140
        '
        'chkAllToBlack
        '
        Me.chkAllToBlack.Location = New System.Drawing.Point(15, 143)
        Me.chkAllToBlack.Name = "chkAllToBlack"
        Me.chkAllToBlack.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAllToBlack.Properties.Appearance.Options.UseFont = True
        Me.chkAllToBlack.Properties.Caption = "Print All to Black"
        Me.chkAllToBlack.Size = New System.Drawing.Size(190, 20)
        Me.chkAllToBlack.TabIndex = 139
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(17, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(82, 16)
        Me.Label8.TabIndex = 136
        Me.Label8.Text = "Line Width:"
        '
        'optLineWidth3
        '
        Me.optLineWidth3.Location = New System.Drawing.Point(50, 88)
        Me.optLineWidth3.Name = "optLineWidth3"
        Me.optLineWidth3.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLineWidth3.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth3.Properties.Caption = "Bold"
        Me.optLineWidth3.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLineWidth3.Properties.RadioGroupIndex = 1
        Me.optLineWidth3.Size = New System.Drawing.Size(63, 20)
        Me.optLineWidth3.TabIndex = 11
        Me.optLineWidth3.TabStop = False
        Me.optLineWidth3.Tag = "2"
        '
        'optLineWidth2
        '
        Me.optLineWidth2.Location = New System.Drawing.Point(50, 62)
        Me.optLineWidth2.Name = "optLineWidth2"
        Me.optLineWidth2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLineWidth2.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth2.Properties.Caption = "Medium"
        Me.optLineWidth2.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLineWidth2.Properties.RadioGroupIndex = 1
        Me.optLineWidth2.Size = New System.Drawing.Size(75, 20)
        Me.optLineWidth2.TabIndex = 10
        Me.optLineWidth2.TabStop = False
        Me.optLineWidth2.Tag = "1"
        '
        'optLineWidth1
        '
        Me.optLineWidth1.EditValue = True
        Me.optLineWidth1.Location = New System.Drawing.Point(50, 38)
        Me.optLineWidth1.Name = "optLineWidth1"
        Me.optLineWidth1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLineWidth1.Properties.Appearance.Options.UseFont = True
        Me.optLineWidth1.Properties.Caption = "Normal"
        Me.optLineWidth1.Properties.CheckStyle = CType(-1, DevExpress.XtraEditors.Controls.CheckStyles)
        Me.optLineWidth1.Properties.RadioGroupIndex = 1
        Me.optLineWidth1.Size = New System.Drawing.Size(73, 20)
        Me.optLineWidth1.TabIndex = 9
        Me.optLineWidth1.Tag = "0"
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl5.Appearance.Options.UseBackColor = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.XtraScrollableControl5)
        Me.GroupControl5.Location = New System.Drawing.Point(24, 141)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(307, 156)
        Me.GroupControl5.TabIndex = 145
        Me.GroupControl5.Text = "Patterns Auto Update"
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl5.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl5.Controls.Add(Me.Label11)
        Me.XtraScrollableControl5.Controls.Add(Me.chkAutoUpdate)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl5.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(303, 129)
        Me.XtraScrollableControl5.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(16, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(269, 43)
        Me.Label11.TabIndex = 172
        Me.Label11.Text = "(requires active internet connection and may cause the program to launch slower)"
        '
        'chkAutoUpdate
        '
        Me.chkAutoUpdate.Location = New System.Drawing.Point(14, 23)
        Me.chkAutoUpdate.Name = "chkAutoUpdate"
        Me.chkAutoUpdate.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoUpdate.Properties.Appearance.Options.UseFont = True
        Me.chkAutoUpdate.Properties.Caption = "Check for new patterns on start up"
        Me.chkAutoUpdate.Size = New System.Drawing.Size(286, 20)
        Me.chkAutoUpdate.TabIndex = 171
        '
        'fraTEChange
        '
        Me.fraTEChange.Appearance.BackColor = System.Drawing.Color.White
        Me.fraTEChange.Appearance.Options.UseBackColor = True
        Me.fraTEChange.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTEChange.AppearanceCaption.Options.UseFont = True
        Me.fraTEChange.Controls.Add(Me.XtraScrollableControl29)
        Me.fraTEChange.Controls.Add(Me.chkPrintText)
        Me.fraTEChange.Location = New System.Drawing.Point(360, 25)
        Me.fraTEChange.Name = "fraTEChange"
        Me.fraTEChange.Size = New System.Drawing.Size(341, 105)
        Me.fraTEChange.TabIndex = 168
        Me.fraTEChange.Text = "Text Settings"
        '
        'XtraScrollableControl29
        '
        Me.XtraScrollableControl29.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl29.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl29.Controls.Add(Me.cboHeight)
        Me.XtraScrollableControl29.Controls.Add(Me.cboFont)
        Me.XtraScrollableControl29.Controls.Add(Me.lblNull2)
        Me.XtraScrollableControl29.Controls.Add(Me.lblNull1)
        Me.XtraScrollableControl29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl29.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl29.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl29.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl29.Name = "XtraScrollableControl29"
        Me.XtraScrollableControl29.Size = New System.Drawing.Size(337, 78)
        Me.XtraScrollableControl29.TabIndex = 0
        '
        'cboHeight
        '
        Me.cboHeight.Location = New System.Drawing.Point(227, 35)
        Me.cboHeight.Name = "cboHeight"
        Me.cboHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboHeight.Properties.Appearance.Options.UseFont = True
        Me.cboHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboHeight.Size = New System.Drawing.Size(72, 22)
        Me.cboHeight.TabIndex = 117
        '
        'cboFont
        '
        Me.cboFont.Location = New System.Drawing.Point(11, 35)
        Me.cboFont.Name = "cboFont"
        Me.cboFont.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFont.Properties.Appearance.Options.UseFont = True
        Me.cboFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFont.Size = New System.Drawing.Size(188, 22)
        Me.cboFont.TabIndex = 116
        '
        'lblNull2
        '
        Me.lblNull2.AutoSize = True
        Me.lblNull2.BackColor = System.Drawing.Color.Transparent
        Me.lblNull2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNull2.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNull2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNull2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNull2.Location = New System.Drawing.Point(224, 7)
        Me.lblNull2.Name = "lblNull2"
        Me.lblNull2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNull2.Size = New System.Drawing.Size(75, 16)
        Me.lblNull2.TabIndex = 113
        Me.lblNull2.Text = "Font Size:"
        '
        'lblNull1
        '
        Me.lblNull1.AutoSize = True
        Me.lblNull1.BackColor = System.Drawing.Color.Transparent
        Me.lblNull1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNull1.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNull1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblNull1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNull1.Location = New System.Drawing.Point(14, 7)
        Me.lblNull1.Name = "lblNull1"
        Me.lblNull1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNull1.Size = New System.Drawing.Size(43, 16)
        Me.lblNull1.TabIndex = 112
        Me.lblNull1.Text = "Font:"
        '
        'chkPrintText
        '
        Me.chkPrintText.EditValue = True
        Me.chkPrintText.Location = New System.Drawing.Point(10, 118)
        Me.chkPrintText.Name = "chkPrintText"
        Me.chkPrintText.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPrintText.Properties.Appearance.Options.UseFont = True
        Me.chkPrintText.Properties.Caption = "Print text on patterns"
        Me.chkPrintText.Size = New System.Drawing.Size(172, 19)
        Me.chkPrintText.TabIndex = 140
        Me.chkPrintText.Visible = False
        '
        'tabAll
        '
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabAll.Location = New System.Drawing.Point(0, 49)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabSettings
        Me.tabAll.Size = New System.Drawing.Size(895, 651)
        Me.tabAll.TabIndex = 170
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSettings, Me.tabNewPatterns, Me.tabUpdates, Me.tabActivation})
        '
        'tabSettings
        '
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.GroupControl39)
        Me.tabSettings.Controls.Add(Me.GroupControl1)
        Me.tabSettings.Controls.Add(Me.GroupControl5)
        Me.tabSettings.Controls.Add(Me.fraTEChange)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(893, 607)
        Me.tabSettings.Text = "Settings"
        '
        'tabNewPatterns
        '
        Me.tabNewPatterns.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabNewPatterns.Appearance.Header.Options.UseFont = True
        Me.tabNewPatterns.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabNewPatterns.Appearance.HeaderActive.Options.UseFont = True
        Me.tabNewPatterns.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabNewPatterns.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabNewPatterns.Controls.Add(Me.Label1)
        Me.tabNewPatterns.Controls.Add(Me.lstPatterns)
        Me.tabNewPatterns.Controls.Add(Me.grpPatternsLink)
        Me.tabNewPatterns.ImageOptions.Image = CType(resources.GetObject("tabNewPatterns.ImageOptions.Image"), System.Drawing.Image)
        Me.tabNewPatterns.Name = "tabNewPatterns"
        Me.tabNewPatterns.Size = New System.Drawing.Size(893, 607)
        Me.tabNewPatterns.Text = "Patterns"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 18)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "Licensed Patterns:"
        '
        'lstPatterns
        '
        Me.lstPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstPatterns.Appearance.Options.UseFont = True
        Me.lstPatterns.HorizontalScrollbar = True
        Me.lstPatterns.Location = New System.Drawing.Point(18, 53)
        Me.lstPatterns.Name = "lstPatterns"
        Me.lstPatterns.Size = New System.Drawing.Size(263, 505)
        Me.lstPatterns.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstPatterns.TabIndex = 181
        Me.lstPatterns.TabStop = False
        '
        'grpPatternsLink
        '
        Me.grpPatternsLink.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPatternsLink.Appearance.Options.UseBackColor = True
        Me.grpPatternsLink.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPatternsLink.AppearanceCaption.Options.UseFont = True
        Me.grpPatternsLink.Controls.Add(Me.XtraScrollableControl10)
        Me.grpPatternsLink.Location = New System.Drawing.Point(306, 53)
        Me.grpPatternsLink.Name = "grpPatternsLink"
        Me.grpPatternsLink.Size = New System.Drawing.Size(342, 110)
        Me.grpPatternsLink.TabIndex = 170
        Me.grpPatternsLink.Text = "Check for New Patterns"
        '
        'XtraScrollableControl10
        '
        Me.XtraScrollableControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl10.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl10.Controls.Add(Me.btnPatternsUpdate)
        Me.XtraScrollableControl10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl10.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl10.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl10.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl10.Name = "XtraScrollableControl10"
        Me.XtraScrollableControl10.Size = New System.Drawing.Size(338, 83)
        Me.XtraScrollableControl10.TabIndex = 0
        '
        'btnPatternsUpdate
        '
        Me.btnPatternsUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPatternsUpdate.Appearance.Options.UseFont = True
        Me.btnPatternsUpdate.Appearance.Options.UseTextOptions = True
        Me.btnPatternsUpdate.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.btnPatternsUpdate.AutoSize = True
        Me.btnPatternsUpdate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnPatternsUpdate.ImageOptions.Image = CType(resources.GetObject("btnPatternsUpdate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPatternsUpdate.Location = New System.Drawing.Point(25, 19)
        Me.btnPatternsUpdate.Name = "btnPatternsUpdate"
        Me.btnPatternsUpdate.Size = New System.Drawing.Size(255, 38)
        Me.btnPatternsUpdate.TabIndex = 168
        Me.btnPatternsUpdate.Text = "  Update Purchased Patterns"
        '
        'tabUpdates
        '
        Me.tabUpdates.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabUpdates.Appearance.Header.Options.UseFont = True
        Me.tabUpdates.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabUpdates.Appearance.HeaderActive.Options.UseFont = True
        Me.tabUpdates.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabUpdates.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabUpdates.Controls.Add(Me.LabelControl23)
        Me.tabUpdates.Controls.Add(Me.lblLastUpdate)
        Me.tabUpdates.Controls.Add(Me.lnkUpdate)
        Me.tabUpdates.Controls.Add(Me.lblUpdates)
        Me.tabUpdates.ImageOptions.Image = CType(resources.GetObject("tabUpdates.ImageOptions.Image"), System.Drawing.Image)
        Me.tabUpdates.Name = "tabUpdates"
        Me.tabUpdates.Size = New System.Drawing.Size(893, 607)
        Me.tabUpdates.Text = "Updates"
        '
        'LabelControl23
        '
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(36, 33)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(144, 18)
        Me.LabelControl23.TabIndex = 188
        Me.LabelControl23.Text = "Program Updates"
        '
        'lblLastUpdate
        '
        Me.lblLastUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastUpdate.Appearance.Options.UseFont = True
        Me.lblLastUpdate.Appearance.Options.UseTextOptions = True
        Me.lblLastUpdate.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblLastUpdate.Location = New System.Drawing.Point(78, 67)
        Me.lblLastUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblLastUpdate.Name = "lblLastUpdate"
        Me.lblLastUpdate.Size = New System.Drawing.Size(260, 18)
        Me.lblLastUpdate.TabIndex = 187
        Me.lblLastUpdate.Text = "This program was last updated on:"
        '
        'lnkUpdate
        '
        Me.lnkUpdate.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkUpdate.Appearance.Options.UseFont = True
        Me.lnkUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkUpdate.Location = New System.Drawing.Point(78, 157)
        Me.lnkUpdate.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lnkUpdate.Name = "lnkUpdate"
        Me.lnkUpdate.Size = New System.Drawing.Size(162, 18)
        Me.lnkUpdate.TabIndex = 186
        Me.lnkUpdate.Text = "View Release Notes"
        '
        'lblUpdates
        '
        Me.lblUpdates.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdates.Appearance.Options.UseFont = True
        Me.lblUpdates.Appearance.Options.UseTextOptions = True
        Me.lblUpdates.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblUpdates.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblUpdates.Location = New System.Drawing.Point(78, 91)
        Me.lblUpdates.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblUpdates.Name = "lblUpdates"
        Me.lblUpdates.Size = New System.Drawing.Size(616, 55)
        Me.lblUpdates.TabIndex = 185
        Me.lblUpdates.Text = "There is an update available for this progam.  Click Download to access the updat" &
    "e.  Make sure to close this program before installing the updates"
        '
        'treeImage
        '
        Me.treeImage.ImageStream = CType(resources.GetObject("treeImage.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.treeImage.TransparentColor = System.Drawing.Color.Transparent
        Me.treeImage.Images.SetKeyName(0, "DesktopIcon.png")
        Me.treeImage.Images.SetKeyName(1, "ComputerIcon.png")
        Me.treeImage.Images.SetKeyName(2, "DocumentsIcon.png")
        Me.treeImage.Images.SetKeyName(3, "DiskDriveIcon.png")
        Me.treeImage.Images.SetKeyName(4, "")
        Me.treeImage.Images.SetKeyName(5, "Folder16.png")
        Me.treeImage.Images.SetKeyName(6, "Open_16x16.png")
        '
        'tabActivation
        '
        Me.tabActivation.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabActivation.Appearance.Header.Options.UseFont = True
        Me.tabActivation.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabActivation.Appearance.HeaderActive.Options.UseFont = True
        Me.tabActivation.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabActivation.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabActivation.Controls.Add(Me.LabelControl20)
        Me.tabActivation.Controls.Add(Me.LabelControl19)
        Me.tabActivation.Controls.Add(Me.LabelControl18)
        Me.tabActivation.Controls.Add(Me.txtEmail)
        Me.tabActivation.Controls.Add(Me.Label12)
        Me.tabActivation.Controls.Add(Me.txtName)
        Me.tabActivation.Controls.Add(Me.Label13)
        Me.tabActivation.Controls.Add(Me.Label9)
        Me.tabActivation.Controls.Add(Me.Label10)
        Me.tabActivation.Controls.Add(Me.lblDeactivate2)
        Me.tabActivation.Controls.Add(Me.lblDeactivate1)
        Me.tabActivation.ImageOptions.Image = CType(resources.GetObject("tabActivation.ImageOptions.Image"), System.Drawing.Image)
        Me.tabActivation.Name = "tabActivation"
        Me.tabActivation.Size = New System.Drawing.Size(893, 607)
        Me.tabActivation.Text = "De-Activation"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl20.Location = New System.Drawing.Point(91, 261)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(97, 18)
        Me.LabelControl20.TabIndex = 386
        Me.LabelControl20.Text = "Product Key:"
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Appearance.Options.UseTextOptions = True
        Me.LabelControl19.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl19.Location = New System.Drawing.Point(91, 190)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(46, 18)
        Me.LabelControl19.TabIndex = 385
        Me.LabelControl19.Text = "Email:"
        '
        'LabelControl18
        '
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Appearance.Options.UseTextOptions = True
        Me.LabelControl18.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl18.Location = New System.Drawing.Point(91, 149)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(51, 18)
        Me.LabelControl18.TabIndex = 384
        Me.LabelControl18.Text = "Name:"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtEmail.CharacterOnly = False
        Me.txtEmail.Enabled = False
        Me.txtEmail.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtEmail.EnterKey = False
        Me.txtEmail.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(180, 187)
        Me.txtEmail.Mandatory = False
        Me.txtEmail.MandatoryColor = System.Drawing.Color.Empty
        Me.txtEmail.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtEmail.MaxLength = 55
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.NumericOnly = False
        Me.txtEmail.ReplaceApostrophe = False
        Me.txtEmail.ReplaceChar = False
        Me.txtEmail.ReplacePeriod = False
        Me.txtEmail.SelectAllText = False
        Me.txtEmail.Size = New System.Drawing.Size(339, 25)
        Me.txtEmail.TabIndex = 372
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(19, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(607, 33)
        Me.Label12.TabIndex = 373
        Me.Label12.Text = "To de-activate this program to move the program to a new computer, click Move to " &
    "New Computer and then press the Lock button."
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtName.CharacterOnly = False
        Me.txtName.Enabled = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = False
        Me.txtName.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.txtName.Location = New System.Drawing.Point(180, 145)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txtName.MaxLength = 20
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = False
        Me.txtName.ReplaceChar = False
        Me.txtName.ReplacePeriod = False
        Me.txtName.SelectAllText = False
        Me.txtName.Size = New System.Drawing.Size(339, 25)
        Me.txtName.TabIndex = 371
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Gainsboro
        Me.Label13.Location = New System.Drawing.Point(52, 233)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(584, 2)
        Me.Label13.TabIndex = 376
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(339, 260)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 16)
        Me.Label9.TabIndex = 381
        Me.Label9.Text = "-"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(19, 94)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(607, 37)
        Me.Label10.TabIndex = 375
        Me.Label10.Text = "PLEASE NOTE:  Once you have locked the software on this computer, you will not be" &
    " able to reactivate it without re-installing."
        '
        'lblDeactivate2
        '
        Me.lblDeactivate2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDeactivate2.CharacterOnly = False
        Me.lblDeactivate2.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblDeactivate2.EnterKey = False
        Me.lblDeactivate2.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblDeactivate2.Location = New System.Drawing.Point(357, 257)
        Me.lblDeactivate2.Mandatory = False
        Me.lblDeactivate2.MandatoryColor = System.Drawing.Color.Empty
        Me.lblDeactivate2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblDeactivate2.Name = "lblDeactivate2"
        Me.lblDeactivate2.NumericOnly = False
        Me.lblDeactivate2.ReplaceApostrophe = False
        Me.lblDeactivate2.ReplaceChar = True
        Me.lblDeactivate2.ReplacePeriod = False
        Me.lblDeactivate2.SelectAllText = False
        Me.lblDeactivate2.Size = New System.Drawing.Size(162, 25)
        Me.lblDeactivate2.TabIndex = 380
        Me.lblDeactivate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDeactivate1
        '
        Me.lblDeactivate1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDeactivate1.CharacterOnly = False
        Me.lblDeactivate1.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.lblDeactivate1.EnterKey = False
        Me.lblDeactivate1.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.lblDeactivate1.Location = New System.Drawing.Point(234, 257)
        Me.lblDeactivate1.Mandatory = False
        Me.lblDeactivate1.MandatoryColor = System.Drawing.Color.Empty
        Me.lblDeactivate1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.lblDeactivate1.Name = "lblDeactivate1"
        Me.lblDeactivate1.NumericOnly = False
        Me.lblDeactivate1.ReplaceApostrophe = False
        Me.lblDeactivate1.ReplaceChar = True
        Me.lblDeactivate1.ReplacePeriod = False
        Me.lblDeactivate1.SelectAllText = False
        Me.lblDeactivate1.Size = New System.Drawing.Size(97, 25)
        Me.lblDeactivate1.TabIndex = 379
        Me.lblDeactivate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDownload, Me.btnLock, Me.btnSave, Me.btnHelp, Me.btnDone})
        Me.barTools.MaxItemId = 25
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDownload, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnLock, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 11
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = "btnSave"
        '
        'btnDownload
        '
        Me.btnDownload.Caption = "Download"
        Me.btnDownload.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDownload.Enabled = False
        Me.btnDownload.Id = 7
        Me.btnDownload.ImageOptions.Image = CType(resources.GetObject("btnDownload.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDownload.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDownload.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDownload.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDownload.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Tag = "btnDownload"
        '
        'btnLock
        '
        Me.btnLock.Caption = "Lock"
        Me.btnLock.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnLock.Enabled = False
        Me.btnLock.Id = 9
        Me.btnLock.ImageOptions.Image = CType(resources.GetObject("btnLock.ImageOptions.Image"), System.Drawing.Image)
        Me.btnLock.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLock.ItemAppearance.Normal.Options.UseFont = True
        Me.btnLock.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnLock.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnLock.Name = "btnLock"
        Me.btnLock.Tag = "btnLock"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = "tbHelp"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 24
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(895, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 700)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlBottom.Size = New System.Drawing.Size(895, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 651)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(895, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 651)
        '
        'frmSettings
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(895, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabAll)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "System Tools"
        CType(Me.GroupControl39, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl39.ResumeLayout(False)
        Me.XtraScrollableControl38.ResumeLayout(False)
        CType(Me.optUnits0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optUnits1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.chkSuppressPrint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAllToBlack.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLineWidth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.XtraScrollableControl5.ResumeLayout(False)
        CType(Me.chkAutoUpdate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTEChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTEChange.ResumeLayout(False)
        Me.XtraScrollableControl29.ResumeLayout(False)
        Me.XtraScrollableControl29.PerformLayout()
        CType(Me.cboHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrintText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabAll.ResumeLayout(False)
        Me.tabSettings.ResumeLayout(False)
        Me.tabNewPatterns.ResumeLayout(False)
        Me.tabNewPatterns.PerformLayout()
        CType(Me.lstPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPatternsLink, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPatternsLink.ResumeLayout(False)
        Me.XtraScrollableControl10.ResumeLayout(False)
        Me.XtraScrollableControl10.PerformLayout()
        Me.tabUpdates.ResumeLayout(False)
        Me.tabUpdates.PerformLayout()
        Me.tabActivation.ResumeLayout(False)
        Me.tabActivation.PerformLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl39 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl38 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents optUnits0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optUnits1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents optLineWidth3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLineWidth2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optLineWidth1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSuppressPrint As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAllToBlack As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl5 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents LabelControl83 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents fraTEChange As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl29 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboHeight As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents cboFont As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents lblNull2 As System.Windows.Forms.Label
    Public WithEvents lblNull1 As System.Windows.Forms.Label
    Friend WithEvents chkPrintText As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabUpdates As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabActivation As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents grpPatternsLink As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents chkAutoUpdate As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDownload As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents treeImage As System.Windows.Forms.ImageList
    Friend WithEvents tabNewPatterns As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblLastUpdate As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkUpdate As DevExpress.XtraEditors.HyperlinkLabelControl
    Friend WithEvents lblUpdates As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtName As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblDeactivate2 As FocusedTextBox.FocusedTextBox
    Friend WithEvents lblDeactivate1 As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lstPatterns As DevExpress.XtraEditors.ImageListBoxControl
    Friend WithEvents btnPatternsUpdate As DevExpress.XtraEditors.SimpleButton
End Class
