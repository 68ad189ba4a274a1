<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
        Me.grpStyles = New DevExpress.XtraEditors.GroupControl()
        Me.lblCollection = New DevExpress.XtraEditors.LabelControl()
        Me.cboCollection = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblGarment = New DevExpress.XtraEditors.LabelControl()
        Me.cboGarment = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.grpScreens = New DevExpress.XtraEditors.GroupControl()
        Me.btnCatalog = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMeasure = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReprint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnYardage = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPatterns = New DevExpress.XtraEditors.SimpleButton()
        Me.btnHelp = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.grpStyles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStyles.SuspendLayout()
        CType(Me.cboCollection.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGarment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpScreens, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpScreens.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpStyles
        '
        Me.grpStyles.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.grpStyles.AppearanceCaption.Options.UseFont = True
        Me.grpStyles.Controls.Add(Me.lblCollection)
        Me.grpStyles.Controls.Add(Me.cboCollection)
        Me.grpStyles.Controls.Add(Me.lblGarment)
        Me.grpStyles.Controls.Add(Me.cboGarment)
        Me.grpStyles.Location = New System.Drawing.Point(30, 30)
        Me.grpStyles.Name = "grpStyles"
        Me.grpStyles.Size = New System.Drawing.Size(360, 140)
        Me.grpStyles.TabIndex = 0
        Me.grpStyles.Text = "Design a Style"
        '
        'lblCollection
        '
        Me.lblCollection.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblCollection.Appearance.Options.UseFont = True
        Me.lblCollection.Location = New System.Drawing.Point(20, 43)
        Me.lblCollection.Name = "lblCollection"
        Me.lblCollection.Size = New System.Drawing.Size(120, 20)
        Me.lblCollection.TabIndex = 0
        Me.lblCollection.Text = "Body Type:"
        '
        'cboCollection
        '
        Me.cboCollection.Location = New System.Drawing.Point(150, 40)
        Me.cboCollection.Name = "cboCollection"
        Me.cboCollection.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cboCollection.Properties.Appearance.Options.UseFont = True
        Me.cboCollection.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCollection.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCollection.Size = New System.Drawing.Size(190, 26)
        Me.cboCollection.TabIndex = 1
        '
        'lblGarment
        '
        Me.lblGarment.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblGarment.Appearance.Options.UseFont = True
        Me.lblGarment.Location = New System.Drawing.Point(20, 89)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(120, 20)
        Me.lblGarment.TabIndex = 0
        Me.lblGarment.Text = "Garment Type:"
        '
        'cboGarment
        '
        Me.cboGarment.Location = New System.Drawing.Point(150, 86)
        Me.cboGarment.Name = "cboGarment"
        Me.cboGarment.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.cboGarment.Properties.Appearance.Options.UseFont = True
        Me.cboGarment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGarment.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboGarment.Size = New System.Drawing.Size(190, 26)
        Me.cboGarment.TabIndex = 1
        '
        'grpScreens
        '
        Me.grpScreens.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!)
        Me.grpScreens.AppearanceCaption.Options.UseFont = True
        Me.grpScreens.Controls.Add(Me.btnCatalog)
        Me.grpScreens.Controls.Add(Me.btnMeasure)
        Me.grpScreens.Controls.Add(Me.btnReprint)
        Me.grpScreens.Controls.Add(Me.btnYardage)
        Me.grpScreens.Controls.Add(Me.btnSettings)
        Me.grpScreens.Controls.Add(Me.btnPatterns)
        Me.grpScreens.Controls.Add(Me.btnHelp)
        Me.grpScreens.Controls.Add(Me.btnExit)
        Me.grpScreens.Location = New System.Drawing.Point(420, 30)
        Me.grpScreens.Name = "grpScreens"
        Me.grpScreens.Size = New System.Drawing.Size(360, 418)
        Me.grpScreens.TabIndex = 1
        Me.grpScreens.Text = "Home"
        '
        'btnCatalog
        '
        Me.btnCatalog.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnCatalog.Appearance.Options.UseFont = True
        Me.btnCatalog.Location = New System.Drawing.Point(20, 40)
        Me.btnCatalog.Name = "btnCatalog"
        Me.btnCatalog.Size = New System.Drawing.Size(320, 36)
        Me.btnCatalog.TabIndex = 0
        Me.btnCatalog.Text = "Style Catalog"
        '
        'btnMeasure
        '
        Me.btnMeasure.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnMeasure.Appearance.Options.UseFont = True
        Me.btnMeasure.Location = New System.Drawing.Point(20, 86)
        Me.btnMeasure.Name = "btnMeasure"
        Me.btnMeasure.Size = New System.Drawing.Size(320, 36)
        Me.btnMeasure.TabIndex = 1
        Me.btnMeasure.Text = "Measurements"
        '
        'btnReprint
        '
        Me.btnReprint.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnReprint.Appearance.Options.UseFont = True
        Me.btnReprint.Location = New System.Drawing.Point(20, 132)
        Me.btnReprint.Name = "btnReprint"
        Me.btnReprint.Size = New System.Drawing.Size(320, 36)
        Me.btnReprint.TabIndex = 2
        Me.btnReprint.Text = "Reprint"
        '
        'btnYardage
        '
        Me.btnYardage.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnYardage.Appearance.Options.UseFont = True
        Me.btnYardage.Location = New System.Drawing.Point(20, 178)
        Me.btnYardage.Name = "btnYardage"
        Me.btnYardage.Size = New System.Drawing.Size(320, 36)
        Me.btnYardage.TabIndex = 3
        Me.btnYardage.Text = "Yardage"
        '
        'btnSettings
        '
        Me.btnSettings.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSettings.Appearance.Options.UseFont = True
        Me.btnSettings.Location = New System.Drawing.Point(20, 224)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Size = New System.Drawing.Size(320, 36)
        Me.btnSettings.TabIndex = 4
        Me.btnSettings.Text = "Settings"
        '
        'btnPatterns
        '
        Me.btnPatterns.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPatterns.Appearance.Options.UseFont = True
        Me.btnPatterns.Location = New System.Drawing.Point(20, 270)
        Me.btnPatterns.Name = "btnPatterns"
        Me.btnPatterns.Size = New System.Drawing.Size(320, 36)
        Me.btnPatterns.TabIndex = 5
        Me.btnPatterns.Text = "Add Patterns"
        '
        'btnHelp
        '
        Me.btnHelp.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.Appearance.Options.UseFont = True
        Me.btnHelp.Location = New System.Drawing.Point(20, 316)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(320, 36)
        Me.btnHelp.TabIndex = 6
        Me.btnHelp.Text = "Help"
        '
        'btnExit
        '
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.Location = New System.Drawing.Point(20, 362)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(320, 36)
        Me.btnExit.TabIndex = 7
        Me.btnExit.Text = "Exit"
        '
        'frmWelcome
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.ControlBox = False
        Me.Controls.Add(Me.grpScreens)
        Me.Controls.Add(Me.grpStyles)
        Me.Name = "frmWelcome"
        Me.ShowInTaskbar = False
        Me.Text = "Home"
        CType(Me.grpStyles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStyles.ResumeLayout(False)
        CType(Me.cboCollection.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGarment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpScreens, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpScreens.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grpStyles As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lblCollection As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCollection As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblGarment As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboGarment As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents grpScreens As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnCatalog As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMeasure As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnReprint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnYardage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPatterns As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnHelp As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
End Class
