Partial Class frmInfants
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInfants))
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbEase.Name = "tbEase"
        Me.tbEase.Tag = "tbEase"
        Me.tbSave.Caption = "Save"
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).Id = 11
        Me.tbSave.ImageOptions.Image = CType(resources.GetObject("tbSave.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Tag = "tbSave"
        Me.tbPrint.Caption = "Print"
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).Id = 12
        Me.tbPrint.ImageOptions.Image = CType(resources.GetObject("tbPrint.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Tag = "tbPrint"
        Me.tbHelp.Caption = "Help"
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).Id = 13
        Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Tag = "tbHelp"
        Me.tbCalc.Caption = "Calc:"
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCalc.Edit = Me.RepositoryItemCalcEdit1
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).Id = 15
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ImageOptions.Image = CType(resources.GetObject("tbCalc.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.tbCalc.Name = "tbCalc"
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        CType(Me.RepositoryItemCalcEdit1, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        Me.txtChartName.Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        Me.txtChartName.Caption = "Chart Name:"
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).Id = 28
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.txtChartName.Name = "txtChartName"
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barDockControlTop.Size = New System.Drawing.Size(1390, 49)
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 837)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barDockControlBottom.Size = New System.Drawing.Size(1390, 0)
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 788)
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1390, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 788)
        Me.webPrint.Location = New System.Drawing.Point(1053, 61)
        Me.webPrint.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webPrint.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(82, 48)
        Me.webPrint.TabIndex = 116
        Me.webPrint.Visible = False
        Me.tabDefaults.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabDefaults.Appearance.Header.Options.UseFont = True
        Me.tabDefaults.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabDefaults.Appearance.HeaderActive.Options.UseFont = True
        Me.tabDefaults.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabDefaults.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabDefaults.Controls.Add(Me.webDefaults)
        Me.tabDefaults.ImageOptions.Image = CType(resources.GetObject("tabDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tabDefaults.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabDefaults.Name = "tabDefaults"
        Me.tabDefaults.Size = New System.Drawing.Size(637, 712)
        Me.tabDefaults.Text = "Defaults"
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(661, 20)
        Me.tabAll.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(717, 757)
        Me.tabAll.TabIndex = 16
        Me.tabAll.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabStyle, Me.tabSettings, Me.tabCollars})
        Me.tabStyle.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabStyle.Appearance.Header.Options.UseFont = True
        Me.tabStyle.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabStyle.Appearance.HeaderActive.Options.UseFont = True
        Me.tabStyle.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabStyle.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabStyle.Controls.Add(Me.PanelControl2)
        Me.tabStyle.Controls.Add(Me.PanelControl3)
        Me.tabStyle.Controls.Add(Me.grpPic)
        Me.tabStyle.Controls.Add(Me.GroupControl1)
        Me.tabStyle.Controls.Add(Me.GroupControl10)
        Me.tabStyle.ImageOptions.Image = CType(resources.GetObject("tabStyle.ImageOptions.Image"), System.Drawing.Image)
        Me.tabStyle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(715, 711)
        Me.tabStyle.Text = "Style"
        Me.PanelControl2.AutoSize = True
        Me.PanelControl2.Controls.Add(Me.CAD3)
        Me.PanelControl2.Location = New System.Drawing.Point(278, 385)
        Me.PanelControl2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(245, 223)
        Me.PanelControl2.TabIndex = 122
        Me.CAD3.BackColor = System.Drawing.Color.White
        Me.CAD3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD3.Location = New System.Drawing.Point(2, 2)
        Me.CAD3.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD3.Name = "CAD3"
        Me.CAD3.Size = New System.Drawing.Size(241, 219)
        Me.CAD3.TabIndex = 0
        Me.PanelControl3.AutoSize = True
        Me.PanelControl3.Controls.Add(Me.CAD2)
        Me.PanelControl3.Location = New System.Drawing.Point(9, 385)
        Me.PanelControl3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(256, 223)
        Me.PanelControl3.TabIndex = 123
        Me.CAD2.BackColor = System.Drawing.Color.White
        Me.CAD2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD2.Location = New System.Drawing.Point(2, 2)
        Me.CAD2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CAD2.Name = "CAD2"
        Me.CAD2.Size = New System.Drawing.Size(252, 219)
        Me.CAD2.TabIndex = 0
        Me.grpPic.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPic.Appearance.Options.UseBackColor = True
        Me.grpPic.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpPic.AppearanceCaption.Options.UseFont = True
        Me.grpPic.Controls.Add(Me.picFront)
        Me.grpPic.Location = New System.Drawing.Point(9, 13)
        Me.grpPic.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpPic.Name = "grpPic"
        Me.grpPic.Size = New System.Drawing.Size(256, 364)
        Me.grpPic.TabIndex = 133
        Me.grpPic.Text = "Style"
        Me.picFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(2, 25)
        Me.picFront.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.picFront.Name = "picFront"
        Me.picFront.Size = New System.Drawing.Size(252, 337)
        Me.picFront.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picFront.TabIndex = 125
        Me.picFront.TabStop = False
        Me.GroupControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl1.Appearance.Options.UseBackColor = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.tvStyleOptions)
        Me.GroupControl1.Location = New System.Drawing.Point(278, 13)
        Me.GroupControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(245, 364)
        Me.GroupControl1.TabIndex = 135
        Me.GroupControl1.Text = "Style Options"
        Me.tvStyleOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvStyleOptions.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvStyleOptions.ImageIndex = 0
        Me.tvStyleOptions.ImageList = Me.ImageList1
        Me.tvStyleOptions.Location = New System.Drawing.Point(2, 25)
        Me.tvStyleOptions.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tvStyleOptions.Name = "tvStyleOptions"
        Me.tvStyleOptions.SelectedImageIndex = 0
        Me.tvStyleOptions.ShowPlusMinus = False
        Me.tvStyleOptions.Size = New System.Drawing.Size(241, 337)
        Me.tvStyleOptions.TabIndex = 329
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "B0.png")
        Me.ImageList1.Images.SetKeyName(1, "B4.png")
        Me.ImageList1.Images.SetKeyName(2, "B2.png")
        Me.ImageList1.Images.SetKeyName(3, "B1.png")
        Me.ImageList1.Images.SetKeyName(4, "B5.png")
        Me.ImageList1.Images.SetKeyName(5, "B3.png")
        Me.GroupControl10.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl10.Appearance.Options.UseBackColor = True
        Me.GroupControl10.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl10.AppearanceCaption.Options.UseFont = True
        Me.GroupControl10.Controls.Add(Me.txtStyleDescription)
        Me.GroupControl10.Location = New System.Drawing.Point(9, 613)
        Me.GroupControl10.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(513, 84)
        Me.GroupControl10.TabIndex = 134
        Me.GroupControl10.Text = "Style Description"
        Me.txtStyleDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStyleDescription.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyleDescription.Location = New System.Drawing.Point(2, 25)
        Me.txtStyleDescription.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.txtStyleDescription.Multiline = True
        Me.txtStyleDescription.Name = "txtStyleDescription"
        Me.txtStyleDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStyleDescription.Size = New System.Drawing.Size(509, 57)
        Me.txtStyleDescription.TabIndex = 2
        Me.tabSettings.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.Header.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSettings.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSettings.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSettings.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSettings.Controls.Add(Me.cmbPktBag)
        Me.tabSettings.Controls.Add(Me.cmbPktDepth)
        Me.tabSettings.Controls.Add(Me.cmbPktOpen)
        Me.tabSettings.Controls.Add(Me.cmbLPocketHeight)
        Me.tabSettings.Controls.Add(Me.cmbLPocketWidth)
        Me.tabSettings.Controls.Add(Me.chkFooties)
        Me.tabSettings.Controls.Add(Me.grpMisc)
        Me.tabSettings.Controls.Add(Me.grpSkirts)
        Me.tabSettings.Controls.Add(Me.grpShoulders)
        Me.tabSettings.Controls.Add(Me.grpPantSettings)
        Me.tabSettings.Controls.Add(Me.cmbCrotchWidth)
        Me.tabSettings.Controls.Add(Me.grpStretch)
        Me.tabSettings.Controls.Add(Me.grpPockets)
        Me.tabSettings.Controls.Add(Me.grpEase)
        Me.tabSettings.Controls.Add(Me.GroupControl43)
        Me.tabSettings.Controls.Add(Me.GroupControl46)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(715, 711)
        Me.tabSettings.Text = "Settings"
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(60, 598)
        Me.cmbPktBag.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPktBag.Name = "cmbPktBag"
        CType(Me.cmbPktBag.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktBag.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(56, 20)
        Me.cmbPktBag.TabIndex = 311
        Me.cmbPktBag.Visible = False
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(60, 572)
        Me.cmbPktDepth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        CType(Me.cmbPktDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(56, 20)
        Me.cmbPktDepth.TabIndex = 310
        Me.cmbPktDepth.Visible = False
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(60, 546)
        Me.cmbPktOpen.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        CType(Me.cmbPktOpen.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPktOpen.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(56, 20)
        Me.cmbPktOpen.TabIndex = 309
        Me.cmbPktOpen.Visible = False
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(224, 508)
        Me.cmbLPocketHeight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        CType(Me.cmbLPocketHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbLPocketHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(56, 20)
        Me.cmbLPocketHeight.TabIndex = 305
        Me.cmbLPocketHeight.Visible = False
        Me.cmbLPocketWidth.Location = New System.Drawing.Point(224, 539)
        Me.cmbLPocketWidth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbLPocketWidth.Name = "cmbLPocketWidth"
        CType(Me.cmbLPocketWidth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbLPocketWidth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketWidth.Size = New System.Drawing.Size(58, 20)
        Me.cmbLPocketWidth.TabIndex = 306
        Me.cmbLPocketWidth.Visible = False
        Me.chkFooties.Enabled = False
        Me.chkFooties.Location = New System.Drawing.Point(298, 467)
        Me.chkFooties.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkFooties.Name = "chkFooties"
        Me.chkFooties.Properties.Caption = "Footies"
        Me.chkFooties.Size = New System.Drawing.Size(89, 19)
        Me.chkFooties.TabIndex = 1
        Me.chkFooties.Visible = False
        Me.grpMisc.Appearance.BackColor = System.Drawing.Color.White
        Me.grpMisc.Appearance.Options.UseBackColor = True
        Me.grpMisc.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpMisc.AppearanceCaption.Options.UseFont = True
        Me.grpMisc.Controls.Add(Me.XtraScrollableControl11)
        Me.grpMisc.Location = New System.Drawing.Point(247, 212)
        Me.grpMisc.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpMisc.Name = "grpMisc"
        Me.grpMisc.Size = New System.Drawing.Size(199, 72)
        Me.grpMisc.TabIndex = 297
        Me.grpMisc.Text = "Miscellaneous"
        Me.XtraScrollableControl11.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl11.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl11.Controls.Add(Me.chkLapShoulder)
        Me.XtraScrollableControl11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl11.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl11.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl11.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl11.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl11.Name = "XtraScrollableControl11"
        Me.XtraScrollableControl11.Size = New System.Drawing.Size(195, 45)
        Me.XtraScrollableControl11.TabIndex = 0
        Me.chkLapShoulder.Enabled = False
        Me.chkLapShoulder.Location = New System.Drawing.Point(12, 13)
        Me.chkLapShoulder.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.chkLapShoulder.Name = "chkLapShoulder"
        Me.chkLapShoulder.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.chkLapShoulder.Properties.Appearance.Options.UseFont = True
        Me.chkLapShoulder.Properties.Caption = "Lapped Shoulder"
        Me.chkLapShoulder.Size = New System.Drawing.Size(139, 19)
        Me.chkLapShoulder.TabIndex = 0
        Me.grpSkirts.Appearance.BackColor = System.Drawing.Color.White
        Me.grpSkirts.Appearance.Options.UseBackColor = True
        Me.grpSkirts.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpSkirts.AppearanceCaption.Options.UseFont = True
        Me.grpSkirts.Controls.Add(Me.XtraScrollableControl37)
        Me.grpSkirts.Controls.Add(Me.cmbBHemDepth)
        Me.grpSkirts.Controls.Add(Me.LabelControl74)
        Me.grpSkirts.Location = New System.Drawing.Point(465, 17)
        Me.grpSkirts.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpSkirts.Name = "grpSkirts"
        Me.grpSkirts.Size = New System.Drawing.Size(209, 131)
        Me.grpSkirts.TabIndex = 296
        Me.grpSkirts.Text = "Skirt Settings"
        Me.XtraScrollableControl37.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl37.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl37.Controls.Add(Me.cmbSkirtGathers)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl6)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleGathers)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl54)
        Me.XtraScrollableControl37.Controls.Add(Me.LabelControl55)
        Me.XtraScrollableControl37.Controls.Add(Me.cmbRuffleWidth)
        Me.XtraScrollableControl37.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl37.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl37.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl37.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl37.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl37.Name = "XtraScrollableControl37"
        Me.XtraScrollableControl37.Size = New System.Drawing.Size(205, 104)
        Me.XtraScrollableControl37.TabIndex = 0
        Me.cmbSkirtGathers.Enabled = False
        Me.cmbSkirtGathers.Location = New System.Drawing.Point(125, 12)
        Me.cmbSkirtGathers.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbSkirtGathers.Name = "cmbSkirtGathers"
        Me.cmbSkirtGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbSkirtGathers.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbSkirtGathers.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSkirtGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbSkirtGathers.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSkirtGathers.Size = New System.Drawing.Size(65, 20)
        Me.cmbSkirtGathers.TabIndex = 32
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(13, 15)
        Me.LabelControl6.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(87, 14)
        Me.LabelControl6.TabIndex = 31
        Me.LabelControl6.Text = "Skirt Gathers:"
        Me.cmbRuffleGathers.Enabled = False
        Me.cmbRuffleGathers.Location = New System.Drawing.Point(125, 64)
        Me.cmbRuffleGathers.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbRuffleGathers.Name = "cmbRuffleGathers"
        Me.cmbRuffleGathers.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbRuffleGathers.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbRuffleGathers.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleGathers.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbRuffleGathers.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleGathers.Size = New System.Drawing.Size(65, 20)
        Me.cmbRuffleGathers.TabIndex = 30
        Me.LabelControl54.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl54.Appearance.Options.UseFont = True
        Me.LabelControl54.Location = New System.Drawing.Point(13, 67)
        Me.LabelControl54.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(94, 14)
        Me.LabelControl54.TabIndex = 24
        Me.LabelControl54.Text = "Ruffle Gathers:"
        Me.LabelControl55.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl55.Appearance.Options.UseFont = True
        Me.LabelControl55.Location = New System.Drawing.Point(13, 41)
        Me.LabelControl55.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(81, 14)
        Me.LabelControl55.TabIndex = 23
        Me.LabelControl55.Text = "Ruffle Width:"
        Me.cmbRuffleWidth.Enabled = False
        Me.cmbRuffleWidth.Location = New System.Drawing.Point(125, 38)
        Me.cmbRuffleWidth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbRuffleWidth.Name = "cmbRuffleWidth"
        Me.cmbRuffleWidth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbRuffleWidth.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbRuffleWidth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRuffleWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbRuffleWidth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRuffleWidth.Size = New System.Drawing.Size(65, 20)
        Me.cmbRuffleWidth.TabIndex = 22
        Me.cmbBHemDepth.Enabled = False
        Me.cmbBHemDepth.Location = New System.Drawing.Point(120, 349)
        Me.cmbBHemDepth.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBHemDepth.Name = "cmbBHemDepth"
        CType(Me.cmbBHemDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBHemDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbBHemDepth.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBHemDepth.Size = New System.Drawing.Size(54, 20)
        Me.cmbBHemDepth.TabIndex = 33
        Me.cmbBHemDepth.Visible = False
        Me.LabelControl74.Location = New System.Drawing.Point(17, 354)
        Me.LabelControl74.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl74.TabIndex = 27
        Me.LabelControl74.Text = "Back Hem Depth:"
        Me.LabelControl74.Visible = False
        Me.grpShoulders.Appearance.BackColor = System.Drawing.Color.White
        Me.grpShoulders.Appearance.Options.UseBackColor = True
        Me.grpShoulders.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpShoulders.AppearanceCaption.Options.UseFont = True
        Me.grpShoulders.Controls.Add(Me.XtraScrollableControl3)
        Me.grpShoulders.Location = New System.Drawing.Point(408, 445)
        Me.grpShoulders.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpShoulders.Name = "grpShoulders"
        Me.grpShoulders.Size = New System.Drawing.Size(170, 121)
        Me.grpShoulders.TabIndex = 295
        Me.grpShoulders.Text = "Shoulder Settings"
        Me.grpShoulders.Visible = False
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.cmbShoulderPoint)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl80)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbShoulderLength)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl87)
        Me.XtraScrollableControl3.Controls.Add(Me.cmbShoulderHeight)
        Me.XtraScrollableControl3.Controls.Add(Me.LabelControl86)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(166, 94)
        Me.XtraScrollableControl3.TabIndex = 0
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(101, 38)
        Me.cmbShoulderPoint.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbShoulderPoint.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(52, 20)
        Me.cmbShoulderPoint.TabIndex = 138
        Me.LabelControl80.Location = New System.Drawing.Point(9, 67)
        Me.LabelControl80.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl80.TabIndex = 27
        Me.LabelControl80.Text = "Shoulder Length:"
        Me.cmbShoulderLength.Location = New System.Drawing.Point(101, 64)
        Me.cmbShoulderLength.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbShoulderLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(54, 20)
        Me.cmbShoulderLength.TabIndex = 33
        Me.LabelControl87.Location = New System.Drawing.Point(9, 15)
        Me.LabelControl87.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl87.TabIndex = 135
        Me.LabelControl87.Text = "Shoulder Height:"
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(101, 12)
        Me.cmbShoulderHeight.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        CType(Me.cmbShoulderHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbShoulderHeight.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(52, 20)
        Me.cmbShoulderHeight.TabIndex = 136
        Me.LabelControl86.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl86.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl86.TabIndex = 137
        Me.LabelControl86.Text = "Shoulder Point:"
        Me.grpPantSettings.Appearance.BackColor = System.Drawing.Color.White
        Me.grpPantSettings.Appearance.Options.UseBackColor = True
        Me.grpPantSettings.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpPantSettings.AppearanceCaption.Options.UseFont = True
        Me.grpPantSettings.Controls.Add(Me.XtraScrollableControl49)
        Me.grpPantSettings.Location = New System.Drawing.Point(465, 179)
        Me.grpPantSettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.grpPantSettings.Name = "grpPantSettings"
        Me.grpPantSettings.Size = New System.Drawing.Size(209, 122)
        Me.grpPantSettings.TabIndex = 36
        Me.grpPantSettings.Text = "Pant Settings"
        Me.XtraScrollableControl49.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl49.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl100)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbPantLength)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbBCrotchExt)
        Me.XtraScrollableControl49.Controls.Add(Me.cmbFCrotchExt)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl71)
        Me.XtraScrollableControl49.Controls.Add(Me.LabelControl73)
        Me.XtraScrollableControl49.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl49.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl49.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl49.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl49.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.XtraScrollableControl49.Name = "XtraScrollableControl49"
        Me.XtraScrollableControl49.Size = New System.Drawing.Size(205, 95)
        Me.XtraScrollableControl49.TabIndex = 0
        Me.LabelControl100.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.LabelControl100.Appearance.Options.UseFont = True
        Me.LabelControl100.Location = New System.Drawing.Point(11, 63)
        Me.LabelControl100.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.LabelControl100.Name = "LabelControl100"
        Me.LabelControl100.Size = New System.Drawing.Size(100, 14)
        Me.LabelControl100.TabIndex = 39
        Me.LabelControl100.Text = "Inseam Length:"
        Me.cmbPantLength.Location = New System.Drawing.Point(123, 60)
        Me.cmbPantLength.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbPantLength.Name = "cmbPantLength"
        Me.cmbPantLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbPantLength.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbPantLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPantLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbPantLength.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPantLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbPantLength.TabIndex = 38
        Me.cmbBCrotchExt.Location = New System.Drawing.Point(123, 34)
        Me.cmbBCrotchExt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbBCrotchExt.Name = "cmbBCrotchExt"
        Me.cmbBCrotchExt.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBCrotchExt.Properties.Appearance.Options.UseFont = True
        CType(Me.cmbBCrotchExt.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBCrotchExt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        CType(Me.cmbBCrotchExt.Properties, DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit).TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBCrotchExt.Size = New System.Drawing.Size(65, 20)
        Me.cmbBCrotchExt.TabIndex = 34
        Me.cmbFCrotchExt.Location = New System.Drawing.Point(123, 9)
        Me.cmbFCrotchExt.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cmbFCrotchExt.Name = "cmbFCrotchExt"
    End Sub

End Class
