Partial Class frmJumpsuits
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.tabPatterns = New DevExpress.XtraTab.XtraTabControl
        Me.tabPatt = New DevExpress.XtraTab.XtraTabPage
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.tabDetails = New DevExpress.XtraTab.XtraTabControl
        Me.tabSleeve = New DevExpress.XtraTab.XtraTabPage
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl
        Me.CADSleeve = New CADEngine.NET.CADControl
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl
        Me.CADCollar = New CADEngine.NET.CADControl
        Me.tabPocket = New DevExpress.XtraTab.XtraTabPage
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl
        Me.CADLPocket = New CADEngine.NET.CADControl
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl
        Me.CADUPocket = New CADEngine.NET.CADControl
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl
        Me.CAD1 = New CADEngine.NET.CADControl
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl51 = New DevExpress.XtraEditors.GroupControl
        Me.webSummary = New System.Windows.Forms.WebBrowser
        Me.webPrint = New System.Windows.Forms.WebBrowser
        Me.tabFitDefaults = New DevExpress.XtraTab.XtraTabPage
        Me.GroupControl9 = New DevExpress.XtraEditors.GroupControl
        Me.webFitDefaults = New System.Windows.Forms.WebBrowser
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.sbChartName = New System.Windows.Forms.Label
        Me.XtraScrollableControl5 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.tabAll = New DevExpress.XtraTab.XtraTabControl
        Me.tabStyle = New DevExpress.XtraTab.XtraTabPage
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl
        Me.CAD3 = New CADEngine.NET.CADControl
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl
        Me.CAD2 = New CADEngine.NET.CADControl
        Me.grpPic = New DevExpress.XtraEditors.GroupControl
        Me.picFront = New System.Windows.Forms.PictureBox
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.tvStyleOptions = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupControl10 = New DevExpress.XtraEditors.GroupControl
        Me.txtStyleDescription = New System.Windows.Forms.TextBox
        Me.tabSettings = New DevExpress.XtraTab.XtraTabPage
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.cmbLPocketHeight = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbLPocketWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.grpYokes = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl46 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbBYokeDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl
        Me.cmbFYokeDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpBodices = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbBlousing = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblRaise = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl93 = New DevExpress.XtraEditors.LabelControl
        Me.cmbRaiseWaist = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpShoulders = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbShoulderPoint = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl80 = New DevExpress.XtraEditors.LabelControl
        Me.cmbShoulderLength = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl87 = New DevExpress.XtraEditors.LabelControl
        Me.cmbShoulderHeight = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl86 = New DevExpress.XtraEditors.LabelControl
        Me.grpStretch = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbStretch = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpPockets = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl33 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.cmbPktBag = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.cmbPktDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbPktOpen = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.cmbUPocketWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbUPocketHeight = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpDartLengths = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl35 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbBLDartLength = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbBUDartLength = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbFLDartLength = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl
        Me.cmbFUDartLength = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpSideseam = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl44 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbSideHipPoint = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbSideWaistPoint = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl75 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl76 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl77 = New DevExpress.XtraEditors.LabelControl
        Me.cmbSideArmPoint = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupControl44 = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl43 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbCrotchEase = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl
        Me.cmbHipEase = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbWaistEase = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl70 = New DevExpress.XtraEditors.LabelControl
        Me.cmbChestEase = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupControl43 = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl42 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl
        Me.cmbSeams = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpDartPosition = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl36 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbDartOverride = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl
        Me.cmbBTorsoDartPos = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl96 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl
        Me.cmbBustPt = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbBustDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl46 = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl45 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbFlareDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.lblFlareDepth = New DevExpress.XtraEditors.LabelControl
        Me.cmbCfLength = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbButton = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl
        Me.cmbCfExtension = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbHipDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbArmhole = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbCbExtension = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbFlare = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl78 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl79 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl82 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl83 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl84 = New DevExpress.XtraEditors.LabelControl
        Me.cmbLength = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tabCollars = New DevExpress.XtraTab.XtraTabPage
        Me.grpNeckShape = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl7 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.seBNeckLeftRight = New DevExpress.XtraEditors.SpinEdit
        Me.seFNeckLeftRight = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl94 = New DevExpress.XtraEditors.LabelControl
        Me.btnBNeckReset = New DevExpress.XtraEditors.SimpleButton
        Me.btnFNeckReset = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl108 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl123 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl124 = New DevExpress.XtraEditors.LabelControl
        Me.seBNeckUpDown = New DevExpress.XtraEditors.SpinEdit
        Me.seFNeckUpDown = New DevExpress.XtraEditors.SpinEdit
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem
        Me.tbCharts = New DevExpress.XtraBars.BarButtonItem
        Me.tbDefaults = New DevExpress.XtraBars.BarButtonItem
        Me.tbGuideSheet = New DevExpress.XtraBars.BarButtonItem
        Me.tbSloper = New DevExpress.XtraBars.BarButtonItem
        Me.tbView = New DevExpress.XtraBars.BarSubItem
        Me.tbZoomAll = New DevExpress.XtraBars.BarButtonItem
        Me.tbZoomWin = New DevExpress.XtraBars.BarButtonItem
        Me.tbFullScreen = New DevExpress.XtraBars.BarButtonItem
        Me.tbDecimal = New DevExpress.XtraBars.BarButtonItem
        Me.tbEase = New DevExpress.XtraBars.BarButtonItem
        Me.tbSave = New DevExpress.XtraBars.BarButtonItem
        Me.tbPrint = New DevExpress.XtraBars.BarButtonItem
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem
        Me.tbCalc = New DevExpress.XtraBars.BarEditItem
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl
        Me.grpArmShape = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl48 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.seBArmLeftRight = New DevExpress.XtraEditors.SpinEdit
        Me.seFArmLeftRight = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl88 = New DevExpress.XtraEditors.LabelControl
        Me.btnBArmReset = New DevExpress.XtraEditors.SimpleButton
        Me.btnFArmReset = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl91 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl92 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.seBArmUpDown = New DevExpress.XtraEditors.SpinEdit
        Me.seFArmUpDown = New DevExpress.XtraEditors.SpinEdit
        Me.picStylePicBack = New System.Windows.Forms.PictureBox
        Me.picStylePicFront = New System.Windows.Forms.PictureBox
        Me.grpSlvSettings = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl24 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbSleeveCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cmbSleeveElbowCir = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbSleeveElbowDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbSleeveHem = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.cmbSleeveCap = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cmbSleeveLength = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpCollarStyle = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl31 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbCollarBandWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl101 = New DevExpress.XtraEditors.LabelControl
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbCollar = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpNeckSettings = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl41 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbNeckPoint = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbNeckWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbBNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl
        Me.cmbFNeckDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.tabPants = New DevExpress.XtraTab.XtraTabPage
        Me.grpCrotchShape = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl6 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.seBPantLeftRight = New DevExpress.XtraEditors.SpinEdit
        Me.seFPantLeftRight = New DevExpress.XtraEditors.SpinEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.btnBPantReset = New DevExpress.XtraEditors.SimpleButton
        Me.btnFPantReset = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.seBPantUpDown = New DevExpress.XtraEditors.SpinEdit
        Me.seFPantUpDown = New DevExpress.XtraEditors.SpinEdit
        Me.grpHemSettings = New DevExpress.XtraEditors.GroupControl
        Me.cmbPointDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl74 = New DevExpress.XtraEditors.LabelControl
        Me.XtraScrollableControl13 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.cmbCuffWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl
        Me.cmbGodetWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbGodetHeight = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbRuffleGathers = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl
        Me.cmbFlounceWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.grpPantSettings = New DevExpress.XtraEditors.GroupControl
        Me.XtraScrollableControl49 = New DevExpress.XtraEditors.XtraScrollableControl
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit1 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.cmbKneeDepth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbKneeWidth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbHemCir = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl98 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl99 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl100 = New DevExpress.XtraEditors.LabelControl
        Me.ComboBoxEdit2 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.ComboBoxEdit3 = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.cmbBCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbFCrotchExt = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cmbHipShape = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl72 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl73 = New DevExpress.XtraEditors.LabelControl
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.tabPatterns, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPatterns.SuspendLayout()
        Me.tabPatt.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.tabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDetails.SuspendLayout()
        Me.tabSleeve.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.tabPocket.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        Me.tabSummary.SuspendLayout()
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl51.SuspendLayout()
        Me.tabFitDefaults.SuspendLayout()
        CType(Me.GroupControl9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl9.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        Me.XtraScrollableControl5.SuspendLayout()
        CType(Me.tabAll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabAll.SuspendLayout()
        Me.tabStyle.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.grpPic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPic.SuspendLayout()
        CType(Me.picFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GroupControl10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl10.SuspendLayout()
        Me.tabSettings.SuspendLayout()
        CType(Me.cmbLPocketHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLPocketWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpYokes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpYokes.SuspendLayout()
        Me.XtraScrollableControl46.SuspendLayout()
        CType(Me.cmbBYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFYokeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBodices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBodices.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.cmbBlousing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRaiseWaist.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpShoulders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpShoulders.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.cmbShoulderPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbShoulderHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpStretch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStretch.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        CType(Me.cmbStretch.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPockets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPockets.SuspendLayout()
        Me.XtraScrollableControl33.SuspendLayout()
        CType(Me.cmbPktBag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPktOpen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUPocketWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUPocketHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDartLengths, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDartLengths.SuspendLayout()
        Me.XtraScrollableControl35.SuspendLayout()
        CType(Me.cmbBLDartLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBUDartLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFLDartLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFUDartLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSideseam, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSideseam.SuspendLayout()
        Me.XtraScrollableControl44.SuspendLayout()
        CType(Me.cmbSideHipPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSideWaistPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSideArmPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl44, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl44.SuspendLayout()
        Me.XtraScrollableControl43.SuspendLayout()
        CType(Me.cmbCrotchEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbWaistEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbChestEase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl43, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl43.SuspendLayout()
        Me.XtraScrollableControl42.SuspendLayout()
        CType(Me.cmbSeams.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpDartPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDartPosition.SuspendLayout()
        Me.XtraScrollableControl36.SuspendLayout()
        CType(Me.cmbDartOverride.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBTorsoDartPos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBustPt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBustDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl46.SuspendLayout()
        Me.XtraScrollableControl45.SuspendLayout()
        CType(Me.cmbFlareDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbButton.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCfExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbArmhole.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCbExtension.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlare.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCollars.SuspendLayout()
        CType(Me.grpNeckShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNeckShape.SuspendLayout()
        Me.XtraScrollableControl7.SuspendLayout()
        CType(Me.seBNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFNeckLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFNeckUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpArmShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpArmShape.SuspendLayout()
        Me.XtraScrollableControl48.SuspendLayout()
        CType(Me.seBArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFArmLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFArmUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStylePicFront, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpSlvSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSlvSettings.SuspendLayout()
        Me.XtraScrollableControl24.SuspendLayout()
        CType(Me.cmbSleeveCuffWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveElbowCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveElbowDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveHem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSleeveLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpCollarStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCollarStyle.SuspendLayout()
        Me.XtraScrollableControl31.SuspendLayout()
        CType(Me.cmbCollarBandWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCollar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpNeckSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNeckSettings.SuspendLayout()
        Me.XtraScrollableControl41.SuspendLayout()
        CType(Me.cmbNeckPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbNeckWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFNeckDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPants.SuspendLayout()
        CType(Me.grpCrotchShape, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCrotchShape.SuspendLayout()
        Me.XtraScrollableControl6.SuspendLayout()
        CType(Me.seBPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFPantLeftRight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seBPantUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.seFPantUpDown.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpHemSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpHemSettings.SuspendLayout()
        CType(Me.cmbPointDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraScrollableControl13.SuspendLayout()
        CType(Me.cmbCuffWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGodetWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGodetHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbRuffleGathers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFlounceWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPantSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPantSettings.SuspendLayout()
        Me.XtraScrollableControl49.SuspendLayout()
        CType(Me.ComboBoxEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKneeDepth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbKneeWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHemCir.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ComboBoxEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBCrotchExt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbFCrotchExt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHipShape.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 47.6489!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 52.3511!))
        Me.TableLayoutPanel1.Controls.Add(Me.tabPatterns, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl5, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1276, 795)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'tabPatterns
        '
        Me.tabPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.Appearance.Options.UseFont = True
        Me.tabPatterns.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatterns.AppearancePage.Header.Options.UseFont = True
        Me.tabPatterns.Location = New System.Drawing.Point(3, 36)
        Me.tabPatterns.Name = "tabPatterns"
        Me.tabPatterns.SelectedTabPage = Me.tabPatt
        Me.tabPatterns.Size = New System.Drawing.Size(588, 742)
        Me.tabPatterns.TabIndex = 163
        Me.tabPatterns.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabPatt, Me.tabSummary, Me.tabFitDefaults})
        '
        'tabPatt
        '
        Me.tabPatt.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPatt.Appearance.Header.Options.UseFont = True
        Me.tabPatt.Controls.Add(Me.TableLayoutPanel2)
        Me.tabPatt.Name = "tabPatt"
        Me.tabPatt.Size = New System.Drawing.Size(586, 712)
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
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(586, 712)
        Me.TableLayoutPanel2.TabIndex = 5
        '
        'tabDetails
        '
        Me.tabDetails.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.Appearance.Options.UseFont = True
        Me.tabDetails.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDetails.AppearancePage.Header.Options.UseFont = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.tabDetails, 2)
        Me.tabDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDetails.Location = New System.Drawing.Point(3, 437)
        Me.tabDetails.Name = "tabDetails"
        Me.tabDetails.SelectedTabPage = Me.tabSleeve
        Me.tabDetails.Size = New System.Drawing.Size(580, 272)
        Me.tabDetails.TabIndex = 152
        Me.tabDetails.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabSleeve, Me.tabPocket})
        '
        'tabSleeve
        '
        Me.tabSleeve.Controls.Add(Me.TableLayoutPanel4)
        Me.tabSleeve.Name = "tabSleeve"
        Me.tabSleeve.Size = New System.Drawing.Size(578, 242)
        Me.tabSleeve.Text = "Collar/Sleeve"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.PanelControl4, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.PanelControl1, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(578, 242)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'PanelControl4
        '
        Me.PanelControl4.AutoSize = True
        Me.PanelControl4.Controls.Add(Me.CADSleeve)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl4.Location = New System.Drawing.Point(292, 3)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(283, 236)
        Me.PanelControl4.TabIndex = 123
        '
        'CADSleeve
        '
        Me.CADSleeve.BackColor = System.Drawing.Color.White
        Me.CADSleeve.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADSleeve.Location = New System.Drawing.Point(2, 2)
        Me.CADSleeve.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADSleeve.Name = "CADSleeve"
        Me.CADSleeve.Size = New System.Drawing.Size(279, 232)
        Me.CADSleeve.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.AutoSize = True
        Me.PanelControl1.Controls.Add(Me.CADCollar)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(283, 236)
        Me.PanelControl1.TabIndex = 124
        '
        'CADCollar
        '
        Me.CADCollar.BackColor = System.Drawing.Color.White
        Me.CADCollar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADCollar.Location = New System.Drawing.Point(2, 2)
        Me.CADCollar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADCollar.Name = "CADCollar"
        Me.CADCollar.Size = New System.Drawing.Size(279, 232)
        Me.CADCollar.TabIndex = 0
        '
        'tabPocket
        '
        Me.tabPocket.Controls.Add(Me.TableLayoutPanel5)
        Me.tabPocket.Name = "tabPocket"
        Me.tabPocket.Size = New System.Drawing.Size(578, 242)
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
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(578, 242)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'PanelControl5
        '
        Me.PanelControl5.AutoSize = True
        Me.PanelControl5.Controls.Add(Me.CADLPocket)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl5.Location = New System.Drawing.Point(292, 3)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(283, 236)
        Me.PanelControl5.TabIndex = 124
        '
        'CADLPocket
        '
        Me.CADLPocket.BackColor = System.Drawing.Color.White
        Me.CADLPocket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADLPocket.Location = New System.Drawing.Point(2, 2)
        Me.CADLPocket.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADLPocket.Name = "CADLPocket"
        Me.CADLPocket.Size = New System.Drawing.Size(279, 232)
        Me.CADLPocket.TabIndex = 0
        '
        'PanelControl6
        '
        Me.PanelControl6.AutoSize = True
        Me.PanelControl6.Controls.Add(Me.CADUPocket)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl6.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(283, 236)
        Me.PanelControl6.TabIndex = 123
        '
        'CADUPocket
        '
        Me.CADUPocket.BackColor = System.Drawing.Color.White
        Me.CADUPocket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADUPocket.Location = New System.Drawing.Point(2, 2)
        Me.CADUPocket.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CADUPocket.Name = "CADUPocket"
        Me.CADUPocket.Size = New System.Drawing.Size(279, 232)
        Me.CADUPocket.TabIndex = 0
        '
        'PanelControl7
        '
        Me.TableLayoutPanel2.SetColumnSpan(Me.PanelControl7, 2)
        Me.PanelControl7.Controls.Add(Me.CAD1)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl7.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(580, 428)
        Me.PanelControl7.TabIndex = 1
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(2, 2)
        Me.CAD1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(576, 424)
        Me.CAD1.TabIndex = 0
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.GroupControl51)
        Me.tabSummary.Controls.Add(Me.webPrint)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(586, 712)
        Me.tabSummary.Text = "Style Summary"
        '
        'GroupControl51
        '
        Me.GroupControl51.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl51.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl51.Appearance.Options.UseBackColor = True
        Me.GroupControl51.Appearance.Options.UseFont = True
        Me.GroupControl51.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl51.AppearanceCaption.Options.UseFont = True
        Me.GroupControl51.Controls.Add(Me.webSummary)
        Me.GroupControl51.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl51.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl51.Name = "GroupControl51"
        Me.GroupControl51.Size = New System.Drawing.Size(586, 712)
        Me.GroupControl51.TabIndex = 117
        '
        'webSummary
        '
        Me.webSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSummary.IsWebBrowserContextMenuEnabled = False
        Me.webSummary.Location = New System.Drawing.Point(2, 23)
        Me.webSummary.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webSummary.Name = "webSummary"
        Me.webSummary.Size = New System.Drawing.Size(582, 687)
        Me.webSummary.TabIndex = 1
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
        Me.tabFitDefaults.Controls.Add(Me.GroupControl9)
        Me.tabFitDefaults.Name = "tabFitDefaults"
        Me.tabFitDefaults.Size = New System.Drawing.Size(586, 712)
        Me.tabFitDefaults.Text = "Defaults"
        '
        'GroupControl9
        '
        Me.GroupControl9.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl9.Appearance.Options.UseBackColor = True
        Me.GroupControl9.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl9.AppearanceCaption.Options.UseFont = True
        Me.GroupControl9.Controls.Add(Me.webFitDefaults)
        Me.GroupControl9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupControl9.Location = New System.Drawing.Point(0, 0)
        Me.GroupControl9.Name = "GroupControl9"
        Me.GroupControl9.Size = New System.Drawing.Size(586, 712)
        Me.GroupControl9.TabIndex = 10
        '
        'webFitDefaults
        '
        Me.webFitDefaults.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webFitDefaults.IsWebBrowserContextMenuEnabled = False
        Me.webFitDefaults.Location = New System.Drawing.Point(2, 23)
        Me.webFitDefaults.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webFitDefaults.Name = "webFitDefaults"
        Me.webFitDefaults.Size = New System.Drawing.Size(582, 687)
        Me.webFitDefaults.TabIndex = 3
        '
        'XtraScrollableControl1
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.XtraScrollableControl1, 2)
        Me.XtraScrollableControl1.Controls.Add(Me.sbChartName)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(1270, 27)
        Me.XtraScrollableControl1.TabIndex = 17
        '
        'sbChartName
        '
        Me.sbChartName.AutoSize = True
        Me.sbChartName.BackColor = System.Drawing.Color.Transparent
        Me.sbChartName.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sbChartName.Location = New System.Drawing.Point(897, 5)
        Me.sbChartName.Name = "sbChartName"
        Me.sbChartName.Size = New System.Drawing.Size(105, 18)
        Me.sbChartName.TabIndex = 395
        Me.sbChartName.Text = "Chart Name:"
        Me.sbChartName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'XtraScrollableControl5
        '
        Me.XtraScrollableControl5.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(610, 36)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(663, 756)
        Me.XtraScrollableControl5.TabIndex = 18
        '
        'tabAll
        '
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(4, 3)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(558, 735)
        Me.tabAll.TabIndex = 16
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabSettings, Me.tabCollars, Me.tabPants})
        '
        'tabStyle
        '
        Me.tabStyle.Controls.Add(Me.PanelControl2)
        Me.tabStyle.Controls.Add(Me.PanelControl3)
        Me.tabStyle.Controls.Add(Me.grpPic)
        Me.tabStyle.Controls.Add(Me.GroupControl1)
        Me.tabStyle.Controls.Add(Me.GroupControl10)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(556, 707)
        Me.tabStyle.Text = "Style"
        '
        'PanelControl2
        '
        Me.PanelControl2.AutoSize = True
        Me.PanelControl2.Controls.Add(Me.CAD3)
        Me.PanelControl2.Location = New System.Drawing.Point(277, 385)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(245, 223)
        Me.PanelControl2.TabIndex = 122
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
        'PanelControl3
        '
        Me.PanelControl3.AutoSize = True
        Me.PanelControl3.Controls.Add(Me.CAD2)
        Me.PanelControl3.Location = New System.Drawing.Point(9, 385)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(256, 223)
        Me.PanelControl3.TabIndex = 123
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
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
