<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSaveNext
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
        Me.lblSaved = New DevExpress.XtraEditors.LabelControl()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnYardage = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSend = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHome = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblSaved
        '
        Me.lblSaved.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblSaved.Appearance.Options.UseFont = True
        Me.lblSaved.Location = New System.Drawing.Point(20, 20)
        Me.lblSaved.Name = "lblSaved"
        Me.lblSaved.Size = New System.Drawing.Size(380, 20)
        Me.lblSaved.TabIndex = 0
        Me.lblSaved.Text = "The style has been saved."
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnPrint.Appearance.Options.UseFont = True
        Me.btnPrint.Location = New System.Drawing.Point(20, 60)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(380, 34)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Print Patterns, Summary and Guide Sheet"
        '
        'btnYardage
        '
        Me.btnYardage.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnYardage.Appearance.Options.UseFont = True
        Me.btnYardage.Location = New System.Drawing.Point(20, 104)
        Me.btnYardage.Name = "btnYardage"
        Me.btnYardage.Size = New System.Drawing.Size(380, 34)
        Me.btnYardage.TabIndex = 2
        Me.btnYardage.Text = "Open in the Yardage Calculator"
        '
        'btnSend
        '
        Me.btnSend.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnSend.Appearance.Options.UseFont = True
        Me.btnSend.Location = New System.Drawing.Point(20, 148)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(380, 34)
        Me.btnSend.TabIndex = 3
        Me.btnSend.Text = "Send Summary"
        '
        'btnHome
        '
        Me.btnHome.Appearance.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.btnHome.Appearance.Options.UseFont = True
        Me.btnHome.Location = New System.Drawing.Point(20, 192)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(380, 34)
        Me.btnHome.TabIndex = 4
        Me.btnHome.Text = "Home"
        '
        'frmSaveNext
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 246)
        Me.Controls.Add(Me.btnHome)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.btnYardage)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.lblSaved)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSaveNext"
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Style Saved"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblSaved As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnYardage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSend As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHome As DevExpress.XtraEditors.SimpleButton
End Class
