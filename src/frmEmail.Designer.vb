<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEmail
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
        Me.lblAttach = New DevExpress.XtraEditors.LabelControl()
        Me.lblAttachment = New DevExpress.XtraEditors.LabelControl()
        Me.btnAttach = New DevExpress.XtraEditors.SimpleButton()
        Me.lblName = New DevExpress.XtraEditors.LabelControl()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblEmail = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblPhone = New DevExpress.XtraEditors.LabelControl()
        Me.txtPhone = New System.Windows.Forms.TextBox()
        Me.lblNotes = New DevExpress.XtraEditors.LabelControl()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.btnSend = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'lblAttach
        '
        Me.lblAttach.Location = New System.Drawing.Point(12, 18)
        Me.lblAttach.Name = "lblAttach"
        Me.lblAttach.Size = New System.Drawing.Size(110, 16)
        Me.lblAttach.TabIndex = 0
        Me.lblAttach.Text = "Attachment:"
        '
        'lblAttachment
        '
        Me.lblAttachment.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblAttachment.Location = New System.Drawing.Point(130, 18)
        Me.lblAttachment.Name = "lblAttachment"
        Me.lblAttachment.Size = New System.Drawing.Size(330, 16)
        Me.lblAttachment.TabIndex = 0
        '
        'btnAttach
        '
        Me.btnAttach.Location = New System.Drawing.Point(470, 12)
        Me.btnAttach.Name = "btnAttach"
        Me.btnAttach.Size = New System.Drawing.Size(90, 28)
        Me.btnAttach.TabIndex = 1
        Me.btnAttach.Text = "Attach..."
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(12, 59)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(110, 16)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name:"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(130, 56)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(430, 21)
        Me.txtName.TabIndex = 2
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(12, 93)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(110, 16)
        Me.lblEmail.TabIndex = 0
        Me.lblEmail.Text = "Email:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(130, 90)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(430, 21)
        Me.txtEmail.TabIndex = 3
        '
        'lblPhone
        '
        Me.lblPhone.Location = New System.Drawing.Point(12, 127)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(110, 16)
        Me.lblPhone.TabIndex = 0
        Me.lblPhone.Text = "Telephone:"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(130, 124)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(430, 21)
        Me.txtPhone.TabIndex = 4
        '
        'lblNotes
        '
        Me.lblNotes.Location = New System.Drawing.Point(12, 161)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(110, 16)
        Me.lblNotes.TabIndex = 0
        Me.lblNotes.Text = "Notes:"
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(130, 158)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(430, 120)
        Me.txtNotes.TabIndex = 5
        Me.txtNotes.Multiline = True
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(374, 304)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(90, 28)
        Me.btnSend.TabIndex = 6
        Me.btnSend.Text = "Send"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(470, 304)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        '
        'CD1
        '
        Me.CD1.Filter = "PDF files (*.pdf)|*.pdf|All files (*.*)|*.*"
        '
        'frmEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 344)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnAttach)
        Me.Controls.Add(Me.lblAttachment)
        Me.Controls.Add(Me.lblAttach)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEmail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Send to Technical Support"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblAttach As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAttachment As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAttach As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblEmail As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog
End Class
