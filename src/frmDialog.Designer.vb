<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDialog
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
        Me.lblInfo = New DevExpress.XtraEditors.LabelControl()
        Me.btn0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btn3 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lblInfo.Appearance.Options.UseFont = True
        Me.lblInfo.Appearance.Options.UseTextOptions = True
        Me.lblInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblInfo.Location = New System.Drawing.Point(20, 20)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(400, 90)
        Me.lblInfo.TabIndex = 0
        '
        'btn0
        '
        Me.btn0.Location = New System.Drawing.Point(180, 125)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(80, 28)
        Me.btn0.TabIndex = 1
        Me.btn0.Tag = "0"
        Me.btn0.Text = "OK"
        '
        'btn2
        '
        Me.btn2.Location = New System.Drawing.Point(95, 125)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(80, 28)
        Me.btn2.TabIndex = 2
        Me.btn2.Tag = "2"
        Me.btn2.Text = "Yes"
        '
        'btn1
        '
        Me.btn1.Location = New System.Drawing.Point(180, 125)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(80, 28)
        Me.btn1.TabIndex = 3
        Me.btn1.Tag = "1"
        Me.btn1.Text = "No"
        '
        'btn3
        '
        Me.btn3.Location = New System.Drawing.Point(265, 125)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(80, 28)
        Me.btn3.TabIndex = 4
        Me.btn3.Tag = "3"
        Me.btn3.Text = "Cancel"
        '
        'frmDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 170)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btn0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btn3 As DevExpress.XtraEditors.SimpleButton
End Class
