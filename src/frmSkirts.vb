' Declares the controls of a DevExpress form: two tab controls whose pages host CAD drawing
' controls and WebBrowser panes, a bar manager carrying a toolbar of button, submenu, edit and
' static items, and a few private fields kept beside them. Every control is a WithEvents field, so
' handlers attach to it through Handles clauses, and assigning a new instance to a field moves
' those handlers to the new control.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSkirts
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbPanelWidth As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Scrollable containers let content larger than their visible area be scrolled instead of
    ''' clipped.
    ''' </summary>
    Friend WithEvents XtraScrollableControl3 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents tabPatterns As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabPatt As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabSleeve As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents tabPocket As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CADLPocket As CADEngine.NET.CADControl
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CADUPocket As CADEngine.NET.CADControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents webPrint As WebBrowser
    Friend WithEvents tabFitDefaults As DevExpress.XtraTab.XtraTabPage
    ''' <summary>
    ''' The BarManager owns Bar1 and every bar item below, and the four dock controls mark the form
    ''' edges where a bar can dock.
    ''' </summary>
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCharts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDefaults As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbGuideSheet As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCatalog As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A BarSubItem opens a dropdown of item links rather than running an action of its own.
    ''' </summary>
    Friend WithEvents tbView As DevExpress.XtraBars.BarSubItem
    Friend WithEvents tbZoomAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbZoomWin As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbFullScreen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbDecimal As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbEase As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A BarEditItem hosts an in-place editor on the bar, so its value is read from EditValue
    ''' rather than from a click.
    ''' </summary>
    Friend WithEvents tbCalc As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' A BarStaticItem only displays its caption, and the user cannot edit it.
    ''' </summary>
    Friend WithEvents txtChartName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents webSummary As WebBrowser
    Friend WithEvents webDefaults As WebBrowser

    ''' <summary>
    ''' This flag is False until it is assigned.
    ''' </summary>
    Private bIsLoading As Boolean
    ''' <summary>
    ''' These strings hold Nothing, not an empty string, until they are assigned, so any read before
    ''' then must allow for Nothing.
    ''' </summary>
    Private sImagePath As String
    Private sImageName As String
    Private sNodeText As String
    Private sRootNode As String

End Class
