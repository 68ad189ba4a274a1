<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDecimal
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
        Me.colFraction = New System.Windows.Forms.ColumnHeader()
        Me.colInches = New System.Windows.Forms.ColumnHeader()
        Me.colCentimeters = New System.Windows.Forms.ColumnHeader()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lvChart
        '
        Me.lvChart.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colFraction, Me.colInches, Me.colCentimeters})
        Me.lvChart.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lvChart.FullRowSelect = True
        Me.lvChart.GridLines = True
        Me.lvChart.Location = New System.Drawing.Point(12, 12)
        Me.lvChart.Name = "lvChart"
        Me.lvChart.Size = New System.Drawing.Size(380, 380)
        Me.lvChart.TabIndex = 0
        Me.lvChart.View = System.Windows.Forms.View.Details
        '
        'colFraction
        '
        Me.colFraction.Text = "Fraction"
        Me.colFraction.Width = 120
        '
        'colInches
        '
        Me.colInches.Text = "Inches"
        Me.colInches.Width = 120
        '
        'colCentimeters
        '
        Me.colCentimeters.Text = "Centimeters"
        Me.colCentimeters.Width = 120
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(152, 402)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 28)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmDecimal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 442)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lvChart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDecimal"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Decimal Chart"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lvChart As System.Windows.Forms.ListView
    Friend WithEvents colFraction As System.Windows.Forms.ColumnHeader
    Friend WithEvents colInches As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCentimeters As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class
