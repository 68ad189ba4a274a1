' Partial class for an XtraForm that declares the form's toolbar, printing, editor and layout
' controls and a few private state fields. The constructor calls InitializeComponent. Dispose
' releases the component container before the base form cleans up.
Imports adv.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.DXErrorProvider
Imports System.Data.SqlServerCe
Imports DevExpress.XtraRichEdit

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrintingLinks
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is torn down only on an explicit Dispose. On the finalizer path (disposing
        ' False) other managed objects may already be gone, so they are left alone. The Nothing
        ' check covers a form where no container was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base dispose runs on both paths, so the form's own handles and child controls are
        ' released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls. Assigning a new instance to one of
    ''' these fields moves those handlers to the new object automatically.
    ''' </summary>
    Friend WithEvents chkSeated As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnNew As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents lblUnits As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents optBodyType2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodyType1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents optBodyType0 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents btnSend As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents webSummary As System.Windows.Forms.WebBrowser
    Friend WithEvents rtfEdit As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl

#Region " Private Variables "
    ''' <summary>
    ''' Field initializers run before the constructor body, so this is already True while
    ''' InitializeComponent runs.
    ''' </summary>
    Private bIsLoading As Boolean = True
    Private sMsg As String
    Private iResponse As Integer
    Private bChartSaved As Boolean  'stores value whether chart object was saved
    Private sCustomerName As String
#End Region

    ''' <summary>
    ''' The control fields above hold Nothing until assigned, so any code added here that touches
    ''' them must come after InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
