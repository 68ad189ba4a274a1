Partial Class frmTops
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Window Form Designer
    'It can be modified using the Window Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTops))
        CType(Me.tbZoomAll, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        CType(Me.tbZoomAll, DevExpress.XtraBars.BarItem).Id = 0
        Me.tbZoomAll.ImageOptions.Image = CType(resources.GetObject("tbZoomAll.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbZoomAll, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbZoomAll, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbZoomAll, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbZoomAll, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbZoomAll, DevExpress.XtraBars.BarItem).Name = "tbZoomAll"
        CType(Me.tbZoomAll, DevExpress.XtraBars.BarItem).Tag = "tbZoomAll"
        Me.tbZoomWin.Caption = "Zoom Window"
        CType(Me.tbZoomWin, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        CType(Me.tbZoomWin, DevExpress.XtraBars.BarItem).Id = 1
        Me.tbZoomWin.ImageOptions.Image = CType(resources.GetObject("tbZoomWin.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbZoomWin, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbZoomWin, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbZoomWin, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbZoomWin, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbZoomWin, DevExpress.XtraBars.BarItem).Name = "tbZoomWin"
        CType(Me.tbZoomWin, DevExpress.XtraBars.BarItem).Tag = "tbZoomWin"
        Me.tbFullScreen.Caption = "Full Screen"
        CType(Me.tbFullScreen, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        CType(Me.tbFullScreen, DevExpress.XtraBars.BarItem).Id = 2
        Me.tbFullScreen.ImageOptions.Image = CType(resources.GetObject("tbFullScreen.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbFullScreen, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbFullScreen, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbFullScreen, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbFullScreen, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbFullScreen, DevExpress.XtraBars.BarItem).Name = "tbFullScreen"
        CType(Me.tbFullScreen, DevExpress.XtraBars.BarItem).Tag = "tbFullScreen"
        Me.tbDecimal.Caption = "Decimal Chart"
        CType(Me.tbDecimal, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        CType(Me.tbDecimal, DevExpress.XtraBars.BarItem).Id = 3
        Me.tbDecimal.ImageOptions.Image = CType(resources.GetObject("tbDecimal.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbDecimal, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbDecimal, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbDecimal, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbDecimal, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbDecimal, DevExpress.XtraBars.BarItem).Name = "tbDecimal"
        CType(Me.tbDecimal, DevExpress.XtraBars.BarItem).Tag = "tbDecimal"
        Me.tbEase.Caption = "Ease Chart"
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("77aa34c5-671e-4f3c-929e-c2359ca41349")
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).Id = 4
        Me.tbEase.ImageOptions.Image = CType(resources.GetObject("tbEase.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).Name = "tbEase"
        CType(Me.tbEase, DevExpress.XtraBars.BarItem).Tag = "tbEase"
        Me.tbSave.Caption = "Save"
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).Id = 11
        Me.tbSave.ImageOptions.Image = CType(resources.GetObject("tbSave.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).Name = "tbSave"
        CType(Me.tbSave, DevExpress.XtraBars.BarItem).Tag = "tbSave"
        Me.tbPrint.Caption = "Print"
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).Id = 12
        Me.tbPrint.ImageOptions.Image = CType(resources.GetObject("tbPrint.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).Name = "tbPrint"
        CType(Me.tbPrint, DevExpress.XtraBars.BarItem).Tag = "tbPrint"
        Me.tbHelp.Caption = "Help"
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).Id = 13
        Me.tbHelp.ImageOptions.Image = CType(resources.GetObject("tbHelp.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).Name = "tbHelp"
        CType(Me.tbHelp, DevExpress.XtraBars.BarItem).Tag = "tbHelp"
        Me.tbCalc.Caption = "Calc:"
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.tbCalc.Edit = Me.RepositoryItemCalcEdit1
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).Id = 15
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ImageOptions.Image = CType(resources.GetObject("tbCalc.ImageOptions.Image"), System.Drawing.Image)
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.tbCalc, DevExpress.XtraBars.BarItem).Name = "tbCalc"
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).Alignment = DevExpress.XtraBars.BarItemLinkAlignment.Right
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).Caption = "Chart Name:"
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).Id = 28
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).ItemAppearance.Normal.Options.UseFont = True
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).ItemInMenuAppearance.Normal.Options.UseFont = True
        CType(Me.txtChartName, DevExpress.XtraBars.BarItem).Name = "txtChartName"
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1468, 49)
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 904)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1468, 0)
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 855)
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1468, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 855)
        Me.webPrint.Location = New System.Drawing.Point(1053, 61)
        Me.webPrint.MinimumSize = New System.Drawing.Size(23, 20)
        Me.webPrint.Name = "webPrint"
        Me.webPrint.Size = New System.Drawing.Size(83, 48)
        Me.webPrint.TabIndex = 116
        Me.webPrint.Visible = False
        Me.tabFitDefaults.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabFitDefaults.Appearance.Header.Options.UseFont = True
        Me.tabFitDefaults.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabFitDefaults.Appearance.HeaderActive.Options.UseFont = True
        Me.tabFitDefaults.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabFitDefaults.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabFitDefaults.Controls.Add(Me.webDefaults)
        Me.tabFitDefaults.ImageOptions.Image = CType(resources.GetObject("tabFitDefaults.ImageOptions.Image"), System.Drawing.Image)
        Me.tabFitDefaults.Name = "tabFitDefaults"
        Me.tabFitDefaults.Size = New System.Drawing.Size(729, 794)
        Me.tabFitDefaults.Text = "Defaults"
        Me.TableLayoutPanel1.SetColumnSpan(Me.XtraScrollableControl5, 2)
        Me.XtraScrollableControl5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl5.Location = New System.Drawing.Point(3, 3)
        Me.XtraScrollableControl5.Name = "XtraScrollableControl5"
        Me.XtraScrollableControl5.Size = New System.Drawing.Size(1462, 5)
        Me.XtraScrollableControl5.TabIndex = 2
        Me.XtraScrollableControl1.Controls.Add(Me.tabAll)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(740, 14)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(725, 838)
        Me.XtraScrollableControl1.TabIndex = 163
        Me.tabAll.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.Appearance.Options.UseFont = True
        Me.tabAll.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabAll.AppearancePage.Header.Options.UseFont = True
        Me.tabAll.Location = New System.Drawing.Point(14, 8)
        Me.tabAll.Name = "tabAll"
        Me.tabAll.SelectedTabPage = Me.tabStyle
        Me.tabAll.Size = New System.Drawing.Size(702, 790)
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
        Me.tabStyle.Name = "tabStyle"
        Me.tabStyle.Size = New System.Drawing.Size(700, 741)
        Me.tabStyle.Text = "Style"
        Me.PanelControl2.AutoSize = True
        Me.PanelControl2.Controls.Add(Me.CAD3)
        Me.PanelControl2.Location = New System.Drawing.Point(277, 385)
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
        Me.grpPic.Name = "grpPic"
        Me.grpPic.Size = New System.Drawing.Size(256, 364)
        Me.grpPic.TabIndex = 133
        Me.grpPic.Text = "Style"
        Me.picFront.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picFront.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picFront.Location = New System.Drawing.Point(2, 25)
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
        Me.GroupControl1.Location = New System.Drawing.Point(277, 13)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(245, 364)
        Me.GroupControl1.TabIndex = 135
        Me.GroupControl1.Text = "Style Options"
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
        Me.GroupControl10.Location = New System.Drawing.Point(9, 614)
        Me.GroupControl10.Name = "GroupControl10"
        Me.GroupControl10.Size = New System.Drawing.Size(513, 115)
        Me.GroupControl10.TabIndex = 134
        Me.GroupControl10.Text = "Style Description"
        Me.txtStyleDescription.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStyleDescription.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStyleDescription.Location = New System.Drawing.Point(2, 25)
        Me.txtStyleDescription.Multiline = True
        Me.txtStyleDescription.Name = "txtStyleDescription"
        Me.txtStyleDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStyleDescription.Size = New System.Drawing.Size(509, 88)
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
        Me.tabSettings.Controls.Add(Me.grpYokes)
        Me.tabSettings.Controls.Add(Me.grpBodices)
        Me.tabSettings.Controls.Add(Me.grpShoulders)
        Me.tabSettings.Controls.Add(Me.grpStretch)
        Me.tabSettings.Controls.Add(Me.grpPockets)
        Me.tabSettings.Controls.Add(Me.grpDartLengths)
        Me.tabSettings.Controls.Add(Me.grpSideseam)
        Me.tabSettings.Controls.Add(Me.GroupControl44)
        Me.tabSettings.Controls.Add(Me.GroupControl43)
        Me.tabSettings.Controls.Add(Me.grpDartPosition)
        Me.tabSettings.Controls.Add(Me.GroupControl46)
        Me.tabSettings.ImageOptions.Image = CType(resources.GetObject("tabSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSettings.Name = "tabSettings"
        Me.tabSettings.Size = New System.Drawing.Size(700, 741)
        Me.tabSettings.Text = "Settings"
        Me.cmbPktBag.Enabled = False
        Me.cmbPktBag.Location = New System.Drawing.Point(22, 659)
        Me.cmbPktBag.Name = "cmbPktBag"
        Me.cmbPktBag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktBag.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktBag.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktBag.Size = New System.Drawing.Size(56, 20)
        Me.cmbPktBag.TabIndex = 304
        Me.cmbPktBag.Visible = False
        Me.cmbPktDepth.Enabled = False
        Me.cmbPktDepth.Location = New System.Drawing.Point(22, 633)
        Me.cmbPktDepth.Name = "cmbPktDepth"
        Me.cmbPktDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktDepth.Size = New System.Drawing.Size(56, 20)
        Me.cmbPktDepth.TabIndex = 303
        Me.cmbPktDepth.Visible = False
        Me.cmbPktOpen.Enabled = False
        Me.cmbPktOpen.Location = New System.Drawing.Point(22, 607)
        Me.cmbPktOpen.Name = "cmbPktOpen"
        Me.cmbPktOpen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbPktOpen.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbPktOpen.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbPktOpen.Size = New System.Drawing.Size(56, 20)
        Me.cmbPktOpen.TabIndex = 302
        Me.cmbPktOpen.Visible = False
        Me.cmbLPocketHeight.Enabled = False
        Me.cmbLPocketHeight.Location = New System.Drawing.Point(84, 609)
        Me.cmbLPocketHeight.Name = "cmbLPocketHeight"
        Me.cmbLPocketHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketHeight.Size = New System.Drawing.Size(56, 20)
        Me.cmbLPocketHeight.TabIndex = 298
        Me.cmbLPocketHeight.Visible = False
        Me.cmbLPocketWidth.Location = New System.Drawing.Point(84, 635)
        Me.cmbLPocketWidth.Name = "cmbLPocketWidth"
        Me.cmbLPocketWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLPocketWidth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbLPocketWidth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLPocketWidth.Size = New System.Drawing.Size(58, 20)
        Me.cmbLPocketWidth.TabIndex = 299
        Me.cmbLPocketWidth.Visible = False
        Me.grpYokes.Appearance.BackColor = System.Drawing.Color.White
        Me.grpYokes.Appearance.Options.UseBackColor = True
        Me.grpYokes.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpYokes.AppearanceCaption.Options.UseFont = True
        Me.grpYokes.Controls.Add(Me.XtraScrollableControl46)
        Me.grpYokes.Location = New System.Drawing.Point(474, 537)
        Me.grpYokes.Name = "grpYokes"
        Me.grpYokes.Size = New System.Drawing.Size(201, 94)
        Me.grpYokes.TabIndex = 297
        Me.grpYokes.Text = "Yoke Depth"
        Me.grpYokes.Visible = False
        Me.XtraScrollableControl46.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl46.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl46.Controls.Add(Me.cmbBYokeDepth)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl44)
        Me.XtraScrollableControl46.Controls.Add(Me.LabelControl56)
        Me.XtraScrollableControl46.Controls.Add(Me.cmbFYokeDepth)
        Me.XtraScrollableControl46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl46.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl46.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl46.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl46.Name = "XtraScrollableControl46"
        Me.XtraScrollableControl46.Size = New System.Drawing.Size(197, 67)
        Me.XtraScrollableControl46.TabIndex = 0
        Me.cmbBYokeDepth.Location = New System.Drawing.Point(118, 36)
        Me.cmbBYokeDepth.Name = "cmbBYokeDepth"
        Me.cmbBYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbBYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBYokeDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbBYokeDepth.TabIndex = 30
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Location = New System.Drawing.Point(10, 39)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(74, 16)
        Me.LabelControl44.TabIndex = 24
        Me.LabelControl44.Text = "Back Yoke:"
        Me.LabelControl56.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl56.Appearance.Options.UseFont = True
        Me.LabelControl56.Location = New System.Drawing.Point(10, 13)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(78, 16)
        Me.LabelControl56.TabIndex = 23
        Me.LabelControl56.Text = "Front Yoke:"
        Me.cmbFYokeDepth.Location = New System.Drawing.Point(118, 10)
        Me.cmbFYokeDepth.Name = "cmbFYokeDepth"
        Me.cmbFYokeDepth.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFYokeDepth.Properties.Appearance.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbFYokeDepth.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbFYokeDepth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbFYokeDepth.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbFYokeDepth.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbFYokeDepth.Size = New System.Drawing.Size(65, 20)
        Me.cmbFYokeDepth.TabIndex = 22
        Me.grpBodices.Appearance.BackColor = System.Drawing.Color.White
        Me.grpBodices.Appearance.Options.UseBackColor = True
        Me.grpBodices.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBodices.AppearanceCaption.Options.UseFont = True
        Me.grpBodices.Controls.Add(Me.XtraScrollableControl4)
        Me.grpBodices.Location = New System.Drawing.Point(474, 432)
        Me.grpBodices.Name = "grpBodices"
        Me.grpBodices.Size = New System.Drawing.Size(201, 99)
        Me.grpBodices.TabIndex = 296
        Me.grpBodices.Text = "Bodice Settings"
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.cmbBlousing)
        Me.XtraScrollableControl4.Controls.Add(Me.lblRaise)
        Me.XtraScrollableControl4.Controls.Add(Me.LabelControl93)
        Me.XtraScrollableControl4.Controls.Add(Me.cmbRaiseWaist)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl4.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(197, 72)
        Me.XtraScrollableControl4.TabIndex = 0
        Me.cmbBlousing.Enabled = False
        Me.cmbBlousing.Location = New System.Drawing.Point(118, 10)
        Me.cmbBlousing.Name = "cmbBlousing"
        Me.cmbBlousing.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBlousing.Properties.Appearance.Options.UseFont = True
        Me.cmbBlousing.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbBlousing.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbBlousing.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBlousing.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbBlousing.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbBlousing.Size = New System.Drawing.Size(65, 20)
        Me.cmbBlousing.TabIndex = 45
        Me.lblRaise.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRaise.Appearance.Options.UseFont = True
        Me.lblRaise.Location = New System.Drawing.Point(10, 39)
        Me.lblRaise.Name = "lblRaise"
        Me.lblRaise.Size = New System.Drawing.Size(82, 16)
        Me.lblRaise.TabIndex = 42
        Me.lblRaise.Text = "Raise Waist:"
        Me.LabelControl93.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl93.Appearance.Options.UseFont = True
        Me.LabelControl93.Location = New System.Drawing.Point(11, 13)
        Me.LabelControl93.Name = "LabelControl93"
        Me.LabelControl93.Size = New System.Drawing.Size(59, 16)
        Me.LabelControl93.TabIndex = 43
        Me.LabelControl93.Text = "Blousing:"
        Me.cmbRaiseWaist.Enabled = False
        Me.cmbRaiseWaist.Location = New System.Drawing.Point(118, 36)
        Me.cmbRaiseWaist.Name = "cmbRaiseWaist"
        Me.cmbRaiseWaist.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbRaiseWaist.Properties.Appearance.Options.UseFont = True
        Me.cmbRaiseWaist.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbRaiseWaist.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbRaiseWaist.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbRaiseWaist.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbRaiseWaist.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbRaiseWaist.Size = New System.Drawing.Size(65, 20)
        Me.cmbRaiseWaist.TabIndex = 44
        Me.grpShoulders.Appearance.BackColor = System.Drawing.Color.White
        Me.grpShoulders.Appearance.Options.UseBackColor = True
        Me.grpShoulders.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpShoulders.AppearanceCaption.Options.UseFont = True
        Me.grpShoulders.Controls.Add(Me.XtraScrollableControl3)
        Me.grpShoulders.Location = New System.Drawing.Point(246, 402)
        Me.grpShoulders.Name = "grpShoulders"
        Me.grpShoulders.Size = New System.Drawing.Size(211, 127)
        Me.grpShoulders.TabIndex = 295
        Me.grpShoulders.Text = "Shoulder Settings"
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
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(207, 100)
        Me.XtraScrollableControl3.TabIndex = 0
        Me.cmbShoulderPoint.Location = New System.Drawing.Point(132, 38)
        Me.cmbShoulderPoint.Name = "cmbShoulderPoint"
        Me.cmbShoulderPoint.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderPoint.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderPoint.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderPoint.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderPoint.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderPoint.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderPoint.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderPoint.Size = New System.Drawing.Size(65, 20)
        Me.cmbShoulderPoint.TabIndex = 138
        Me.LabelControl80.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl80.Appearance.Options.UseFont = True
        Me.LabelControl80.Location = New System.Drawing.Point(9, 67)
        Me.LabelControl80.Name = "LabelControl80"
        Me.LabelControl80.Size = New System.Drawing.Size(113, 16)
        Me.LabelControl80.TabIndex = 27
        Me.LabelControl80.Text = "Shoulder Length:"
        Me.cmbShoulderLength.Location = New System.Drawing.Point(132, 64)
        Me.cmbShoulderLength.Name = "cmbShoulderLength"
        Me.cmbShoulderLength.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderLength.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderLength.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderLength.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderLength.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderLength.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderLength.Size = New System.Drawing.Size(65, 20)
        Me.cmbShoulderLength.TabIndex = 33
        Me.LabelControl87.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl87.Appearance.Options.UseFont = True
        Me.LabelControl87.Location = New System.Drawing.Point(9, 15)
        Me.LabelControl87.Name = "LabelControl87"
        Me.LabelControl87.Size = New System.Drawing.Size(110, 16)
        Me.LabelControl87.TabIndex = 135
        Me.LabelControl87.Text = "Shoulder Height:"
        Me.cmbShoulderHeight.Location = New System.Drawing.Point(132, 12)
        Me.cmbShoulderHeight.Name = "cmbShoulderHeight"
        Me.cmbShoulderHeight.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderHeight.Properties.Appearance.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbShoulderHeight.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbShoulderHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbShoulderHeight.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.cmbShoulderHeight.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbShoulderHeight.Size = New System.Drawing.Size(65, 20)
        Me.cmbShoulderHeight.TabIndex = 136
        Me.LabelControl86.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl86.Appearance.Options.UseFont = True
        Me.LabelControl86.Location = New System.Drawing.Point(9, 41)
        Me.LabelControl86.Name = "LabelControl86"
        Me.LabelControl86.Size = New System.Drawing.Size(101, 16)
        Me.LabelControl86.TabIndex = 137
        Me.LabelControl86.Text = "Shoulder Point:"
        Me.grpStretch.Appearance.BackColor = System.Drawing.Color.White
        Me.grpStretch.Appearance.Options.UseBackColor = True
        Me.grpStretch.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpStretch.AppearanceCaption.Options.UseFont = True
        Me.grpStretch.Controls.Add(Me.XtraScrollableControl2)
        Me.grpStretch.Location = New System.Drawing.Point(15, 479)
        Me.grpStretch.Name = "grpStretch"
        Me.grpStretch.Size = New System.Drawing.Size(216, 80)
        Me.grpStretch.TabIndex = 294
        Me.grpStretch.Text = "Stretch Type"
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.cmbStretch)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl2.LookAndFeel.SkinName = "MySkin_Silver"
        Me.XtraScrollableControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(212, 53)
        Me.XtraScrollableControl2.TabIndex = 0
        Me.cmbStretch.Location = New System.Drawing.Point(10, 17)
        Me.cmbStretch.Name = "cmbStretch"
        Me.cmbStretch.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbStretch.Properties.Appearance.Options.UseFont = True
        Me.cmbStretch.Properties.AppearanceDropDown.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.cmbStretch.Properties.AppearanceDropDown.Options.UseFont = True
        Me.cmbStretch.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbStretch.Properties.DropDownRows = 10
    End Sub

End Class
