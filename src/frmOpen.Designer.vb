<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpen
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
        Me.lblFolder = New DevExpress.XtraEditors.LabelControl()
        Me.lstFiles = New System.Windows.Forms.ListBox()
        Me.CADPreview = New CADEngine.NET.CADControl()
        Me.chkUngroup = New DevExpress.XtraEditors.CheckEdit()
        Me.btnFolder = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.FBD1 = New System.Windows.Forms.FolderBrowserDialog()
        CType(Me.chkUngroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFolder
        '
        Me.lblFolder.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblFolder.Location = New System.Drawing.Point(12, 18)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(560, 16)
        Me.lblFolder.TabIndex = 0
        '
        'btnFolder
        '
        Me.btnFolder.Location = New System.Drawing.Point(582, 12)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(90, 28)
        Me.btnFolder.TabIndex = 1
        Me.btnFolder.Text = "Folder..."
        '
        'lstFiles
        '
        Me.lstFiles.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.lstFiles.IntegralHeight = False
        Me.lstFiles.Location = New System.Drawing.Point(12, 46)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(300, 320)
        Me.lstFiles.Sorted = True
        Me.lstFiles.TabIndex = 0
        '
        'CADPreview
        '
        Me.CADPreview.BackColor = System.Drawing.Color.White
        Me.CADPreview.Location = New System.Drawing.Point(324, 46)
        Me.CADPreview.Name = "CADPreview"
        Me.CADPreview.Size = New System.Drawing.Size(348, 320)
        Me.CADPreview.TabIndex = 2
        '
        'chkUngroup
        '
        Me.chkUngroup.EditValue = True
        Me.chkUngroup.Location = New System.Drawing.Point(12, 380)
        Me.chkUngroup.Name = "chkUngroup"
        Me.chkUngroup.Properties.Caption = "Ungroup All Patterns"
        Me.chkUngroup.Size = New System.Drawing.Size(200, 20)
        Me.chkUngroup.TabIndex = 3
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(486, 376)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(90, 28)
        Me.btnOpen.TabIndex = 4
        Me.btnOpen.Text = "Open"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(582, 376)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmOpen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 416)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.chkUngroup)
        Me.Controls.Add(Me.CADPreview)
        Me.Controls.Add(Me.lstFiles)
        Me.Controls.Add(Me.btnFolder)
        Me.Controls.Add(Me.lblFolder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Open"
        CType(Me.chkUngroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblFolder As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Friend WithEvents CADPreview As CADEngine.NET.CADControl
    Friend WithEvents chkUngroup As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents btnFolder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FBD1 As System.Windows.Forms.FolderBrowserDialog
End Class
