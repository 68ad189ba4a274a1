Partial Class frmPants
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPants))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl()
        Me.tabStyle = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl()
        Me.txtStyleDescription = New System.Windows.Forms.TextBox()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD3 = New CADEngine.NET.CADControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.CAD2 = New CADEngine.NET.CADControl()
        Me.grpPic = New DevExpress.XtraEditors.GroupControl()
        Me.picFront = New System.Windows.Forms.PictureBox()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.tvStyleOptions = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.grpCrotchShape = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl24 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.btnBPantReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnFPantReset = New DevExpress.XtraEditors.SimpleButton()
        Me.seBPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantLeftRight = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.seBPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.seFPantUpDown = New DevExpress.XtraEditors.SpinEdit()
        Me.cmbChestEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLPocketWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLPocketHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl13 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbWaistband = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPanelWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbKneeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbKneeWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHemCir = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl96 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl98 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl99 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbFlare = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl100 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpPockets = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl32 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbUPocketHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbUPocketWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPktBag = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPktDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbPktOpen = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.grpBCrotch = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl44 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkWildCut = New DevExpress.XtraEditors.CheckEdit()
        Me.grpStretch = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl22 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbStretch = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.picStylePicFront = New System.Windows.Forms.PictureBox()
        Me.picStylePicBack = New System.Windows.Forms.PictureBox()
        Me.grpDarts = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl35 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbPleatWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbFDartPosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl75 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl()
        Me.grpHemSettings = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl37 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbPointDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbGodetWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbGodetHeight = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbRuffleGathers = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbRuffleWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl49 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl83 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl79 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbBCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbFCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbHipShape = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbSsDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbLowWaist = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCbDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbCfDrop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl72 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl73 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl74 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl85 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl87 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl88 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl89 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbSsMove = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpYoke = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl46 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbYokeDepth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl44 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl43 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl70 = New DevExpress.XtraEditors.LabelControl()
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl43 = New DevExpress.XtraEditors.GroupControl()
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
        Me.webPrint = New System.Windows.Forms.WebBrowser()
        Me.tabFitDefaults = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.webSummary = New System.Windows.Forms.WebBrowser()
        Me.webDefaults = New System.Windows.Forms.WebBrowser()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabStyle.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPic.SuspendLayout()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        CType(Me.grpCrotchShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCrotchShape.SuspendLayout()
        Me.XtraScrollableControl24.SuspendLayout()
        CType(Me.seBPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBPantUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFPantUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLPocketWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        Me.XtraScrollableControl13.SuspendLayout()
        CType(Me.cmbWaistband.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPanelWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKneeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKneeWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHemCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPockets.SuspendLayout()
        Me.XtraScrollableControl32.SuspendLayout()
        CType(Me.cmbUPocketHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUPocketWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBCrotch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBCrotch.SuspendLayout()
        Me.XtraScrollableControl44.SuspendLayout()
        CType(Me.chkWildCut.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpStretch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStretch.SuspendLayout()
        Me.XtraScrollableControl22.SuspendLayout()
        CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDarts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDarts.SuspendLayout()
        Me.XtraScrollableControl35.SuspendLayout()
        CType(Me.cmbPleatWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBDartPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFDartPosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHemSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHemSettings.SuspendLayout()
        Me.XtraScrollableControl37.SuspendLayout()
        CType(Me.cmbPointDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCuffWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGodetWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGodetHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRuffleWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl49.SuspendLayout()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBCrotchExt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFCrotchExt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipShape.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSsDrop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLowWaist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCbDrop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfDrop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSsMove.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpYoke, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYoke.SuspendLayout()
        Me.XtraScrollableControl46.SuspendLayout()
        CType(Me.cmbYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl44, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl44.SuspendLayout()
        Me.XtraScrollableControl43.SuspendLayout()
        CType(Me.cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCrotchEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl43.SuspendLayout()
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
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFitDefaults.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.43489!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.56511!))
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.tabPatterns, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 12.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1525, 853)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(725, 14)
        Me.XtraScrollableControl2.Margin = New System.Windows.Forms.Padding(2)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(798, 837)
        Me.XtraScrollableControl2.TabIndex = 139
        '
        'tabAll
        '
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(3, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(758, 828)
        Me.tabAll.TabIndex = 21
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
        Me.tabStyle.Controls.Add(Me.GroupControl10)
        Me.tabStyle.Controls.Add(Me.PanelControl1)
        Me.tabStyle.Controls.Add(Me.PanelControl4)
        Me.tabStyle.Controls.Add(Me.grpPic)
        Me.tabStyle.Controls.Add(Me.GroupControl1)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(756, 784)
        Me.tabStyle.Text = "Style"
        '
        'GroupControl10
        '
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.txtStyleDescription)
        Me.GroupControl10.Location = New System.Drawing.Point(20, 640)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(513, 97)
        Me.GroupControl10.TabIndex = 138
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
        Me.txtStyleDescription.Size = New System.Drawing.Size(509, 70)
        Me.txtStyleDescription.TabIndex = 2
        '
        'PanelControl1
        '
        Me.PanelControl1.AutoSize = True
        Me.PanelControl1.Controls.Add(Me.CAD3)
        Me.PanelControl1.Location = New System.Drawing.Point(291, 387)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(245, 252)
        Me.PanelControl1.TabIndex = 136
        '
        'CAD3
        '
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Location = New System.Drawing.Point(2, 2)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(241, 248)
        Me.CAD3.TabIndex = 0
        '
        'PanelControl4
        '
        Me.PanelControl4.AutoSize = True
        Me.PanelControl4.Controls.Add(Me.CAD2)
        Me.PanelControl4.Location = New System.Drawing.Point(23, 387)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(256, 252)
        Me.PanelControl4.TabIndex = 137
        '
        'CAD2
        '
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 2)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(252, 248)
        Me.CAD2.TabIndex = 0
        '
        'grpPic
        '
        Me.grpPic.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPic.Appearance.Options.UseBackColor = True
        Me.grpPic.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpPic.AppearanceCaption.Options.UseFont = True
        Me.grpPic.Controls.Add(Me.picFront)
        Me.grpPic.Location = New System.Drawing.Point(20, 12)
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
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.tvStyleOptions)
        Me.GroupControl1.Location = New System.Drawing.Point(288, 12)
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
        'tabSettings
        '
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.grpCrotchShape)
        Me.tabSettings.Controls.Add(Me.cmbChestEase)
        Me.tabSettings.Controls.Add(Me.cmbLPocketWidth)
        Me.tabSettings.Controls.Add(Me.cmbLPocketHeight)
        Me.tabSettings.Controls.Add(Me.GroupControl3)
        Me.tabSettings.Controls.Add(Me.grpPockets)
        Me.tabSettings.Controls.Add(Me.grpBCrotch)
        Me.tabSettings.Controls.Add(Me.grpStretch)
        Me.tabSettings.Controls.Add(Me.picStylePicFront)
        Me.tabSettings.Controls.Add(Me.picStylePicBack)
        Me.tabSettings.Controls.Add(Me.grpDarts)
        Me.tabSettings.Controls.Add(Me.grpHemSettings)
        Me.tabSettings.Controls.Add(Me.GroupControl2)
        Me.tabSettings.Controls.Add(Me.grpYoke)
        Me.tabSettings.Controls.Add(Me.GroupControl44)
        Me.tabSettings.Controls.Add(Me.GroupControl43)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(756, 784)
        Me.tabSettings.Text = "Settings"
        '
        'grpCrotchShape
        '
        Me.grpCrotchShape.Appearance.BackColor = System.Drawing.Color.White
        Me.grpCrotchShape.Appearance.Options.UseBackColor = True
        Me.grpCrotchShape.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpCrotchShape.AppearanceCaption.Options.UseFont = True
        Me.grpCrotchShape.Controls.Add(Me.XtraScrollableControl24)
        Me.grpCrotchShape.Location = New System.Drawing.Point(252, 267)
        Me.grpCrotchShape.Name = "grpCrotchShape"
        Me.grpCrotchShape.Size = New System.Drawing.Size(230, 124)
        Me.grpCrotchShape.TabIndex = 143
        Me.grpCrotchShape.Text = "Crotch Shape"
        '
        'XtraScrollableControl24
        '
        Me.XtraScrollableControl24.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl24.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl24.Controls.Add(Me.btnBPantReset)
        Me.XtraScrollableControl24.Controls.Add(Me.btnFPantReset)
        Me.XtraScrollableControl24.Controls.Add(Me.seBPantLeftRight)
        Me.XtraScrollableControl24.Controls.Add(Me.seFPantLeftRight)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl12)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl13)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl14)
        Me.XtraScrollableControl24.Controls.Add(Me.LabelControl15)
        Me.XtraScrollableControl24.Controls.Add(Me.seBPantUpDown)
        Me.XtraScrollableControl24.Controls.Add(Me.seFPantUpDown)
        Me.XtraScrollableControl24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl24.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl24.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl24.Name = "XtraScrollableControl24"
        Me.XtraScrollableControl24.Size = New System.Drawing.Size(226, 97)
        Me.XtraScrollableControl24.TabIndex = 0
        '
        'btnBPantReset
        '
        Me.btnBPantReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnBPantReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBPantReset.Appearance.Options.UseBackColor = True
        Me.btnBPantReset.Appearance.Options.UseFont = True
        Me.btnBPantReset.AutoSize = True
        Me.btnBPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnBPantReset.ImageOptions.Image = CType(resources.GetObject("btnBPantReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBPantReset.Location = New System.Drawing.Point(197, 57)
        Me.btnBPantReset.Name = "btnBPantReset"
        Me.btnBPantReset.Size = New System.Drawing.Size(24, 22)
        Me.btnBPantReset.TabIndex = 133
        '
        'btnFPantReset
        '
        Me.btnFPantReset.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnFPantReset.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFPantReset.Appearance.Options.UseBackColor = True
        Me.btnFPantReset.Appearance.Options.UseFont = True
        Me.btnFPantReset.AutoSize = True
        Me.btnFPantReset.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFPantReset.ImageOptions.Image = CType(resources.GetObject("btnFPantReset.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFPantReset.Location = New System.Drawing.Point(197, 29)
        Me.btnFPantReset.Name = "btnFPantReset"
        Me.btnFPantReset.Size = New System.Drawing.Size(24, 22)
        Me.btnFPantReset.TabIndex = 134
        '
        'seBPantLeftRight
        '
        Me.seBPantLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBPantLeftRight.Location = New System.Drawing.Point(126, 59)
        Me.seBPantLeftRight.Name = "seBPantLeftRight"
        Me.seBPantLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBPantLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seBPantLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBPantLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBPantLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seBPantLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seBPantLeftRight.TabIndex = 132
        '
        'seFPantLeftRight
        '
        Me.seFPantLeftRight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFPantLeftRight.Location = New System.Drawing.Point(126, 31)
        Me.seFPantLeftRight.Name = "seFPantLeftRight"
        Me.seFPantLeftRight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFPantLeftRight.Properties.Appearance.Options.UseFont = True
        Me.seFPantLeftRight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFPantLeftRight.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFPantLeftRight.Properties.SpinStyle = DevExpress.XtraEditors.Controls.SpinStyles.Vertical
        Me.seFPantLeftRight.Size = New System.Drawing.Size(65, 20)
        Me.seFPantLeftRight.TabIndex = 132
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(129, 11)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(65, 16)
        Me.LabelControl12.TabIndex = 31
        Me.LabelControl12.Text = "Left/Right"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(65, 11)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl13.TabIndex = 31
        Me.LabelControl13.Text = "Up/Down"
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(12, 36)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(41, 16)
        Me.LabelControl14.TabIndex = 31
        Me.LabelControl14.Text = "Front:"
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(12, 61)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(37, 16)
        Me.LabelControl15.TabIndex = 30
        Me.LabelControl15.Text = "Back:"
        '
        'seBPantUpDown
        '
        Me.seBPantUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seBPantUpDown.Location = New System.Drawing.Point(65, 59)
        Me.seBPantUpDown.Name = "seBPantUpDown"
        Me.seBPantUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seBPantUpDown.Properties.Appearance.Options.UseFont = True
        Me.seBPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seBPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seBPantUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seBPantUpDown.TabIndex = 132
        '
        'seFPantUpDown
        '
        Me.seFPantUpDown.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.seFPantUpDown.Location = New System.Drawing.Point(65, 31)
        Me.seFPantUpDown.Name = "seFPantUpDown"
        Me.seFPantUpDown.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.seFPantUpDown.Properties.Appearance.Options.UseFont = True
        Me.seFPantUpDown.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.seFPantUpDown.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.seFPantUpDown.Size = New System.Drawing.Size(55, 20)
        Me.seFPantUpDown.TabIndex = 132
        '
        'cmbChestEase
        '
        Me.cmbChestEase.Location = New System.Drawing.Point(32, 672)
        Me.cmbChestEase.Name = "cmbChestEase"
        Me.cmbChestEase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbChestEase.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbChestEase.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbChestEase.Size = New System.Drawing.Size(54, 20)
        Me.cmbChestEase.TabIndex = 142
        Me.cmbChestEase.Visible = False
        '
        'cmbLPocketWidth
        '
        Me.cmbLPocketWidth.Location = New System.Drawing.Point(32, 616)
        Me.cmbLPocketWidth.Name = "cmbLPocketWidth"
        Me.cmbLPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketWidth.Size = New System.Drawing.Size(56, 20)
        Me.cmbLPocketWidth.TabIndex = 24
        Me.cmbLPocketWidth.Visible = False
        '
        'cmbLPocketHeight
        '
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(32, 642)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(56, 20)
        Me.cmbLPocketHeight.TabIndex = 23
        Me.cmbLPocketHeight.Visible = False
        '
        'GroupControl3
        '
        Me.GroupControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl3.Appearance.Options.UseBackColor = True
        Me.GroupControl3.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl3.AppearanceCaption.Options.UseFont = True
        Me.GroupControl3.Controls.Add(Me.XtraScrollableControl13)
        Me.GroupControl3.Location = New System.Drawing.Point(252, 15)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(230, 235)
        Me.GroupControl3.TabIndex = 25
        Me.GroupControl3.Text = "Settings"
        '
        'XtraScrollableControl13
        '
        Me.XtraScrollableControl13.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl13.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl59)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbWaistband)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbPanelWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl61)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbKneeDepth)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbKneeWidth)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbHemCir)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl96)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl98)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl99)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbFlare)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl42)
        Me.XtraScrollableControl13.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl13.Controls.Add(Me.cmbLength)
        Me.XtraScrollableControl13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl13.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XtraScrollableControl13.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl13.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl13.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl13.Name = "XtraScrollableControl13"
        Me.XtraScrollableControl13.Size = New System.Drawing.Size(226, 208)
        Me.XtraScrollableControl13.TabIndex = 0
        '
        'LabelControl59
        '
        Me.LabelControl59.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl59.Appearance.Options.UseFont = True
        Me.LabelControl59.Location = New System.Drawing.Point(10, 171)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(84, 16)
        Me.LabelControl59.TabIndex = 80
        Me.LabelControl59.Text = "Panel Width:"
        '
        'cmbWaistband
        '
        Me.cmbWaistband.Location = New System.Drawing.Point(145, 62)
        Me.cmbWaistband.Name = "cmbWaistband"
        Me.cmbWaistband.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbWaistband.Properties.Appearance.Options.UseFont = True
        Me.cmbWaistband.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbWaistband.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbWaistband.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbWaistband.Size = New System.Drawing.Size(65, 22)
        Me.cmbWaistband.TabIndex = 85
        '
        'cmbPanelWidth
        '
        Me.cmbPanelWidth.Enabled = False
        Me.cmbPanelWidth.Location = New System.Drawing.Point(144, 167)
        Me.cmbPanelWidth.Name = "cmbPanelWidth"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
