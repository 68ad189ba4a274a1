Partial Class frmSwimwear
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSwimwear))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabStyle = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.grpPic = New DevExpress.XtraEditors.GroupControl()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.tvStyleOptions = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txtStyleDescription = New System.Windows.Forms.TextBox()
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl25 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl49 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.seBNeckLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFNeckLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl94 = New DevExpress.XtraEditors.LabelControl()
        Me.btnBNeckReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFNeckReset = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl108 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl123 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl124 = New DevExpress.XtraEditors.LabelControl()
        Me.seBNeckUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFNeckUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCatalog = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCharts = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDefaults = New DevExpress.XtraBars.BarButtonItem()
        Me.tbGuideSheet = New DevExpress.XtraBars.BarButtonItem()
        Me.tbView = New DevExpress.XtraBars.BarSubItem()
        Me.tbZoomAll = New DevExpress.XtraBars.BarButtonItem()
        Me.tbZoomWin = New DevExpress.XtraBars.BarButtonItem()
        Me.tbFullScreen = New DevExpress.XtraBars.BarButtonItem()
        Me.tbDecimal = New DevExpress.XtraBars.BarButtonItem()
        Me.tbEase = New DevExpress.XtraBars.BarButtonItem()
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem()
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCalc = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.txtChartName = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl48 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.seBArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.btnBArmReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFArmReset = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl91 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl92 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.seBArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFArmUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.grpSkirtSettings = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl89 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl83 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfExtension = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCbExtension = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpShoulders = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbShoulderHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl80 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbShoulderLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl88 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl78 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbShoulderPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpCrotch = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl44 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkCrotchPanel = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbCrotchWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl96 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.picStylePicBack = New System.Windows.Forms.PictureBox()
        Me.grpPantyStretch = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl17 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbPantyStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.picStylePicFront = New System.Windows.Forms.PictureBox()
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpNeckSettings = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl41 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbNeckPoint = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbNeckWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbBNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbFNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl37 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl36 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbCfLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl79 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbRaiseWaist = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblRaise = New DevExpress.XtraEditors.LabelControl()
        Me.cmbArmhole = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl82 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbStrapWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl()
        Me.grpSeams = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl42 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.tabPatterns = New DevExpress.XtraTab.XtraTabControl()
        Me.tabPatt = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.tabDetails = New DevExpress.XtraTab.XtraTabControl()
        Me.tabSleeve = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.tabPocket = New DevExpress.XtraTab.XtraTabPage()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.CADLPocket = New CADEngine.NET.CADControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.CADUPocket = New CADEngine.NET.CADControl()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.tabFitDefaults = New DevExpress.XtraTab.XtraTabPage()
        Me.webSummary = New System.Windows.Forms.WebBrowser()
        Me.webDefaults = New System.Windows.Forms.WebBrowser()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabStyle.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPic.SuspendLayout()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        CType(Me.GroupControl25, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl25.SuspendLayout()
        Me.XtraScrollableControl49.SuspendLayout()
        CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl48.SuspendLayout()
        CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSkirtSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSkirtSettings.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShoulders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpShoulders.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCrotch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCrotch.SuspendLayout()
        Me.XtraScrollableControl44.SuspendLayout()
        CType(Me.chkCrotchPanel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCrotchWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPantyStretch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPantyStretch.SuspendLayout()
        Me.XtraScrollableControl17.SuspendLayout()
        CType(Me.cmbPantyStretch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNeckSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNeckSettings.SuspendLayout()
        Me.XtraScrollableControl41.SuspendLayout()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl37, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl37.SuspendLayout()
        Me.XtraScrollableControl36.SuspendLayout()
        CType(Me.cmbCfLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRaiseWaist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbStrapWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSeams, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSeams.SuspendLayout()
        Me.XtraScrollableControl42.SuspendLayout()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPatterns.SuspendLayout()
        Me.tabPatt.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetails.SuspendLayout()
        Me.tabSleeve.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.tabPocket.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        Me.tabFitDefaults.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 46.73328!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 53.26672!))
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl1, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tabPatterns, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1384, 800)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'XtraScrollableControl4
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.XtraScrollableControl4, 2)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(1378, 7)
        Me.XtraScrollableControl4.TabIndex = 21
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(649, 16)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(732, 781)
        Me.XtraScrollableControl1.TabIndex = 22
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(3, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(720, 754)
        Me.tabAll.TabIndex = 20
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabSettings})
        '
        'tabStyle
        '
        Me.tabStyle.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabStyle.Appearance.Header.Options.UseFont = True
        Me.tabStyle.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabStyle.Appearance.HeaderActive.Options.UseFont = True
        Me.tabStyle.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabStyle.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabStyle.Controls.Add(Me.PanelControl1)
        Me.tabStyle.Controls.Add(Me.PanelControl4)
        Me.tabStyle.Controls.Add(Me.grpPic)
        Me.tabStyle.Controls.Add(Me.GroupControl1)
        Me.tabStyle.Controls.Add(Me.GroupControl10)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(718, 710)
        Me.tabStyle.Text = "Style"
        '
        'PanelControl1
        '
        Me.PanelControl1.AutoSize = True
        Me.PanelControl1.Controls.Add(Me.CAD3)
        Me.PanelControl1.Location = New System.Drawing.Point(279, 382)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(245, 223)
        Me.PanelControl1.TabIndex = 136
        '
        'CAD3
        '
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Location = New System.Drawing.Point(2, 2)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(241, 219)
        Me.CAD3.TabIndex = 0
        '
        'PanelControl4
        '
        Me.PanelControl4.AutoSize = True
        Me.PanelControl4.Controls.Add(Me.CAD2)
        Me.PanelControl4.Location = New System.Drawing.Point(11, 382)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(256, 223)
        Me.PanelControl4.TabIndex = 137
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 2)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(252, 219)
        Me.CAD2.TabIndex = 0
        '
        'grpPic
        '
        Me.grpPic.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPic.Appearance.Options.UseBackColor = True
        Me.grpPic.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpPic.AppearanceCaption.Options.UseFont = True
        Me.grpPic.Controls.Add(Me.picFront)
        Me.grpPic.Location = New System.Drawing.Point(11, 14)
        Me.grpPic.Name = "grpPic"
        Me.grpPic.Size = New System.Drawing.Size(256, 364)
        Me.grpPic.TabIndex = 133
        Me.grpPic.Text = "Style"
        '
        'picFront
        '
        Me.picFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(2, 25)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(252, 337)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 125
        Me.picFront.TabStop = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.tvStyleOptions)
        Me.GroupControl1.Location = New System.Drawing.Point(279, 14)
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
        Me.tvStyleOptions.Location = New System.Drawing.Point(2, 25)
        Me.tvStyleOptions.Name = "tvStyleOptions"
        Me.tvStyleOptions.SelectedImageIndex = 0
        Me.tvStyleOptions.ShowPlusMinus = False
        Me.tvStyleOptions.Size = New System.Drawing.Size(241, 337)
        Me.tvStyleOptions.TabIndex = 329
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
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.txtStyleDescription)
        Me.GroupControl10.Location = New System.Drawing.Point(11, 611)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(513, 84)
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
        Me.txtStyleDescription.Size = New System.Drawing.Size(509, 57)
        Me.txtStyleDescription.TabIndex = 2
        '
        'tabSettings
        '
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.GroupControl25)
        Me.tabSettings.Controls.Add(Me.GroupControl3)
        Me.tabSettings.Controls.Add(Me.grpSkirtSettings)
        Me.tabSettings.Controls.Add(Me.grpShoulders)
        Me.tabSettings.Controls.Add(Me.grpCrotch)
        Me.tabSettings.Controls.Add(Me.picStylePicBack)
        Me.tabSettings.Controls.Add(Me.grpPantyStretch)
        Me.tabSettings.Controls.Add(Me.picStylePicFront)
        Me.tabSettings.Controls.Add(Me.GroupControl9)
        Me.tabSettings.Controls.Add(Me.grpNeckSettings)
        Me.tabSettings.Controls.Add(Me.GroupControl37)
        Me.tabSettings.Controls.Add(Me.grpSeams)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(718, 710)
        Me.tabSettings.Text = "Settings"
        '
        'GroupControl25
        '
        Me.GroupControl25.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl25.Appearance.Options.UseBackColor = True
        Me.GroupControl25.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl25.AppearanceCaption.Options.UseFont = True
        Me.GroupControl25.Controls.Add(Me.XtraScrollableControl49)
        Me.GroupControl25.Location = New System.Drawing.Point(247, 345)
        Me.GroupControl25.Name = "GroupControl25"
        Me.GroupControl25.Size = New System.Drawing.Size(222, 120)
        Me.GroupControl25.TabIndex = 160
        Me.GroupControl25.Text = "Neckline Shape"
        '
        'XtraScrollableControl49
        '
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.seBNeckLeftRight)
        Me.XtraScrollableControl49.Controls.Add(Me.seFNeckLeftRight)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl94)
        Me.XtraScrollableControl49.Controls.Add(Me.btnBNeckReset)
        Me.XtraScrollableControl49.Controls.Add(Me.btnFNeckReset)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl108)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl123)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl124)
        Me.XtraScrollableControl49.Controls.Add(Me.seBNeckUpDown)
        Me.XtraScrollableControl49.Controls.Add(Me.seFNeckUpDown)
        Me.XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(218, 93)
        Me.XtraScrollableControl49.TabIndex = 0
        '
        'seBNeckLeftRight
        '
        Me.seBNeckLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckLeftRight.Location = New System.Drawing.Point(118, 58)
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
        Me.seFNeckLeftRight.Location = New System.Drawing.Point(118, 30)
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
        Me.LabelControl94.Location = New System.Drawing.Point(121, 10)
        Me.LabelControl94.Name = "LabelControl94"
        Me.LabelControl94.Size = New System.Drawing.Size(65, 16)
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
        Me.btnBNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBNeckReset.ImageOptions.Image = CType(resources.GetObject("btnBNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBNeckReset.Location = New System.Drawing.Point(186, 56)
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
        Me.btnFNeckReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFNeckReset.ImageOptions.Image = CType(resources.GetObject("btnFNeckReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFNeckReset.Location = New System.Drawing.Point(186, 28)
        Me.btnFNeckReset.Name = "btnFNeckReset"
        Me.btnFNeckReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFNeckReset.TabIndex = 47
        '
        'LabelControl108
        '
        Me.LabelControl108.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl108.Appearance.Options.UseFont = True
        Me.LabelControl108.Location = New System.Drawing.Point(57, 10)
        Me.LabelControl108.Name = "LabelControl108"
        Me.LabelControl108.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl108.TabIndex = 31
        Me.LabelControl108.Text = "Up/Down"
        '
        'LabelControl123
        '
        Me.LabelControl123.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl123.Appearance.Options.UseFont = True
        Me.LabelControl123.Location = New System.Drawing.Point(7, 36)
        Me.LabelControl123.Name = "LabelControl123"
        Me.LabelControl123.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl123.TabIndex = 31
        Me.LabelControl123.Text = "Front:"
        '
        'LabelControl124
        '
        Me.LabelControl124.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl124.Appearance.Options.UseFont = True
        Me.LabelControl124.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl124.Name = "LabelControl124"
        Me.LabelControl124.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl124.TabIndex = 30
        Me.LabelControl124.Text = "Back:"
        '
        'seBNeckUpDown
        '
        Me.seBNeckUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBNeckUpDown.Location = New System.Drawing.Point(57, 58)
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
        Me.seFNeckUpDown.Location = New System.Drawing.Point(57, 30)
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbEase, Me.tbView, Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbGuideSheet, Me.tbCatalog, Me.tbSave, Me.tbPrint, Me.tbHelp, Me.tbCalc, Me.txtChartName})
        Me.barTools.MaxItemId = 29
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCatalog, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCharts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDefaults, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbGuideSheet, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbView, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbSave, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbPrint, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCalc, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.txtChartName, True)})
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
        Me.tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.tbCatalog.Id = 10
        Me.tbCatalog.ImageOptions.Image = CType(resources.GetObject("tbCatalog.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCatalog.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbCatalog.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCatalog.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbCatalog.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCatalog.Name = "tbCatalog"
        Me.tbCatalog.Tag = "tbCatalog"
        '
        'tbCharts
        '
        Me.tbCharts.Caption = "Charts"
        Me.tbCharts.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCharts.Id = 7
        Me.tbCharts.ImageOptions.Image = CType(resources.GetObject("tbCharts.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCharts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbCharts.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCharts.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbCharts.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.Tag = "tbCharts"
        '
        'tbDefaults
        '
        Me.tbDefaults.Caption = "Defaults"
        Me.tbDefaults.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbDefaults.Id = 8
        Me.tbDefaults.ImageOptions.Image = CType(resources.GetObject("tbDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tbDefaults.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbDefaults.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDefaults.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbDefaults.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDefaults.Name = "tbDefaults"
        Me.tbDefaults.Tag = "tbDefaults"
        '
        'tbGuideSheet
        '
        Me.tbGuideSheet.Caption = "Guide Sheet"
        Me.tbGuideSheet.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbGuideSheet.Id = 9
        Me.tbGuideSheet.ImageOptions.Image = CType(resources.GetObject("tbGuideSheet.ImageOptions.Image"), System.Drawing.Image)
        Me.tbGuideSheet.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.tbView.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbView.ItemAppearance.Normal.Options.UseFont = True
        Me.tbView.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbView.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomAll, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbZoomWin, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbFullScreen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbDecimal, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbEase, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.tbView.Name = "tbView"
        '
        'tbZoomAll
        '
        Me.tbZoomAll.Caption = "Zoom All"
        Me.tbZoomAll.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbZoomAll.Id = 0
        Me.tbZoomAll.ImageOptions.Image = CType(resources.GetObject("tbZoomAll.ImageOptions.Image"), System.Drawing.Image)
        Me.tbZoomAll.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.tbZoomWin.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.tbFullScreen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.tbDecimal.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbDecimal.ItemAppearance.Normal.Options.UseFont = True
        Me.tbDecimal.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbDecimal.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbDecimal.Name = "tbDecimal"
        Me.tbDecimal.Tag = "tbDecimal"
        '
        'tbEase
        '
        Me.tbEase.Caption = "Ease Chart"
        Me.tbEase.CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        Me.tbEase.Id = 4
        Me.tbEase.ImageOptions.Image = CType(resources.GetObject("tbEase.ImageOptions.Image"), System.Drawing.Image)
        Me.tbEase.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbEase.ItemAppearance.Normal.Options.UseFont = True
        Me.tbEase.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbEase.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbEase.Name = "tbEase"
        Me.tbEase.Tag = "tbEase"
        '
        'tbSave
        '
        Me.tbSave.Caption = "Save"
        Me.tbSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbSave.Id = 11
        Me.tbSave.ImageOptions.Image = CType(resources.GetObject("tbSave.ImageOptions.Image"), System.Drawing.Image)
        Me.tbSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.tbPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.tbHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        Me.tbCalc.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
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
        'txtChartName
        '
        Me.txtChartName.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.txtChartName.Caption = "Chart Name:"
        Me.txtChartName.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.txtChartName.Id = 28
        Me.txtChartName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtChartName.ItemAppearance.Normal.Options.UseFont = True
        Me.txtChartName.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtChartName.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.txtChartName.Name = "txtChartName"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1384, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 849)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1384, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 800)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1384, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 800)
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl48)
        Me.GroupControl3.Location = New System.Drawing.Point(247, 485)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(222, 120)
        Me.GroupControl3.TabIndex = 159
        Me.GroupControl3.Text = "Armhole Shape"
        '
        'XtraScrollableControl48
        '
        Me.XtraScrollableControl48.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl48.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl48.Controls.Add(Me.seBArmLeftRight)
        Me.XtraScrollableControl48.Controls.Add(Me.seFArmLeftRight)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl2)
        Me.XtraScrollableControl48.Controls.Add(Me.btnBArmReset)
        Me.XtraScrollableControl48.Controls.Add(Me.btnFArmReset)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl91)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl92)
        Me.XtraScrollableControl48.Controls.Add(Me.LabelControl22)
        Me.XtraScrollableControl48.Controls.Add(Me.seBArmUpDown)
        Me.XtraScrollableControl48.Controls.Add(Me.seFArmUpDown)
        Me.XtraScrollableControl48.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl48.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl48.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl48.Name = "XtraScrollableControl48"
        Me.XtraScrollableControl48.Size = New System.Drawing.Size(218, 93)
        Me.XtraScrollableControl48.TabIndex = 0
        '
        'seBArmLeftRight
        '
        Me.seBArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmLeftRight.Location = New System.Drawing.Point(118, 59)
        Me.seBArmLeftRight.Name = "seBArmLeftRight"
        Me.seBArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBArmLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBArmLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seBArmLeftRight.TabIndex = 132
        '
        'seFArmLeftRight
        '
        Me.seFArmLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFArmLeftRight.Location = New System.Drawing.Point(118, 31)
        Me.seFArmLeftRight.Name = "seFArmLeftRight"
        Me.seFArmLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFArmLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFArmLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seFArmLeftRight.TabIndex = 132
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(121, 11)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl2.TabIndex = 31
        Me.LabelControl2.Text = "Left/Right"
        '
        'btnBArmReset
        '
        Me.btnBArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBArmReset.Appearance.Options.UseBackColor = True
        Me.btnBArmReset.Appearance.Options.UseFont = True
        Me.btnBArmReset.AutoSize = True
        Me.btnBArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnBArmReset.ImageOptions.Image = CType(resources.GetObject("btnBArmReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBArmReset.Location = New System.Drawing.Point(186, 57)
        Me.btnBArmReset.Name = "btnBArmReset"
        Me.btnBArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBArmReset.TabIndex = 47
        '
        'btnFArmReset
        '
        Me.btnFArmReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFArmReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFArmReset.Appearance.Options.UseBackColor = True
        Me.btnFArmReset.Appearance.Options.UseFont = True
        Me.btnFArmReset.AutoSize = True
        Me.btnFArmReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnFArmReset.ImageOptions.Image = CType(resources.GetObject("btnFArmReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFArmReset.Location = New System.Drawing.Point(186, 29)
        Me.btnFArmReset.Name = "btnFArmReset"
        Me.btnFArmReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFArmReset.TabIndex = 47
        '
        'LabelControl91
        '
        Me.LabelControl91.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl91.Appearance.Options.UseFont = True
        Me.LabelControl91.Location = New System.Drawing.Point(57, 11)
        Me.LabelControl91.Name = "LabelControl91"
        Me.LabelControl91.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl91.TabIndex = 31
        Me.LabelControl91.Text = "Up/Down"
        '
        'LabelControl92
        '
        Me.LabelControl92.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl92.Appearance.Options.UseFont = True
        Me.LabelControl92.Location = New System.Drawing.Point(7, 36)
        Me.LabelControl92.Name = "LabelControl92"
        Me.LabelControl92.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl92.TabIndex = 31
        Me.LabelControl92.Text = "Front:"
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(7, 61)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl22.TabIndex = 30
        Me.LabelControl22.Text = "Back:"
        '
        'seBArmUpDown
        '
        Me.seBArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBArmUpDown.Location = New System.Drawing.Point(57, 59)
        Me.seBArmUpDown.Name = "seBArmUpDown"
        Me.seBArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBArmUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seBArmUpDown.TabIndex = 132
        '
        'seFArmUpDown
        '
        Me.seFArmUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFArmUpDown.Location = New System.Drawing.Point(57, 31)
        Me.seFArmUpDown.MenuManager = Me.barTools
        Me.seFArmUpDown.Name = "seFArmUpDown"
        Me.seFArmUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFArmUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFArmUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFArmUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFArmUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seFArmUpDown.TabIndex = 132
        '
        'grpSkirtSettings
        '
        Me.grpSkirtSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSkirtSettings.Appearance.Options.UseBackColor = True
        Me.grpSkirtSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpSkirtSettings.AppearanceCaption.Options.UseFont = True
        Me.grpSkirtSettings.Controls.Add(Me.XtraScrollableControl3)
        Me.grpSkirtSettings.Location = New System.Drawing.Point(18, 485)
        Me.grpSkirtSettings.Name = "grpSkirtSettings"
        Me.grpSkirtSettings.Size = New System.Drawing.Size(210, 152)
        Me.grpSkirtSettings.TabIndex = 158
        Me.grpSkirtSettings.Text = "Skirt Settings"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.cmbLength)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl89)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl39)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl83)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl38)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbFlare)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbCfExtension)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbCbExtension)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(206, 125)
        Me.XtraScrollableControl3.TabIndex = 0
        '
        'cmbLength
        '
        Me.cmbLength.Enabled = False
        Me.cmbLength.Location = New System.Drawing.Point(131, 12)
        Me.cmbLength.Name = "cmbLength"
        Me.cmbLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbLength.Properties.Appearance.Options.UseFont = True
        Me.cmbLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbLength.TabIndex = 152
        '
        'LabelControl89
        '
        Me.LabelControl89.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl89.Appearance.Options.UseFont = True
        Me.LabelControl89.Location = New System.Drawing.Point(10, 16)
        Me.LabelControl89.Name = "LabelControl89"
        Me.LabelControl89.Size = New System.Drawing.Size(51, 16)
        Me.LabelControl89.TabIndex = 151
        Me.LabelControl89.Text = "Length:"
        '
        'LabelControl39
        '
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Location = New System.Drawing.Point(11, 95)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(92, 16)
        Me.LabelControl39.TabIndex = 160
        Me.LabelControl39.Text = "Cb/Extension:"
        '
        'LabelControl83
        '
        Me.LabelControl83.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl83.Appearance.Options.UseFont = True
        Me.LabelControl83.Location = New System.Drawing.Point(11, 40)
        Me.LabelControl83.Name = "LabelControl83"
        Me.LabelControl83.Size = New System.Drawing.Size(38, 16)
        Me.LabelControl83.TabIndex = 153
        Me.LabelControl83.Text = "Flare:"
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Appearance.Options.UseFont = True
        Me.LabelControl38.Location = New System.Drawing.Point(10, 67)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(89, 16)
        Me.LabelControl38.TabIndex = 161
        Me.LabelControl38.Text = "Cf/Extension:"
        '
        'cmbFlare
        '
        Me.cmbFlare.Enabled = False
        Me.cmbFlare.Location = New System.Drawing.Point(131, 38)
        Me.cmbFlare.Name = "cmbFlare"
        Me.cmbFlare.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFlare.Properties.Appearance.Options.UseFont = True
        Me.cmbFlare.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFlare.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFlare.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFlare.Size = New System.Drawing.Size(65, 20)
        Me.cmbFlare.TabIndex = 154
        '
        'cmbCfExtension
        '
        Me.cmbCfExtension.Enabled = False
        Me.cmbCfExtension.Location = New System.Drawing.Point(131, 65)
        Me.cmbCfExtension.Name = "cmbCfExtension"
        Me.cmbCfExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCfExtension.Properties.Appearance.Options.UseFont = True
        Me.cmbCfExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfExtension.Size = New System.Drawing.Size(65, 20)
        Me.cmbCfExtension.TabIndex = 158
        '
        'cmbCbExtension
        '
        Me.cmbCbExtension.Enabled = False
        Me.cmbCbExtension.Location = New System.Drawing.Point(131, 93)
        Me.cmbCbExtension.Name = "cmbCbExtension"
        Me.cmbCbExtension.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCbExtension.Properties.Appearance.Options.UseFont = True
        Me.cmbCbExtension.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCbExtension.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCbExtension.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCbExtension.Size = New System.Drawing.Size(65, 20)
        Me.cmbCbExtension.TabIndex = 157
        '
        'grpShoulders
        '
        Me.grpShoulders.Appearance.BackColor = System.Drawing.Color.White
        Me.grpShoulders.Appearance.Options.UseBackColor = True
        Me.grpShoulders.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpShoulders.AppearanceCaption.Options.UseFont = True
        Me.grpShoulders.Controls.Add(Me.XtraScrollableControl2)
        Me.grpShoulders.Location = New System.Drawing.Point(18, 345)
        Me.grpShoulders.Name = "grpShoulders"
        Me.grpShoulders.Size = New System.Drawing.Size(210, 120)
        Me.grpShoulders.TabIndex = 157
        Me.grpShoulders.Text = "Shoulder Settings"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShoulderHeight)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl80)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShoulderLength)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl88)
        Me.XtraScrollableControl2.Controls.Add(Me.LabelControl78)
        Me.XtraScrollableControl2.Controls.Add(Me.cmbShoulderPoint)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl2.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(206, 93)
        Me.XtraScrollableControl2.TabIndex = 0
        '
        'cmbShoulderHeight
        '
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(131, 34)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(65, 20)
        Me.cmbShoulderHeight.TabIndex = 148
        '
        'LabelControl80
        '
        Me.LabelControl80.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl80.Appearance.Options.UseFont = True
        Me.LabelControl80.Location = New System.Drawing.Point(10, 11)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(113, 16)
        Me.LabelControl80.TabIndex = 144
        Me.LabelControl80.Text = "Shoulder Length:"
        '
        'cmbShoulderLength
        '
        Me.cmbShoulderLength.Location = New System.Drawing.Point(131, 8)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbShoulderLength.TabIndex = 146
        '
        'LabelControl88
        '
        Me.LabelControl88.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl88.Appearance.Options.UseFont = True
        Me.LabelControl88.Location = New System.Drawing.Point(10, 37)
        Me.LabelControl88.Name = "LabelControl88"
        Me.LabelControl88.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl88.TabIndex = 147
        Me.LabelControl88.Text = "Shoulder Height:"
        '
        'LabelControl78
        '
        Me.LabelControl78.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl78.Appearance.Options.UseFont = True
        Me.LabelControl78.Location = New System.Drawing.Point(10, 62)
        Me.LabelControl78.Name = "LabelControl78"
        Me.LabelControl78.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl78.TabIndex = 149
        Me.LabelControl78.Text = "Shoulder Point:"
        '
        'cmbShoulderPoint
        '
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(131, 59)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(65, 20)
        Me.cmbShoulderPoint.TabIndex = 150
        '
        'grpCrotch
        '
        Me.grpCrotch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCrotch.Appearance.Options.UseBackColor = True
        Me.grpCrotch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpCrotch.AppearanceCaption.Options.UseFont = True
        Me.grpCrotch.Controls.Add(Me.XtraScrollableControl44)
        Me.grpCrotch.Location = New System.Drawing.Point(488, 18)
        Me.grpCrotch.Name = "grpCrotch"
        Me.grpCrotch.Size = New System.Drawing.Size(201, 129)
        Me.grpCrotch.TabIndex = 156
        Me.grpCrotch.Text = "Crotch Settings"
        '
        'XtraScrollableControl44
        '
        Me.XtraScrollableControl44.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl44.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl44.Controls.Add(Me.chkCrotchPanel)
        Me.XtraScrollableControl44.Controls.Add(Me.cmbCrotchWidth)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl44.Controls.Add(Me.LabelControl1)
        Me.XtraScrollableControl44.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl44.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl44.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl44.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl44.Name = "XtraScrollableControl44"
        Me.XtraScrollableControl44.Size = New System.Drawing.Size(197, 102)
        Me.XtraScrollableControl44.TabIndex = 0
        '
        'chkCrotchPanel
        '
        Me.chkCrotchPanel.Location = New System.Drawing.Point(10, 69)
        Me.chkCrotchPanel.Name = "chkCrotchPanel"
        Me.chkCrotchPanel.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCrotchPanel.Properties.Appearance.Options.UseFont = True
        Me.chkCrotchPanel.Properties.Caption = "Crotch Panel"
        Me.chkCrotchPanel.Size = New System.Drawing.Size(140, 20)
        Me.chkCrotchPanel.TabIndex = 138
        '
        'cmbCrotchWidth
        '
        Me.cmbCrotchWidth.Location = New System.Drawing.Point(117, 14)
        Me.cmbCrotchWidth.Name = "cmbCrotchWidth"
        Me.cmbCrotchWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCrotchWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbCrotchWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCrotchWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCrotchWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCrotchWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbCrotchWidth.TabIndex = 45
        '
        'LabelControl96
        '
        Me.LabelControl96.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl96.Appearance.Options.UseFont = True
        Me.LabelControl96.Location = New System.Drawing.Point(10, 17)
        Me.LabelControl96.Name = "LabelControl96"
        Me.LabelControl96.Size = New System.Drawing.Size(87, 16)
        Me.LabelControl96.TabIndex = 44
        Me.LabelControl96.Text = "Crotch Width"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl1.Location = New System.Drawing.Point(19, 52)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(150, 2)
        Me.LabelControl1.TabIndex = 159
        '
        'picStylePicBack
        '
        Me.picStylePicBack.Location = New System.Drawing.Point(603, 510)
        Me.picStylePicBack.Name = "picStylePicBack"
        Me.picStylePicBack.Size = New System.Drawing.Size(70, 28)
        Me.picStylePicBack.TabIndex = 128
        Me.picStylePicBack.TabStop = False
        Me.picStylePicBack.Visible = False
        '
        'grpPantyStretch
        '
        Me.grpPantyStretch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPantyStretch.Appearance.Options.UseBackColor = True
        Me.grpPantyStretch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpPantyStretch.AppearanceCaption.Options.UseFont = True
        Me.grpPantyStretch.Controls.Add(Me.XtraScrollableControl17)
        Me.grpPantyStretch.Location = New System.Drawing.Point(247, 89)
        Me.grpPantyStretch.Name = "grpPantyStretch"
        Me.grpPantyStretch.Size = New System.Drawing.Size(222, 72)
        Me.grpPantyStretch.TabIndex = 155
        Me.grpPantyStretch.Text = "Panty Stretch Type"
        '
        'XtraScrollableControl17
        '
        Me.XtraScrollableControl17.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl17.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl17.Controls.Add(Me.cmbPantyStretch)
        Me.XtraScrollableControl17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl17.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl17.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl17.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl17.Name = "XtraScrollableControl17"
        Me.XtraScrollableControl17.Size = New System.Drawing.Size(218, 45)
        Me.XtraScrollableControl17.TabIndex = 0
        '
        'cmbPantyStretch
        '
        Me.cmbPantyStretch.EditValue = ""
        Me.cmbPantyStretch.Location = New System.Drawing.Point(8, 10)
        Me.cmbPantyStretch.Name = "cmbPantyStretch"
        Me.cmbPantyStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbPantyStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbPantyStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantyStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPantyStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantyStretch.Size = New System.Drawing.Size(196, 20)
        Me.cmbPantyStretch.TabIndex = 22
        '
        'picStylePicFront
        '
        Me.picStylePicFront.Location = New System.Drawing.Point(603, 477)
        Me.picStylePicFront.Name = "picStylePicFront"
        Me.picStylePicFront.Size = New System.Drawing.Size(69, 27)
        Me.picStylePicFront.TabIndex = 127
        Me.picStylePicFront.TabStop = False
        Me.picStylePicFront.Visible = False
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.XtraScrollableControl7)
        Me.GroupControl9.Location = New System.Drawing.Point(247, 18)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(222, 62)
        Me.GroupControl9.TabIndex = 128
        Me.GroupControl9.Text = "Stretch Type"
        '
        'XtraScrollableControl7
        '
        Me.XtraScrollableControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl7.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl7.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl7.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl7.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl7.Name = "XtraScrollableControl7"
        Me.XtraScrollableControl7.Size = New System.Drawing.Size(218, 35)
        Me.XtraScrollableControl7.TabIndex = 0
        '
        'cmbStretch
        '
        Me.cmbStretch.Location = New System.Drawing.Point(8, 6)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStretch.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStretch.Size = New System.Drawing.Size(196, 20)
        Me.cmbStretch.TabIndex = 34
        '
        'grpNeckSettings
        '
        Me.grpNeckSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpNeckSettings.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpNeckSettings.Appearance.Options.UseBackColor = True
        Me.grpNeckSettings.Appearance.Options.UseFont = True
        Me.grpNeckSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpNeckSettings.AppearanceCaption.Options.UseFont = True
        Me.grpNeckSettings.Controls.Add(Me.XtraScrollableControl41)
        Me.grpNeckSettings.Location = New System.Drawing.Point(241, 185)
        Me.grpNeckSettings.Name = "grpNeckSettings"
        Me.grpNeckSettings.Size = New System.Drawing.Size(222, 144)
        Me.grpNeckSettings.TabIndex = 23
        Me.grpNeckSettings.Text = "Neckline Settings"
        '
        'XtraScrollableControl41
        '
        Me.XtraScrollableControl41.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl41.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckPoint)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbNeckWidth)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl57)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl58)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbBNeckDepth)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl59)
        Me.XtraScrollableControl41.Controls.Add(Me.LabelControl60)
        Me.XtraScrollableControl41.Controls.Add(Me.cmbFNeckDepth)
        Me.XtraScrollableControl41.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl41.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.XtraScrollableControl41.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl41.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl41.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl41.Name = "XtraScrollableControl41"
        Me.XtraScrollableControl41.Size = New System.Drawing.Size(218, 117)
        Me.XtraScrollableControl41.TabIndex = 0
        '
        'cmbNeckPoint
        '
        Me.cmbNeckPoint.Location = New System.Drawing.Point(140, 84)
        Me.cmbNeckPoint.Name = "cmbNeckPoint"
        Me.cmbNeckPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNeckPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckPoint.Size = New System.Drawing.Size(65, 20)
        Me.cmbNeckPoint.TabIndex = 36
        '
        'cmbNeckWidth
        '
        Me.cmbNeckWidth.Location = New System.Drawing.Point(140, 58)
        Me.cmbNeckWidth.Name = "cmbNeckWidth"
        Me.cmbNeckWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbNeckWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbNeckWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbNeckWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbNeckWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbNeckWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbNeckWidth.TabIndex = 35
        '
        'LabelControl57
        '
        Me.LabelControl57.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl57.Appearance.Options.UseFont = True
        Me.LabelControl57.Location = New System.Drawing.Point(8, 86)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(76, 16)
        Me.LabelControl57.TabIndex = 34
        Me.LabelControl57.Text = "Neck Point:"
        '
        'LabelControl58
        '
        Me.LabelControl58.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl58.Appearance.Options.UseFont = True
        Me.LabelControl58.Location = New System.Drawing.Point(8, 60)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(81, 16)
        Me.LabelControl58.TabIndex = 33
        Me.LabelControl58.Text = "Neck Width:"
        '
        'cmbBNeckDepth
        '
        Me.cmbBNeckDepth.Location = New System.Drawing.Point(139, 32)
        Me.cmbBNeckDepth.Name = "cmbBNeckDepth"
        Me.cmbBNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBNeckDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbBNeckDepth.TabIndex = 30
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(7, 35)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(118, 16)
        Me.LabelControl59.TabIndex = 24
        Me.LabelControl59.Text = "Back Neck Depth:"
        '
        'LabelControl60
        '
        Me.LabelControl60.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl60.Appearance.Options.UseFont = True
        Me.LabelControl60.Location = New System.Drawing.Point(7, 9)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(122, 16)
        Me.LabelControl60.TabIndex = 23
        Me.LabelControl60.Text = "Front Neck Depth:"
        '
        'cmbFNeckDepth
        '
        Me.cmbFNeckDepth.EditValue = ""
        Me.cmbFNeckDepth.Location = New System.Drawing.Point(139, 6)
        Me.cmbFNeckDepth.Name = "cmbFNeckDepth"
        Me.cmbFNeckDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFNeckDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFNeckDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFNeckDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFNeckDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFNeckDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbFNeckDepth.TabIndex = 22
        '
        'GroupControl37
        '
        Me.GroupControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl37.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl37.Appearance.Options.UseBackColor = True
        Me.GroupControl37.Appearance.Options.UseFont = True
        Me.GroupControl37.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl37.AppearanceCaption.Options.UseFont = True
        Me.GroupControl37.Controls.Add(Me.XtraScrollableControl36)
        Me.GroupControl37.Location = New System.Drawing.Point(18, 89)
        Me.GroupControl37.Name = "GroupControl37"
        Me.GroupControl37.Size = New System.Drawing.Size(210, 242)
        Me.GroupControl37.TabIndex = 22
        Me.GroupControl37.Text = "Settings"
        '
        'XtraScrollableControl36
        '
        Me.XtraScrollableControl36.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl36.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl36.Controls.Add(Me.cmbCfLength)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl24)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl3)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbHipDepth)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl79)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbRaiseWaist)
        Me.XtraScrollableControl36.Controls.Add(Me.lblRaise)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbArmhole)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl82)
        Me.XtraScrollableControl36.Controls.Add(Me.cmbStrapWidth)
        Me.XtraScrollableControl36.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl36.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl36.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl36.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl36.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl36.Name = "XtraScrollableControl36"
        Me.XtraScrollableControl36.Size = New System.Drawing.Size(206, 215)
        Me.XtraScrollableControl36.TabIndex = 0
        '
        'cmbCfLength
        '
        Me.cmbCfLength.Location = New System.Drawing.Point(131, 15)
        Me.cmbCfLength.Name = "cmbCfLength"
        Me.cmbCfLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbCfLength.Properties.Appearance.Options.UseFont = True
        Me.cmbCfLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCfLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbCfLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCfLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbCfLength.TabIndex = 158
        '
        'LabelControl24
        '
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(11, 17)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(111, 16)
        Me.LabelControl24.TabIndex = 157
        Me.LabelControl24.Text = "Cf/Front Length:"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl3.Location = New System.Drawing.Point(38, 157)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl3.TabIndex = 159
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.LabelControl44.Appearance.Options.UseBackColor = True
        Me.LabelControl44.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl44.Location = New System.Drawing.Point(38, 77)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(115, 2)
        Me.LabelControl44.TabIndex = 159
        '
        'cmbHipDepth
        '
        Me.cmbHipDepth.Location = New System.Drawing.Point(131, 173)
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
        Me.LabelControl79.Location = New System.Drawing.Point(12, 175)
        Me.LabelControl79.Name = "LabelControl79"
        Me.LabelControl79.Size = New System.Drawing.Size(70, 16)
        Me.LabelControl79.TabIndex = 36
        Me.LabelControl79.Text = "Hip Depth:"
        '
        'cmbRaiseWaist
        '
        Me.cmbRaiseWaist.Enabled = False
        Me.cmbRaiseWaist.Location = New System.Drawing.Point(131, 125)
        Me.cmbRaiseWaist.Name = "cmbRaiseWaist"
        Me.cmbRaiseWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbRaiseWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbRaiseWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRaiseWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRaiseWaist.Size = New System.Drawing.Size(65, 20)
        Me.cmbRaiseWaist.TabIndex = 156
        '
        'lblRaise
        '
        Me.lblRaise.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaise.Appearance.Options.UseFont = True
        Me.lblRaise.Location = New System.Drawing.Point(12, 127)
        Me.lblRaise.Name = "lblRaise"
        Me.lblRaise.Size = New System.Drawing.Size(104, 16)
        Me.lblRaise.TabIndex = 155
        Me.lblRaise.Text = "Raise Waistline:"
        '
        'cmbArmhole
        '
        Me.cmbArmhole.Location = New System.Drawing.Point(131, 44)
        Me.cmbArmhole.Name = "cmbArmhole"
        Me.cmbArmhole.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbArmhole.Properties.Appearance.Options.UseFont = True
        Me.cmbArmhole.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbArmhole.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbArmhole.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbArmhole.Size = New System.Drawing.Size(65, 20)
        Me.cmbArmhole.TabIndex = 145
        '
        'LabelControl82
        '
        Me.LabelControl82.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl82.Appearance.Options.UseFont = True
        Me.LabelControl82.Location = New System.Drawing.Point(12, 46)
        Me.LabelControl82.Name = "LabelControl82"
        Me.LabelControl82.Size = New System.Drawing.Size(102, 16)
        Me.LabelControl82.TabIndex = 143
        Me.LabelControl82.Text = "Armhole Depth:"
        '
        'cmbStrapWidth
        '
        Me.cmbStrapWidth.Location = New System.Drawing.Point(131, 96)
        Me.cmbStrapWidth.Name = "cmbStrapWidth"
        Me.cmbStrapWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbStrapWidth.Properties.Appearance.Options.UseFont = True
        Me.cmbStrapWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStrapWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbStrapWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbStrapWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbStrapWidth.TabIndex = 32
        '
        'LabelControl71
        '
        Me.LabelControl71.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl71.Appearance.Options.UseFont = True
        Me.LabelControl71.Location = New System.Drawing.Point(12, 98)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(85, 16)
        Me.LabelControl71.TabIndex = 26
        Me.LabelControl71.Text = "Strap Width:"
        '
        'grpSeams
        '
        Me.grpSeams.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSeams.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpSeams.Appearance.Options.UseBackColor = True
        Me.grpSeams.Appearance.Options.UseFont = True
        Me.grpSeams.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpSeams.AppearanceCaption.Options.UseFont = True
        Me.grpSeams.Controls.Add(Me.XtraScrollableControl42)
        Me.grpSeams.Location = New System.Drawing.Point(20, 18)
        Me.grpSeams.Name = "grpSeams"
        Me.grpSeams.Size = New System.Drawing.Size(208, 62)
        Me.grpSeams.TabIndex = 12
        Me.grpSeams.Text = "Seams"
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
        Me.XtraScrollableControl42.Size = New System.Drawing.Size(204, 35)
        Me.XtraScrollableControl42.TabIndex = 0
        '
        'LabelControl67
        '
        Me.LabelControl67.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl67.Appearance.Options.UseFont = True
        Me.LabelControl67.Location = New System.Drawing.Point(10, 8)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(49, 16)
        Me.LabelControl67.TabIndex = 23
        Me.LabelControl67.Text = "Seams:"
        '
        'cmbSeams
        '
        Me.cmbSeams.Location = New System.Drawing.Point(129, 6)
        Me.cmbSeams.Name = "cmbSeams"
        Me.cmbSeams.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSeams.Properties.Appearance.Options.UseFont = True
        Me.cmbSeams.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSeams.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbSeams.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSeams.Size = New System.Drawing.Size(65, 20)
        Me.cmbSeams.TabIndex = 22
        '
        'tabPatterns
        '
        Me.tabPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.Appearance.Options.UseFont = True
        Me.tabPatterns.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.AppearancePage.Header.Options.UseFont = True
        Me.tabPatterns.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabPatterns.Location = New System.Drawing.Point(3, 16)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.SelectedTabPage = Me.tabPatt
        Me.tabPatterns.Size = New System.Drawing.Size(640, 781)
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
        Me.tabPatt.Size = New System.Drawing.Size(586, 698)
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
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(586, 698)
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
        Me.tabDetails.Location = New System.Drawing.Point(3, 429)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.SelectedTabPage = Me.tabSleeve
        Me.tabDetails.Size = New System.Drawing.Size(580, 266)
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
        Me.tabSleeve.Size = New System.Drawing.Size(578, 217)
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
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(578, 217)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'PanelControl2
        '
        Me.PanelControl2.AutoSize = True
        Me.PanelControl2.Controls.Add(Me.CADSleeve)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(292, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(283, 211)
        Me.PanelControl2.TabIndex = 123
        '
        'CADSleeve
        '
        Me.CADSleeve.BackColor = System.Drawing.Color.White
        Me.CADSleeve.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADSleeve.Location = New System.Drawing.Point(2, 2)
        Me.CADSleeve.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADSleeve.Name = "CADSleeve"
        Me.CADSleeve.Size = New System.Drawing.Size(279, 207)
        Me.CADSleeve.TabIndex = 0
        '
        'PanelControl3
        '
        Me.PanelControl3.AutoSize = True
        Me.PanelControl3.Controls.Add(Me.CADCollar)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(283, 211)
        Me.PanelControl3.TabIndex = 124
        '
        'CADCollar
        '
        Me.CADCollar.BackColor = System.Drawing.Color.White
        Me.CADCollar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADCollar.Location = New System.Drawing.Point(2, 2)
        Me.CADCollar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADCollar.Name = "CADCollar"
        Me.CADCollar.Size = New System.Drawing.Size(279, 207)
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
        Me.tabPocket.Size = New System.Drawing.Size(578, 217)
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
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(578, 217)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'PanelControl5
        '
        Me.PanelControl5.AutoSize = True
        Me.PanelControl5.Controls.Add(Me.CADLPocket)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(292, 3)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(283, 211)
        Me.PanelControl5.TabIndex = 124
        '
        'CADLPocket
        '
        Me.CADLPocket.BackColor = System.Drawing.Color.White
        Me.CADLPocket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADLPocket.Location = New System.Drawing.Point(2, 2)
        Me.CADLPocket.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADLPocket.Name = "CADLPocket"
        Me.CADLPocket.Size = New System.Drawing.Size(279, 207)
        Me.CADLPocket.TabIndex = 0
        '
        'PanelControl6
        '
        Me.PanelControl6.AutoSize = True
        Me.PanelControl6.Controls.Add(Me.CADUPocket)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(283, 211)
        Me.PanelControl6.TabIndex = 123
        '
        'CADUPocket
        '
        Me.CADUPocket.BackColor = System.Drawing.Color.White
        Me.CADUPocket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADUPocket.Location = New System.Drawing.Point(2, 2)
        Me.CADUPocket.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADUPocket.Name = "CADUPocket"
        Me.CADUPocket.Size = New System.Drawing.Size(279, 207)
        Me.CADUPocket.TabIndex = 0
        '
        'PanelControl7
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.PanelControl7, 2)
        Me.PanelControl7.Controls.Add(Me.CAD1)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(580, 420)
        Me.PanelControl7.TabIndex = 1
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(2, 2)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(576, 416)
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
        Me.tabSummary.Size = New System.Drawing.Size(638, 737)
        Me.tabSummary.Text = "Style Summary"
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
        'tabFitDefaults
        '
        Me.tabFitDefaults.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabFitDefaults.Appearance.Header.Options.UseFont = True
        Me.tabFitDefaults.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabFitDefaults.Appearance.HeaderActive.Options.UseFont = True
        Me.tabFitDefaults.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabFitDefaults.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabFitDefaults.Controls.Add(Me.webDefaults)
        Me.tabFitDefaults.ImageOptions.Image = CType(resources.GetObject("tabFitDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tabFitDefaults.Name = "tabFitDefaults"
        Me.tabFitDefaults.Size = New System.Drawing.Size(638, 737)
        Me.tabFitDefaults.Text = "Defaults"
        '
        'webSummary
        '
        Me.webSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSummary.IsWebBrowserContextMenuEnabled = False
        Me.webSummary.Location = New System.Drawing.Point(0, 0)
        Me.webSummary.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webSummary.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webSummary.Name = "webSummary"
        Me.webSummary.Size = New System.Drawing.Size(638, 737)
        Me.webSummary.TabIndex = 117
        '
        'webDefaults
        '
        Me.webDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webDefaults.IsWebBrowserContextMenuEnabled = False
        Me.webDefaults.Location = New System.Drawing.Point(0, 0)
        Me.webDefaults.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webDefaults.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webDefaults.Name = "webDefaults"
        Me.webDefaults.Size = New System.Drawing.Size(638, 737)
        Me.webDefaults.TabIndex = 2
        '
        'frmSwimwear
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1384, 849)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.Name = "frmSwimwear"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Swimwear"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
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
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl10.ResumeLayout(False)
        Me.GroupControl10.PerformLayout()
        Me.tabSettings.ResumeLayout(False)
        CType(Me.GroupControl25, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl25.ResumeLayout(False)
        Me.XtraScrollableControl49.ResumeLayout(False)
        Me.XtraScrollableControl49.PerformLayout()
        CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.XtraScrollableControl48.ResumeLayout(False)
        Me.XtraScrollableControl48.PerformLayout()
        CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSkirtSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSkirtSettings.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        Me.XtraScrollableControl3.PerformLayout()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpShoulders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpShoulders.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpCrotch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCrotch.ResumeLayout(False)
        Me.XtraScrollableControl44.ResumeLayout(False)
        Me.XtraScrollableControl44.PerformLayout()
        CType(Me.chkCrotchPanel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbCrotchWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPantyStretch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPantyStretch.ResumeLayout(False)
        Me.XtraScrollableControl17.ResumeLayout(False)
        CType(Me.cmbPantyStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl9.ResumeLayout(False)
        Me.XtraScrollableControl7.ResumeLayout(False)
        CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpNeckSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNeckSettings.ResumeLayout(False)
        Me.XtraScrollableControl41.ResumeLayout(False)
        Me.XtraScrollableControl41.PerformLayout()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl37.ResumeLayout(False)
        Me.XtraScrollableControl36.ResumeLayout(False)
        Me.XtraScrollableControl36.PerformLayout()
        CType(Me.cmbCfLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbRaiseWaist.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbStrapWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpSeams, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSeams.ResumeLayout(False)
        Me.XtraScrollableControl42.ResumeLayout(False)
        Me.XtraScrollableControl42.PerformLayout()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPatterns.ResumeLayout(False)
        Me.tabPatt.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDetails.ResumeLayout(False)
        Me.tabSleeve.ResumeLayout(False)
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
        Me.tabFitDefaults.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
