<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEase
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
        Me.lvChart = New System.Windows.Forms.ListView()
        Me.colBodyType = New System.Windows.Forms.ColumnHeader()
        Me.colChestEase = New System.Windows.Forms.ColumnHeader()
        Me.colWaistEase = New System.Windows.Forms.ColumnHeader()
        Me.colHipEase = New System.Windows.Forms.ColumnHeader()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lvChart
        '
        Me.lvChart.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colBodyType, Me.colChestEase, Me.colWaistEase, Me.colHipEase})
        Me.lvChart.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lvChart.FullRowSelect = True
        Me.lvChart.GridLines = True
        Me.lvChart.Location = New System.Drawing.Point(12, 12)
        Me.lvChart.Name = "lvChart"
        Me.lvChart.Size = New System.Drawing.Size(500, 380)
        Me.lvChart.TabIndex = 0
        Me.lvChart.View = System.Windows.Forms.View.Details
        '
        'colBodyType
        '
        Me.colBodyType.Text = "Body Type"
        Me.colBodyType.Width = 120
        '
        'colChestEase
        '
        Me.colChestEase.Text = "Chest Ease"
        Me.colChestEase.Width = 120
        '
        'colWaistEase
        '
        Me.colWaistEase.Text = "Waist Ease"
        Me.colWaistEase.Width = 120
        '
        'colHipEase
        '
        Me.colHipEase.Text = "Hip Ease"
        Me.colHipEase.Width = 120
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(212, 402)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmEase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(524, 442)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lvChart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEase"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ease Chart"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lvChart As System.Windows.Forms.ListView
    Friend WithEvents colBodyType As System.Windows.Forms.ColumnHeader
    Friend WithEvents colChestEase As System.Windows.Forms.ColumnHeader
    Friend WithEvents colWaistEase As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHipEase As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
