<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFullScreen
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
        Me.mnuFullScreen = New System.Windows.Forms.MenuStrip()
        Me.mnuBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbHome = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbCharts = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbDefaults = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbPrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbGuideSheet = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbZoomAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbZoomWin = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbDecimal = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbEase = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsTools = New System.Windows.Forms.ToolStrip()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSelectAll = New System.Windows.Forms.ToolStripButton()
        Me.btnErase = New System.Windows.Forms.ToolStripButton()
        Me.btnLine = New System.Windows.Forms.ToolStripButton()
        Me.btnArc = New System.Windows.Forms.ToolStripButton()
        Me.btnIntersect = New System.Windows.Forms.ToolStripButton()
        Me.btnFlipH = New System.Windows.Forms.ToolStripButton()
        Me.btnFlipV = New System.Windows.Forms.ToolStripButton()
        Me.btnMovePoint = New System.Windows.Forms.ToolStripButton()
        Me.btnMeasure = New System.Windows.Forms.ToolStripButton()
        Me.btnAlign = New System.Windows.Forms.ToolStripButton()
        Me.btnMeasureAngle = New System.Windows.Forms.ToolStripButton()
        Me.btnMeasureDistance = New System.Windows.Forms.ToolStripButton()
        Me.btnText = New System.Windows.Forms.ToolStripButton()
        Me.btnMirror = New System.Windows.Forms.ToolStripButton()
        Me.btnSnapObject = New System.Windows.Forms.ToolStripButton()
        Me.btnSnapMidPoint = New System.Windows.Forms.ToolStripButton()
        Me.btnGroup = New System.Windows.Forms.ToolStripButton()
        Me.btnUngroup = New System.Windows.Forms.ToolStripButton()
        Me.btnConstPts = New System.Windows.Forms.ToolStripButton()
        Me.btnRedraw = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomAll = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomWin = New System.Windows.Forms.ToolStripButton()
        Me.lblCmd = New DevExpress.XtraEditors.LabelControl()
        Me.CADAll = New CADEngine.NET.CADControl()
        Me.CADTorso = New CADEngine.NET.CADControl()
        Me.CADCollar = New CADEngine.NET.CADControl()
        Me.CADSleeve = New CADEngine.NET.CADControl()
        Me.CADLower = New CADEngine.NET.CADControl()
        Me.CADFacing = New CADEngine.NET.CADControl()
        Me.mnuFullScreen.SuspendLayout()
        Me.tsTools.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuFullScreen
        '
        Me.mnuFullScreen.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.mnuFullScreen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBack, Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbSave, Me.tbPrint, Me.tbGuideSheet, Me.tbZoomAll, Me.tbZoomWin, Me.tbDecimal, Me.tbEase, Me.tbHelp})
        Me.mnuFullScreen.Location = New System.Drawing.Point(0, 0)
        Me.mnuFullScreen.Name = "mnuFullScreen"
        Me.mnuFullScreen.Size = New System.Drawing.Size(1200, 24)
        Me.mnuFullScreen.TabIndex = 0
        '
        'mnuBack
        '
        Me.mnuBack.Name = "mnuBack"
        Me.mnuBack.Text = "Back"
        '
        'tbHome
        '
        Me.tbHome.Name = "tbHome"
        Me.tbHome.Text = "Home"
        '
        'tbCharts
        '
        Me.tbCharts.Name = "tbCharts"
        Me.tbCharts.Text = "Charts"
        '
        'tbDefaults
        '
        Me.tbDefaults.Name = "tbDefaults"
        Me.tbDefaults.Text = "Defaults"
        '
        'tbSave
        '
        Me.tbSave.Name = "tbSave"
        Me.tbSave.Text = "Save"
        '
        'tbPrint
        '
        Me.tbPrint.Name = "tbPrint"
        Me.tbPrint.Text = "Print"
        '
        'tbGuideSheet
        '
        Me.tbGuideSheet.Name = "tbGuideSheet"
        Me.tbGuideSheet.Text = "Guide Sheet"
        '
        'tbZoomAll
        '
        Me.tbZoomAll.Name = "tbZoomAll"
        Me.tbZoomAll.Text = "Zoom All"
        '
        'tbZoomWin
        '
        Me.tbZoomWin.Name = "tbZoomWin"
        Me.tbZoomWin.Text = "Zoom Window"
        '
        'tbDecimal
        '
        Me.tbDecimal.Name = "tbDecimal"
        Me.tbDecimal.Text = "Decimal Chart"
        '
        'tbEase
        '
        Me.tbEase.Name = "tbEase"
        Me.tbEase.Text = "Ease Chart"
        '
        'tbHelp
        '
        Me.tbHelp.Name = "tbHelp"
        Me.tbHelp.Text = "Help"
        '
        'tsTools
        '
        Me.tsTools.Dock = System.Windows.Forms.DockStyle.Left
        Me.tsTools.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.tsTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpen, Me.btnSelectAll, Me.btnErase, Me.btnLine, Me.btnArc, Me.btnIntersect, Me.btnFlipH, Me.btnFlipV, Me.btnMovePoint, Me.btnMeasure, Me.btnAlign, Me.btnMeasureAngle, Me.btnMeasureDistance, Me.btnText, Me.btnMirror, Me.btnSnapObject, Me.btnSnapMidPoint, Me.btnGroup, Me.btnUngroup, Me.btnConstPts, Me.btnRedraw, Me.btnZoomAll, Me.btnZoomIn, Me.btnZoomOut, Me.btnZoomWin})
        Me.tsTools.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.tsTools.Location = New System.Drawing.Point(0, 24)
        Me.tsTools.Name = "tsTools"
        Me.tsTools.Size = New System.Drawing.Size(130, 776)
        Me.tsTools.TabIndex = 1
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = "2084"
        Me.btnOpen.Text = "Open"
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
        'btnLine
        '
        Me.btnLine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnLine.Name = "btnLine"
        Me.btnLine.Tag = "2120"
        Me.btnLine.Text = "Line"
        '
        'btnArc
        '
        Me.btnArc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnArc.Name = "btnArc"
        Me.btnArc.Tag = "2004"
        Me.btnArc.Text = "Arc"
        '
        'btnIntersect
        '
        Me.btnIntersect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnIntersect.Name = "btnIntersect"
        Me.btnIntersect.Tag = "2110"
        Me.btnIntersect.Text = "Intersect"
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
        'btnMovePoint
        '
        Me.btnMovePoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnMovePoint.Name = "btnMovePoint"
        Me.btnMovePoint.Tag = "2135"
        Me.btnMovePoint.Text = "Move Point"
        '
        'btnMeasure
        '
        Me.btnMeasure.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnMeasure.Name = "btnMeasure"
        Me.btnMeasure.Tag = "2242"
        Me.btnMeasure.Text = "Measure"
        '
        'btnAlign
        '
        Me.btnAlign.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnAlign.Name = "btnAlign"
        Me.btnAlign.Tag = "2001"
        Me.btnAlign.Text = "Align"
        '
        'btnMeasureAngle
        '
        Me.btnMeasureAngle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnMeasureAngle.Name = "btnMeasureAngle"
        Me.btnMeasureAngle.Tag = "2130"
        Me.btnMeasureAngle.Text = "Measure Angle"
        '
        'btnMeasureDistance
        '
        Me.btnMeasureDistance.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnMeasureDistance.Name = "btnMeasureDistance"
        Me.btnMeasureDistance.Tag = "2136"
        Me.btnMeasureDistance.Text = "Measure Distance"
        '
        'btnText
        '
        Me.btnText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnText.Name = "btnText"
        Me.btnText.Tag = "2241"
        Me.btnText.Text = "Text"
        '
        'btnMirror
        '
        Me.btnMirror.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnMirror.Name = "btnMirror"
        Me.btnMirror.Tag = "2133"
        Me.btnMirror.Text = "Mirror"
        '
        'btnSnapObject
        '
        Me.btnSnapObject.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSnapObject.Name = "btnSnapObject"
        Me.btnSnapObject.Tag = "2221"
        Me.btnSnapObject.Text = "Snap Object"
        '
        'btnSnapMidPoint
        '
        Me.btnSnapMidPoint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.btnSnapMidPoint.Name = "btnSnapMidPoint"
        Me.btnSnapMidPoint.Tag = "2220"
        Me.btnSnapMidPoint.Text = "Snap Midpoint"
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
        'lblCmd
        '
        Me.lblCmd.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblCmd.Appearance.Options.UseFont = True
        Me.lblCmd.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblCmd.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCmd.Location = New System.Drawing.Point(130, 24)
        Me.lblCmd.Name = "lblCmd"
        Me.lblCmd.Size = New System.Drawing.Size(1070, 24)
        Me.lblCmd.TabIndex = 2
        '
        'CADAll
        '
        Me.CADAll.BackColor = System.Drawing.Color.White
        Me.CADAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CADAll.Location = New System.Drawing.Point(130, 48)
        Me.CADAll.Name = "CADAll"
        Me.CADAll.Size = New System.Drawing.Size(1070, 752)
        Me.CADAll.TabIndex = 3
        '
        'CADTorso
        '
        Me.CADTorso.Location = New System.Drawing.Point(200, 100)
        Me.CADTorso.Name = "CADTorso"
        Me.CADTorso.Size = New System.Drawing.Size(50, 50)
        Me.CADTorso.TabIndex = 4
        Me.CADTorso.Visible = False
        '
        'CADCollar
        '
        Me.CADCollar.Location = New System.Drawing.Point(260, 100)
        Me.CADCollar.Name = "CADCollar"
        Me.CADCollar.Size = New System.Drawing.Size(50, 50)
        Me.CADCollar.TabIndex = 5
        Me.CADCollar.Visible = False
        '
        'CADSleeve
        '
        Me.CADSleeve.Location = New System.Drawing.Point(320, 100)
        Me.CADSleeve.Name = "CADSleeve"
        Me.CADSleeve.Size = New System.Drawing.Size(50, 50)
        Me.CADSleeve.TabIndex = 6
        Me.CADSleeve.Visible = False
        '
        'CADLower
        '
        Me.CADLower.Location = New System.Drawing.Point(380, 100)
        Me.CADLower.Name = "CADLower"
        Me.CADLower.Size = New System.Drawing.Size(50, 50)
        Me.CADLower.TabIndex = 7
        Me.CADLower.Visible = False
        '
        'CADFacing
        '
        Me.CADFacing.Location = New System.Drawing.Point(440, 100)
        Me.CADFacing.Name = "CADFacing"
        Me.CADFacing.Size = New System.Drawing.Size(50, 50)
        Me.CADFacing.TabIndex = 8
        Me.CADFacing.Visible = False
        '
        'frmFullScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.ControlBox = False
        Me.Controls.Add(Me.CADTorso)
        Me.Controls.Add(Me.CADCollar)
        Me.Controls.Add(Me.CADSleeve)
        Me.Controls.Add(Me.CADLower)
        Me.Controls.Add(Me.CADFacing)
        Me.Controls.Add(Me.CADAll)
        Me.Controls.Add(Me.lblCmd)
        Me.Controls.Add(Me.tsTools)
        Me.Controls.Add(Me.mnuFullScreen)
        Me.MainMenuStrip = Me.mnuFullScreen
        Me.Name = "frmFullScreen"
        Me.ShowInTaskbar = False
        Me.Text = "Full Screen"
        Me.mnuFullScreen.ResumeLayout(False)
        Me.mnuFullScreen.PerformLayout()
        Me.tsTools.ResumeLayout(False)
        Me.tsTools.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents mnuFullScreen As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuBack As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbHome As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbCharts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbDefaults As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbPrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbGuideSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbZoomAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbZoomWin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbDecimal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbEase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tbHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsTools As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSelectAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnErase As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLine As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnArc As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnIntersect As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFlipH As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFlipV As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMovePoint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMeasure As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAlign As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMeasureAngle As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMeasureDistance As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnText As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnMirror As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSnapObject As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSnapMidPoint As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnGroup As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnUngroup As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnConstPts As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnRedraw As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomAll As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnZoomWin As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblCmd As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CADAll As CADEngine.NET.CADControl
    Friend WithEvents CADTorso As CADEngine.NET.CADControl
    Friend WithEvents CADCollar As CADEngine.NET.CADControl
    Friend WithEvents CADSleeve As CADEngine.NET.CADControl
    Friend WithEvents CADLower As CADEngine.NET.CADControl
    Friend WithEvents CADFacing As CADEngine.NET.CADControl
End Class
