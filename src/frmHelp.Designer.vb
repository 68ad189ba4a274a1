<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelp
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
        Me.tabHelp = New DevExpress.XtraTab.XtraTabControl()
        Me.pageContents = New DevExpress.XtraTab.XtraTabPage()
        Me.tvContents = New System.Windows.Forms.TreeView()
        Me.pageIndex = New DevExpress.XtraTab.XtraTabPage()
        Me.tvIndex = New System.Windows.Forms.TreeView()
        Me.pageSettings = New DevExpress.XtraTab.XtraTabPage()
        Me.tvSettings = New System.Windows.Forms.TreeView()
        Me.pageArticles = New DevExpress.XtraTab.XtraTabPage()
        Me.tvArticles = New System.Windows.Forms.TreeView()
        Me.pageVideos = New DevExpress.XtraTab.XtraTabPage()
        Me.tvVideos = New System.Windows.Forms.TreeView()
        Me.pageGlossary = New DevExpress.XtraTab.XtraTabPage()
        Me.tvGlossary = New System.Windows.Forms.TreeView()
        Me.pageFit = New DevExpress.XtraTab.XtraTabPage()
        Me.tvFit = New System.Windows.Forms.TreeView()
        Me.rtfHelp = New DevExpress.XtraRichEdit.RichEditControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.tabHelp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabHelp.SuspendLayout()
        Me.pageContents.SuspendLayout()
        Me.pageIndex.SuspendLayout()
        Me.pageSettings.SuspendLayout()
        Me.pageArticles.SuspendLayout()
        Me.pageVideos.SuspendLayout()
        Me.pageGlossary.SuspendLayout()
        Me.pageFit.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabHelp
        '
        Me.tabHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.tabHelp.Location = New System.Drawing.Point(0, 33)
        Me.tabHelp.Name = "tabHelp"
        Me.tabHelp.SelectedTabPage = Me.pageContents
        Me.tabHelp.Size = New System.Drawing.Size(340, 717)
        Me.tabHelp.TabIndex = 0
        Me.tabHelp.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.pageContents, Me.pageIndex, Me.pageSettings, Me.pageArticles, Me.pageVideos, Me.pageGlossary, Me.pageFit})
        '
        'pageContents
        '
        Me.pageContents.Controls.Add(Me.tvContents)
        Me.pageContents.Name = "pageContents"
        Me.pageContents.Size = New System.Drawing.Size(338, 690)
        Me.pageContents.Text = "Contents"
        '
        'tvContents
        '
        Me.tvContents.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvContents.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvContents.HideSelection = False
        Me.tvContents.Location = New System.Drawing.Point(0, 0)
        Me.tvContents.Name = "tvContents"
        Me.tvContents.Size = New System.Drawing.Size(338, 690)
        Me.tvContents.TabIndex = 0
        '
        'pageIndex
        '
        Me.pageIndex.Controls.Add(Me.tvIndex)
        Me.pageIndex.Name = "pageIndex"
        Me.pageIndex.Size = New System.Drawing.Size(338, 690)
        Me.pageIndex.Text = "Index"
        '
        'tvIndex
        '
        Me.tvIndex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvIndex.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvIndex.HideSelection = False
        Me.tvIndex.Location = New System.Drawing.Point(0, 0)
        Me.tvIndex.Name = "tvIndex"
        Me.tvIndex.Size = New System.Drawing.Size(338, 690)
        Me.tvIndex.TabIndex = 0
        '
        'pageSettings
        '
        Me.pageSettings.Controls.Add(Me.tvSettings)
        Me.pageSettings.Name = "pageSettings"
        Me.pageSettings.Size = New System.Drawing.Size(338, 690)
        Me.pageSettings.Text = "Settings"
        '
        'tvSettings
        '
        Me.tvSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvSettings.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvSettings.HideSelection = False
        Me.tvSettings.Location = New System.Drawing.Point(0, 0)
        Me.tvSettings.Name = "tvSettings"
        Me.tvSettings.Size = New System.Drawing.Size(338, 690)
        Me.tvSettings.TabIndex = 0
        '
        'pageArticles
        '
        Me.pageArticles.Controls.Add(Me.tvArticles)
        Me.pageArticles.Name = "pageArticles"
        Me.pageArticles.Size = New System.Drawing.Size(338, 690)
        Me.pageArticles.Text = "Articles"
        '
        'tvArticles
        '
        Me.tvArticles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvArticles.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvArticles.HideSelection = False
        Me.tvArticles.Location = New System.Drawing.Point(0, 0)
        Me.tvArticles.Name = "tvArticles"
        Me.tvArticles.Size = New System.Drawing.Size(338, 690)
        Me.tvArticles.TabIndex = 0
        '
        'pageVideos
        '
        Me.pageVideos.Controls.Add(Me.tvVideos)
        Me.pageVideos.Name = "pageVideos"
        Me.pageVideos.Size = New System.Drawing.Size(338, 690)
        Me.pageVideos.Text = "Videos"
        '
        'tvVideos
        '
        Me.tvVideos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvVideos.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvVideos.HideSelection = False
        Me.tvVideos.Location = New System.Drawing.Point(0, 0)
        Me.tvVideos.Name = "tvVideos"
        Me.tvVideos.Size = New System.Drawing.Size(338, 690)
        Me.tvVideos.TabIndex = 0
        '
        'pageGlossary
        '
        Me.pageGlossary.Controls.Add(Me.tvGlossary)
        Me.pageGlossary.Name = "pageGlossary"
        Me.pageGlossary.Size = New System.Drawing.Size(338, 690)
        Me.pageGlossary.Text = "Glossary"
        '
        'tvGlossary
        '
        Me.tvGlossary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvGlossary.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvGlossary.HideSelection = False
        Me.tvGlossary.Location = New System.Drawing.Point(0, 0)
        Me.tvGlossary.Name = "tvGlossary"
        Me.tvGlossary.Size = New System.Drawing.Size(338, 690)
        Me.tvGlossary.TabIndex = 0
        '
        'pageFit
        '
        Me.pageFit.Controls.Add(Me.tvFit)
        Me.pageFit.Name = "pageFit"
        Me.pageFit.Size = New System.Drawing.Size(338, 690)
        Me.pageFit.Text = "Get Fit"
        '
        'tvFit
        '
        Me.tvFit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvFit.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.tvFit.HideSelection = False
        Me.tvFit.Location = New System.Drawing.Point(0, 0)
        Me.tvFit.Name = "tvFit"
        Me.tvFit.Size = New System.Drawing.Size(338, 690)
        Me.tvFit.TabIndex = 0
        '
        'rtfHelp
        '
        Me.rtfHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfHelp.Location = New System.Drawing.Point(340, 33)
        Me.rtfHelp.MenuManager = Me.barTools
        Me.rtfHelp.Name = "rtfHelp"
        Me.rtfHelp.Size = New System.Drawing.Size(760, 717)
        Me.rtfHelp.TabIndex = 1
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnPrint, Me.btnDone})
        Me.barTools.MaxItemId = 2
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDone)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.Id = 0
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Close"
        Me.btnDone.Id = 1
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1100, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1100, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 33)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 0)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1100, 33)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 0)
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfHelp
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'frmHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 750)
        Me.Controls.Add(Me.rtfHelp)
        Me.Controls.Add(Me.tabHelp)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmHelp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help Center"
        CType(Me.tabHelp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHelp.ResumeLayout(False)
        Me.pageContents.ResumeLayout(False)
        Me.pageIndex.ResumeLayout(False)
        Me.pageSettings.ResumeLayout(False)
        Me.pageArticles.ResumeLayout(False)
        Me.pageVideos.ResumeLayout(False)
        Me.pageGlossary.ResumeLayout(False)
        Me.pageFit.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tabHelp As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents pageContents As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tvContents As System.Windows.Forms.TreeView
    Friend WithEvents pageIndex As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tvIndex As System.Windows.Forms.TreeView
    Friend WithEvents pageSettings As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tvSettings As System.Windows.Forms.TreeView
    Friend WithEvents pageArticles As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tvArticles As System.Windows.Forms.TreeView
    Friend WithEvents pageVideos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tvVideos As System.Windows.Forms.TreeView
    Friend WithEvents pageGlossary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tvGlossary As System.Windows.Forms.TreeView
    Friend WithEvents pageFit As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tvFit As System.Windows.Forms.TreeView
    Friend WithEvents rtfHelp As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
End Class
