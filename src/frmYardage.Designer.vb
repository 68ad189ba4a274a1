<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmYardage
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
        Me.CAD1 = New CADEngine.NET.CADControl()
        Me.tsYC = New System.Windows.Forms.ToolStrip()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnPrint = New System.Windows.Forms.ToolStripButton()
        Me.btnReprint = New System.Windows.Forms.ToolStripButton()
        Me.btnSetup = New System.Windows.Forms.ToolStripButton()
        Me.btnUndo = New System.Windows.Forms.ToolStripButton()
        Me.btnSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.btnErase = New System.Windows.Forms.ToolStripButton()
        Me.btnCopy = New System.Windows.Forms.ToolStripButton()
        Me.btnFlipH = New System.Windows.Forms.ToolStripButton()
        Me.btnFlipV = New System.Windows.Forms.ToolStripButton()
        Me.btnRotate = New System.Windows.Forms.ToolStripButton()
        Me.btnGroup = New System.Windows.Forms.ToolStripButton()
        Me.btnUngroup = New System.Windows.Forms.ToolStripButton()
        Me.btnConstPts = New System.Windows.Forms.ToolStripButton()
        Me.btnText = New System.Windows.Forms.ToolStripButton()
        Me.btnCalculate = New System.Windows.Forms.ToolStripButton()
        Me.btnRedraw = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomAll = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomWin = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomPrev = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomSel = New System.Windows.Forms.ToolStripButton()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.btnHome = New System.Windows.Forms.ToolStripButton()
        Me.btnExit = New System.Windows.Forms.ToolStripButton()
        Me.grpSetup = New DevExpress.XtraEditors.GroupControl()
        Me.lblFabricWidth = New DevExpress.XtraEditors.LabelControl()
        Me.cboFabricWidth = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblGoalLength = New DevExpress.XtraEditors.LabelControl()
        Me.cboGoalLength = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblTopSelvage = New DevExpress.XtraEditors.LabelControl()
        Me.cboTopSelvage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblBottomSelvage = New DevExpress.XtraEditors.LabelControl()
        Me.cboBottomSelvage = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblSpread = New DevExpress.XtraEditors.LabelControl()
        Me.cboSpread = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.sbDrawingName = New DevExpress.XtraBars.BarStaticItem()
        Me.lblCurrLengthIns = New DevExpress.XtraBars.BarStaticItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.tsYC.SuspendLayout()
        CType(Me.grpSetup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSetup.SuspendLayout()
        CType(Me.cboFabricWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGoalLength.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTopSelvage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBottomSelvage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSpread.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CAD1
        '
        Me.CAD1.BackColor = System.Drawing.Color.White
        Me.CAD1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CAD1.Location = New System.Drawing.Point(0, 58)
        Me.CAD1.Name = "CAD1"
        Me.CAD1.Size = New System.Drawing.Size(950, 742)
        Me.CAD1.TabIndex = 0
        '
        'tsYC
        '
        Me.tsYC.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.tsYC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpen, Me.btnSave, Me.btnPrint, Me.btnReprint, Me.btnSetup, Me.btnUndo, Me.btnSelectAll, Me.btnErase, Me.btnCopy, Me.btnFlipH, Me.btnFlipV, Me.btnRotate, Me.btnGroup, Me.btnUngroup, Me.btnConstPts, Me.btnText, Me.btnCalculate, Me.btnRedraw, Me.btnZoomAll, Me.btnZoomIn, Me.btnZoomOut, Me.btnZoomWin, Me.btnZoomPrev, Me.btnZoomSel, Me.btnHelp, Me.btnHome, Me.btnExit})
        Me.tsYC.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.tsYC.Location = New System.Drawing.Point(0, 33)
        Me.tsYC.Name = "tsYC"
        Me.tsYC.Size = New System.Drawing.Size(1200, 25)
        Me.tsYC.TabIndex = 1
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = "2086"
        Me.btnOpen.Text = "Open"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = "2088"
        Me.btnSave.Text = "Save"
        '
        'btnPrint
        '
        Me.btnPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = "2087"
        Me.btnPrint.Text = "Print"
        '
        'btnReprint
        '
        Me.btnReprint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.Text = "Reprint"
        '
        'btnSetup
        '
        Me.btnSetup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Text = "Layout Setup"
        '
        'btnUndo
        '
        Me.btnUndo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Tag = "2163"
        Me.btnUndo.Text = "Undo"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Tag = "2210"
        Me.btnSelectAll.Text = "Select All"
        '
        'btnErase
        '
        Me.btnErase.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnErase.Name = "btnErase"
        Me.btnErase.Tag = "2070"
        Me.btnErase.Text = "Erase"
        '
        'btnCopy
        '
        Me.btnCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Tag = "2035"
        Me.btnCopy.Text = "Copy"
        '
        'btnFlipH
        '
        Me.btnFlipH.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnFlipH.Name = "btnFlipH"
        Me.btnFlipH.Tag = "2083"
        Me.btnFlipH.Text = "Flip Horizontal"
        '
        'btnFlipV
        '
        Me.btnFlipV.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnFlipV.Name = "btnFlipV"
        Me.btnFlipV.Tag = "2089"
        Me.btnFlipV.Text = "Flip Vertical"
        '
        'btnRotate
        '
        Me.btnRotate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.Tag = "2194"
        Me.btnRotate.Text = "Rotate"
        '
        'btnGroup
        '
        Me.btnGroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnGroup.Name = "btnGroup"
        Me.btnGroup.Tag = "2100"
        Me.btnGroup.Text = "Group"
        '
        'btnUngroup
        '
        Me.btnUngroup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnUngroup.Name = "btnUngroup"
        Me.btnUngroup.Tag = "2101"
        Me.btnUngroup.Text = "Ungroup"
        '
        'btnConstPts
        '
        Me.btnConstPts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnConstPts.Name = "btnConstPts"
        Me.btnConstPts.Tag = "2034"
        Me.btnConstPts.Text = "Construction Pts"
        '
        'btnText
        '
        Me.btnText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnText.Name = "btnText"
        Me.btnText.Tag = "2241"
        Me.btnText.Text = "Text"
        '
        'btnCalculate
        '
        Me.btnCalculate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Tag = "2030"
        Me.btnCalculate.Text = "Calculate"
        '
        'btnRedraw
        '
        Me.btnRedraw.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnRedraw.Name = "btnRedraw"
        Me.btnRedraw.Tag = "2191"
        Me.btnRedraw.Text = "Redraw"
        '
        'btnZoomAll
        '
        Me.btnZoomAll.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnZoomAll.Name = "btnZoomAll"
        Me.btnZoomAll.Tag = "2270"
        Me.btnZoomAll.Text = "Zoom All"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Tag = "2271"
        Me.btnZoomIn.Text = "Zoom In"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Tag = "2272"
        Me.btnZoomOut.Text = "Zoom Out"
        '
        'btnZoomWin
        '
        Me.btnZoomWin.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnZoomWin.Name = "btnZoomWin"
        Me.btnZoomWin.Tag = "2273"
        Me.btnZoomWin.Text = "Zoom Window"
        '
        'btnZoomPrev
        '
        Me.btnZoomPrev.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnZoomPrev.Name = "btnZoomPrev"
        Me.btnZoomPrev.Tag = "2274"
        Me.btnZoomPrev.Text = "Zoom Previous"
        '
        'btnZoomSel
        '
        Me.btnZoomSel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnZoomSel.Name = "btnZoomSel"
        Me.btnZoomSel.Tag = "2277"
        Me.btnZoomSel.Text = "Zoom Selected"
        '
        'btnHelp
        '
        Me.btnHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Text = "Help"
        '
        'btnHome
        '
        Me.btnHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Text = "Home"
        '
        'btnExit
        '
        Me.btnExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Tag = "2090"
        Me.btnExit.Text = "Exit"
        '
        'grpSetup
        '
        Me.grpSetup.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.grpSetup.AppearanceCaption.Options.UseFont = True
        Me.grpSetup.Controls.Add(Me.lblFabricWidth)
        Me.grpSetup.Controls.Add(Me.cboFabricWidth)
        Me.grpSetup.Controls.Add(Me.lblGoalLength)
        Me.grpSetup.Controls.Add(Me.cboGoalLength)
        Me.grpSetup.Controls.Add(Me.lblTopSelvage)
        Me.grpSetup.Controls.Add(Me.cboTopSelvage)
        Me.grpSetup.Controls.Add(Me.lblBottomSelvage)
        Me.grpSetup.Controls.Add(Me.cboBottomSelvage)
        Me.grpSetup.Controls.Add(Me.lblSpread)
        Me.grpSetup.Controls.Add(Me.cboSpread)
        Me.grpSetup.Controls.Add(Me.btnApply)
        Me.grpSetup.Dock = System.Windows.Forms.DockStyle.Right
        Me.grpSetup.Location = New System.Drawing.Point(950, 58)
        Me.grpSetup.Name = "grpSetup"
        Me.grpSetup.Size = New System.Drawing.Size(250, 742)
        Me.grpSetup.TabIndex = 2
        Me.grpSetup.Text = "Layout Setup"
        '
        'lblFabricWidth
        '
        Me.lblFabricWidth.Location = New System.Drawing.Point(12, 43)
        Me.lblFabricWidth.Name = "lblFabricWidth"
        Me.lblFabricWidth.Size = New System.Drawing.Size(100, 16)
        Me.lblFabricWidth.TabIndex = 0
        Me.lblFabricWidth.Text = "Fabric Width:"
        '
        'cboFabricWidth
        '
        Me.cboFabricWidth.Location = New System.Drawing.Point(120, 40)
        Me.cboFabricWidth.Name = "cboFabricWidth"
        Me.cboFabricWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFabricWidth.Size = New System.Drawing.Size(110, 20)
        Me.cboFabricWidth.TabIndex = 1
        '
        'lblGoalLength
        '
        Me.lblGoalLength.Location = New System.Drawing.Point(12, 83)
        Me.lblGoalLength.Name = "lblGoalLength"
        Me.lblGoalLength.Size = New System.Drawing.Size(100, 16)
        Me.lblGoalLength.TabIndex = 2
        Me.lblGoalLength.Text = "Goal Length:"
        '
        'cboGoalLength
        '
        Me.cboGoalLength.Location = New System.Drawing.Point(120, 80)
        Me.cboGoalLength.Name = "cboGoalLength"
        Me.cboGoalLength.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGoalLength.Size = New System.Drawing.Size(110, 20)
        Me.cboGoalLength.TabIndex = 3
        '
        'lblTopSelvage
        '
        Me.lblTopSelvage.Location = New System.Drawing.Point(12, 123)
        Me.lblTopSelvage.Name = "lblTopSelvage"
        Me.lblTopSelvage.Size = New System.Drawing.Size(100, 16)
        Me.lblTopSelvage.TabIndex = 4
        Me.lblTopSelvage.Text = "Top Selvage:"
        '
        'cboTopSelvage
        '
        Me.cboTopSelvage.Location = New System.Drawing.Point(120, 120)
        Me.cboTopSelvage.Name = "cboTopSelvage"
        Me.cboTopSelvage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTopSelvage.Size = New System.Drawing.Size(110, 20)
        Me.cboTopSelvage.TabIndex = 5
        '
        'lblBottomSelvage
        '
        Me.lblBottomSelvage.Location = New System.Drawing.Point(12, 163)
        Me.lblBottomSelvage.Name = "lblBottomSelvage"
        Me.lblBottomSelvage.Size = New System.Drawing.Size(100, 16)
        Me.lblBottomSelvage.TabIndex = 6
        Me.lblBottomSelvage.Text = "Bottom Selvage:"
        '
        'cboBottomSelvage
        '
        Me.cboBottomSelvage.Location = New System.Drawing.Point(120, 160)
        Me.cboBottomSelvage.Name = "cboBottomSelvage"
        Me.cboBottomSelvage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBottomSelvage.Size = New System.Drawing.Size(110, 20)
        Me.cboBottomSelvage.TabIndex = 7
        '
        'lblSpread
        '
        Me.lblSpread.Location = New System.Drawing.Point(12, 203)
        Me.lblSpread.Name = "lblSpread"
        Me.lblSpread.Size = New System.Drawing.Size(100, 16)
        Me.lblSpread.TabIndex = 8
        Me.lblSpread.Text = "Spread:"
        '
        'cboSpread
        '
        Me.cboSpread.Location = New System.Drawing.Point(120, 200)
        Me.cboSpread.Name = "cboSpread"
        Me.cboSpread.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSpread.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSpread.Size = New System.Drawing.Size(110, 20)
        Me.cboSpread.TabIndex = 9
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(120, 240)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(110, 28)
        Me.btnApply.TabIndex = 10
        Me.btnApply.Text = "Apply"
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.sbDrawingName, Me.lblCurrLengthIns})
        Me.barTools.MaxItemId = 2
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.sbDrawingName), New DevExpress.XtraBars.LinkPersistInfo(Me.lblCurrLengthIns)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'sbDrawingName
        '
        Me.sbDrawingName.Caption = "Drawing Name:"
        Me.sbDrawingName.Id = 0
        Me.sbDrawingName.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.sbDrawingName.ItemAppearance.Normal.Options.UseFont = True
        Me.sbDrawingName.Name = "sbDrawingName"
        '
        'lblCurrLengthIns
        '
        Me.lblCurrLengthIns.Caption = "Length:"
        Me.lblCurrLengthIns.Id = 1
        Me.lblCurrLengthIns.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblCurrLengthIns.ItemAppearance.Normal.Options.UseFont = True
        Me.lblCurrLengthIns.Name = "lblCurrLengthIns"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1200, 33)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1200, 0)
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
        Me.barDockControlRight.Location = New System.Drawing.Point(1200, 33)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 0)
        '
        'frmYardage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.ControlBox = False
        Me.Controls.Add(Me.CAD1)
        Me.Controls.Add(Me.grpSetup)
        Me.Controls.Add(Me.tsYC)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "frmYardage"
        Me.ShowInTaskbar = False
        Me.Text = "Yardage Calculator"
        Me.tsYC.ResumeLayout(False)
        Me.tsYC.PerformLayout()
        CType(Me.grpSetup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSetup.ResumeLayout(False)
        CType(Me.cboFabricWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGoalLength.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTopSelvage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBottomSelvage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSpread.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CAD1 As CADEngine.NET.CADControl
    Friend WithEvents tsYC As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnReprint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSetup As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUndo As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnErase As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFlipH As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFlipV As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRotate As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGroup As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUngroup As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnConstPts As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnText As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCalculate As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRedraw As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomWin As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomPrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomSel As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHome As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpSetup As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblFabricWidth As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboFabricWidth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblGoalLength As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboGoalLength As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblTopSelvage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboTopSelvage As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblBottomSelvage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboBottomSelvage As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblSpread As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSpread As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents barTools As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents sbDrawingName As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents lblCurrLengthIns As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
End Class
