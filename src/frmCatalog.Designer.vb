<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCatalog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCatalog))
        Me.webCatalog = New System.Windows.Forms.WebBrowser()
        Me.lblChart = New DevExpress.XtraEditors.LabelControl()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.chkExpand = New DevExpress.XtraEditors.CheckEdit()
        Me.navbarGarments = New DevExpress.XtraNavBar.NavBarControl()
        Me.barBlouses = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barFitGarments = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barDresses = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barJackets = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barJumpsuits = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barPants = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barSkirts = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barFoundation = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barActivewear = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barSwimwear = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barInfants = New DevExpress.XtraNavBar.NavBarGroup()
        Me.barAccessory = New DevExpress.XtraNavBar.NavBarGroup()
        Me.imgNavBarItems = New DevExpress.Utils.ImageCollection(Me.components)
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.tbHome = New DevExpress.XtraBars.BarButtonItem()
        Me.tbCharts = New DevExpress.XtraBars.BarButtonItem()
        Me.tbHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.tbExit = New DevExpress.XtraBars.BarButtonItem()
        Me.txtChartName = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navbarGarments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgNavBarItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'webCatalog
        '
        Me.webCatalog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webCatalog.IsWebBrowserContextMenuEnabled = False
        Me.webCatalog.Location = New System.Drawing.Point(284, 22)
        Me.webCatalog.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webCatalog.Name = "webCatalog"
        Me.TableLayoutPanel1.SetRowSpan(Me.webCatalog, 2)
        Me.webCatalog.Size = New System.Drawing.Size(954, 664)
        Me.webCatalog.TabIndex = 1
        '
        'lblChart
        '
        Me.lblChart.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChart.Appearance.Options.UseFont = True
        Me.lblChart.Location = New System.Drawing.Point(11, 7)
        Me.lblChart.Name = "lblChart"
        Me.lblChart.Size = New System.Drawing.Size(74, 13)
        Me.lblChart.TabIndex = 2
        Me.lblChart.Text = "Chart Name:"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 281.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.navbarGarments, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.XtraScrollableControl2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.webCatalog, 1, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 49)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 19.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 449.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1241, 689)
        Me.TableLayoutPanel1.TabIndex = 55
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.chkExpand)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(3, 22)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(275, 44)
        Me.XtraScrollableControl1.TabIndex = 45
        '
        'chkExpand
        '
        Me.chkExpand.Location = New System.Drawing.Point(13, 13)
        Me.chkExpand.Name = "chkExpand"
        Me.chkExpand.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.chkExpand.Properties.Appearance.Options.UseFont = True
        Me.chkExpand.Properties.Caption = "Expand all garment groups"
        Me.chkExpand.Size = New System.Drawing.Size(241, 22)
        Me.chkExpand.TabIndex = 44
        '
        'navbarGarments
        '
        Me.navbarGarments.ActiveGroup = Me.barBlouses
        Me.navbarGarments.Appearance.ButtonDisabled.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.ButtonDisabled.Options.UseFont = True
        Me.navbarGarments.Appearance.ButtonHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.ButtonHotTracked.Options.UseFont = True
        Me.navbarGarments.Appearance.ButtonPressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.ButtonPressed.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupBackground.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.GroupBackground.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeader.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.GroupHeader.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeaderActive.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.GroupHeaderActive.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.GroupHeaderHotTracked.Options.UseFont = True
        Me.navbarGarments.Appearance.GroupHeaderPressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Appearance.GroupHeaderPressed.Options.UseFont = True
        Me.navbarGarments.Appearance.Item.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.navbarGarments.Appearance.Item.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemActive.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.navbarGarments.Appearance.ItemActive.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemDisabled.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.navbarGarments.Appearance.ItemDisabled.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemHotTracked.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.navbarGarments.Appearance.ItemHotTracked.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.navbarGarments.Appearance.ItemHotTracked.Options.UseFont = True
        Me.navbarGarments.Appearance.ItemHotTracked.Options.UseForeColor = True
        Me.navbarGarments.Appearance.ItemPressed.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.navbarGarments.Appearance.ItemPressed.Options.UseFont = True
        Me.navbarGarments.BackColor = System.Drawing.Color.Transparent
        Me.navbarGarments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navbarGarments.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.navbarGarments.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.barFitGarments, Me.barBlouses, Me.barDresses, Me.barJackets, Me.barJumpsuits, Me.barPants, Me.barSkirts, Me.barFoundation, Me.barActivewear, Me.barSwimwear, Me.barInfants, Me.barAccessory})
        Me.navbarGarments.LargeImages = Me.imgNavBarItems
        Me.navbarGarments.Location = New System.Drawing.Point(3, 72)
        Me.navbarGarments.Name = "navbarGarments"
        Me.navbarGarments.OptionsNavPane.ExpandedWidth = 275
        Me.navbarGarments.Size = New System.Drawing.Size(275, 614)
        Me.navbarGarments.SmallImages = Me.imgNavBarItems
        Me.navbarGarments.StoreDefaultPaintStyleName = True
        Me.navbarGarments.TabIndex = 150
        '
        'barBlouses
        '
        Me.barBlouses.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barBlouses.Appearance.Options.UseFont = True
        Me.barBlouses.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barBlouses.AppearancePressed.Options.UseFont = True
        Me.barBlouses.Caption = "Blouses/Shirts/Tops"
        Me.barBlouses.ImageOptions.LargeImageIndex = 0
        Me.barBlouses.Name = "barBlouses"
        Me.barBlouses.Tag = "2"
        Me.barBlouses.Visible = False
        '
        'barFitGarments
        '
        Me.barFitGarments.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barFitGarments.Appearance.Options.UseFont = True
        Me.barFitGarments.AppearanceHotTracked.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barFitGarments.AppearanceHotTracked.Options.UseFont = True
        Me.barFitGarments.AppearancePressed.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barFitGarments.AppearancePressed.Options.UseFont = True
        Me.barFitGarments.Caption = "Fit Garments"
        Me.barFitGarments.ImageOptions.LargeImageIndex = 1
        Me.barFitGarments.Name = "barFitGarments"
        Me.barFitGarments.Tag = "1"
        '
        'barDresses
        '
        Me.barDresses.Appearance.BackColor = System.Drawing.Color.White
        Me.barDresses.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barDresses.Appearance.Options.UseBackColor = True
        Me.barDresses.Appearance.Options.UseFont = True
        Me.barDresses.Caption = "Dresses"
        Me.barDresses.ImageOptions.LargeImageIndex = 2
        Me.barDresses.Name = "barDresses"
        Me.barDresses.Tag = "3"
        Me.barDresses.Visible = False
        '
        'barJackets
        '
        Me.barJackets.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barJackets.Appearance.Options.UseFont = True
        Me.barJackets.Caption = "Jackets/Coats"
        Me.barJackets.ImageOptions.LargeImageIndex = 3
        Me.barJackets.Name = "barJackets"
        Me.barJackets.Tag = "4"
        Me.barJackets.Visible = False
        '
        'barJumpsuits
        '
        Me.barJumpsuits.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barJumpsuits.Appearance.Options.UseFont = True
        Me.barJumpsuits.Caption = "Jumpsuits"
        Me.barJumpsuits.ImageOptions.LargeImageIndex = 4
        Me.barJumpsuits.Name = "barJumpsuits"
        Me.barJumpsuits.Tag = "5"
        Me.barJumpsuits.Visible = False
        '
        'barPants
        '
        Me.barPants.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barPants.Appearance.Options.UseFont = True
        Me.barPants.Caption = "Pants"
        Me.barPants.ImageOptions.LargeImageIndex = 5
        Me.barPants.Name = "barPants"
        Me.barPants.Tag = "6"
        Me.barPants.Visible = False
        '
        'barSkirts
        '
        Me.barSkirts.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barSkirts.Appearance.Options.UseFont = True
        Me.barSkirts.Caption = "Skirts"
        Me.barSkirts.ImageOptions.LargeImageIndex = 6
        Me.barSkirts.Name = "barSkirts"
        Me.barSkirts.Tag = "8"
        Me.barSkirts.Visible = False
        '
        'barFoundation
        '
        Me.barFoundation.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barFoundation.Appearance.Options.UseFont = True
        Me.barFoundation.Caption = "Foundation"
        Me.barFoundation.ImageOptions.LargeImageIndex = 7
        Me.barFoundation.Name = "barFoundation"
        Me.barFoundation.Tag = "14"
        Me.barFoundation.Visible = False
        '
        'barActivewear
        '
        Me.barActivewear.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barActivewear.Appearance.Options.UseFont = True
        Me.barActivewear.Caption = "Activewear"
        Me.barActivewear.ImageOptions.LargeImageIndex = 8
        Me.barActivewear.Name = "barActivewear"
        Me.barActivewear.Tag = "10"
        Me.barActivewear.Visible = False
        '
        'barSwimwear
        '
        Me.barSwimwear.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barSwimwear.Appearance.Options.UseFont = True
        Me.barSwimwear.Caption = "Swimwear"
        Me.barSwimwear.ImageOptions.LargeImageIndex = 9
        Me.barSwimwear.Name = "barSwimwear"
        Me.barSwimwear.Tag = "11"
        Me.barSwimwear.Visible = False
        '
        'barInfants
        '
        Me.barInfants.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barInfants.Appearance.Options.UseFont = True
        Me.barInfants.Caption = "Infants"
        Me.barInfants.ImageOptions.LargeImageIndex = 10
        Me.barInfants.Name = "barInfants"
        Me.barInfants.Tag = "9"
        Me.barInfants.Visible = False
        '
        'barAccessory
        '
        Me.barAccessory.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.barAccessory.Appearance.Options.UseFont = True
        Me.barAccessory.Caption = "Accessories"
        Me.barAccessory.ImageOptions.LargeImageIndex = 11
        Me.barAccessory.Name = "barAccessory"
        Me.barAccessory.Tag = "12"
        Me.barAccessory.Visible = False
        '
        'imgNavBarItems
        '
        Me.imgNavBarItems.ImageStream = CType(resources.GetObject("imgNavBarItems.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.imgNavBarItems.Images.SetKeyName(0, "B0.png")
        Me.imgNavBarItems.Images.SetKeyName(1, "B1.png")
        Me.imgNavBarItems.Images.SetKeyName(2, "B2.png")
        Me.imgNavBarItems.Images.SetKeyName(3, "B3.png")
        Me.imgNavBarItems.Images.SetKeyName(4, "B4.png")
        Me.imgNavBarItems.Images.SetKeyName(5, "B5.png")
        Me.imgNavBarItems.Images.SetKeyName(6, "B6.png")
        Me.imgNavBarItems.Images.SetKeyName(7, "B7.png")
        Me.imgNavBarItems.Images.SetKeyName(8, "B8.png")
        Me.imgNavBarItems.Images.SetKeyName(9, "B9.png")
        Me.imgNavBarItems.Images.SetKeyName(10, "B10.png")
        Me.imgNavBarItems.Images.SetKeyName(11, "B11.png")
        '
        'XtraScrollableControl2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.XtraScrollableControl2, 2)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(1235, 13)
        Me.XtraScrollableControl2.TabIndex = 153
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
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.tbExit, Me.tbCharts, Me.tbHome, Me.tbHelp, Me.txtChartName})
        Me.barTools.MaxItemId = 20
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHome, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbCharts, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New   _
            DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.tbExit, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.txtChartName, True)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawBorder = False
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'tbHome
        '
        Me.tbHome.Caption = "Home"
        Me.tbHome.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbHome.Id = 12
        Me.tbHome.ImageOptions.Image = CType(resources.GetObject("tbHome.ImageOptions.Image"), System.Drawing.Image)
        Me.tbHome.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbHome.ItemAppearance.Normal.Options.UseFont = True
        Me.tbHome.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbHome.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Tag = ""
        '
        'tbCharts
        '
        Me.tbCharts.Caption = "Charts"
        Me.tbCharts.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCharts.Id = 8
        Me.tbCharts.ImageOptions.Image = CType(resources.GetObject("tbCharts.ImageOptions.Image"), System.Drawing.Image)
        Me.tbCharts.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbCharts.ItemAppearance.Normal.Options.UseFont = True
        Me.tbCharts.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbCharts.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.Tag = ""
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
        Me.tbHelp.Tag = ""
        '
        'tbExit
        '
        Me.tbExit.Caption = "Exit"
        Me.tbExit.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbExit.Id = 2
        Me.tbExit.ImageOptions.Image = CType(resources.GetObject("tbExit.ImageOptions.Image"), System.Drawing.Image)
        Me.tbExit.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbExit.ItemAppearance.Normal.Options.UseFont = True
        Me.tbExit.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tbExit.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbExit.Name = "tbExit"
        Me.tbExit.Tag = ""
        '
        'txtChartName
        '
        Me.txtChartName.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.txtChartName.Caption = "Chart Name:"
        Me.txtChartName.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.txtChartName.Id = 19
        Me.txtChartName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtChartName.ItemAppearance.Normal.Options.UseFont = True
        Me.txtChartName.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.txtChartName.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.txtChartName.Name = "txtChartName"
        Me.txtChartName.TextAlignment = System.Drawing.StringAlignment.Center
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1241, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 738)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1241, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 689)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1241, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 689)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'frmCatalog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1241, 738)
        Me.ControlBox = False
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.Name = "frmCatalog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Style Catalog"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        CType(Me.chkExpand.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navbarGarments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgNavBarItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblChart As DevExpress.XtraEditors.LabelControl
    Friend WithEvents webCatalog As System.Windows.Forms.WebBrowser
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents navbarGarments As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents barBlouses As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barDresses As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barJackets As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barJumpsuits As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barPants As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barSkirts As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barAccessory As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barSwimwear As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barFoundation As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents barActivewear As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents chkExpand As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents barInfants As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents tbHome As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbCharts As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents tbExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RepositoryItemCalcEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit
    Friend WithEvents txtChartName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents XtraScrollableControl1 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents imgNavBarItems As DevExpress.Utils.ImageCollection
    Friend WithEvents barFitGarments As DevExpress.XtraNavBar.NavBarGroup
End Class
