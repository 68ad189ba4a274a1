<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tbGarmentType = New System.Windows.Forms.ToolBar()
        Me.tbHome = New System.Windows.Forms.ToolBarButton()
        Me.tbCharts = New System.Windows.Forms.ToolBarButton()
        Me.tbDefaults = New System.Windows.Forms.ToolBarButton()
        Me.tbSave = New System.Windows.Forms.ToolBarButton()
        Me.tbPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbGuideSheet = New System.Windows.Forms.ToolBarButton()
        Me.tbZoomAll = New System.Windows.Forms.ToolBarButton()
        Me.tbZoomWin = New System.Windows.Forms.ToolBarButton()
        Me.tbFullScreen = New System.Windows.Forms.ToolBarButton()
        Me.tbDecimal = New System.Windows.Forms.ToolBarButton()
        Me.tbEase = New System.Windows.Forms.ToolBarButton()
        Me.tbHelp = New System.Windows.Forms.ToolBarButton()
        Me.SuspendLayout()
        '
        'tbGarmentType
        '
        Me.tbGarmentType.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbGarmentType.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbHome, Me.tbCharts, Me.tbDefaults, Me.tbSave, Me.tbPrint, Me.tbGuideSheet, Me.tbZoomAll, Me.tbZoomWin, Me.tbFullScreen, Me.tbDecimal, Me.tbEase, Me.tbHelp})
        Me.tbGarmentType.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbGarmentType.Name = "tbGarmentType"
        Me.tbGarmentType.TabIndex = 0
        Me.tbGarmentType.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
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
        'tbFullScreen
        '
        Me.tbFullScreen.Name = "tbFullScreen"
        Me.tbFullScreen.Text = "Full Screen"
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
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1300, 900)
        Me.Controls.Add(Me.tbGarmentType)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tbGarmentType As System.Windows.Forms.ToolBar
    Friend WithEvents tbHome As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbCharts As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbDefaults As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbGuideSheet As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbZoomAll As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbZoomWin As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbFullScreen As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbDecimal As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbEase As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbHelp As System.Windows.Forms.ToolBarButton
End Class
