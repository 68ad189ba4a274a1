Partial Class frmMeasure
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMeasure))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl3 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.optBodyType2 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBodyType0 = New DevExpress.XtraEditors.CheckEdit()
        Me.optBodyType1 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtName = New FocusedTextBox.FocusedTextBox()
        Me.txtCb = New FocusedTextBox.FocusedTextBox()
        Me.lblCb = New System.Windows.Forms.Label()
        Me.lblBicep = New System.Windows.Forms.Label()
        Me.txtBicep = New FocusedTextBox.FocusedTextBox()
        Me.cmbBraSize = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblBraSize = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblHip = New System.Windows.Forms.Label()
        Me.lblWaist = New System.Windows.Forms.Label()
        Me.lblNeck = New System.Windows.Forms.Label()
        Me.lblBWidth = New System.Windows.Forms.Label()
        Me.lblChest = New System.Windows.Forms.Label()
        Me.txtHeight = New FocusedTextBox.FocusedTextBox()
        Me.txtHip = New FocusedTextBox.FocusedTextBox()
        Me.txtWaist = New FocusedTextBox.FocusedTextBox()
        Me.txtNeck = New FocusedTextBox.FocusedTextBox()
        Me.txtBWidth = New FocusedTextBox.FocusedTextBox()
        Me.txtChest = New FocusedTextBox.FocusedTextBox()
        Me.grpMeasures = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl1 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.txtCrotchLength = New FocusedTextBox.FocusedTextBox()
        Me.lblCrotch = New System.Windows.Forms.Label()
        Me.chkSeated = New DevExpress.XtraEditors.CheckEdit()
        Me.btnMyUnits = New DevExpress.XtraEditors.SimpleButton()
        Me.btnInCM = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCmIn = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl4 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.rtfNotes = New System.Windows.Forms.RichTextBox()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.webMeasures = New System.Windows.Forms.WebBrowser()
        Me.lstCharts = New DevExpress.XtraEditors.ImageListBoxControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnDB = New DevExpress.XtraEditors.SimpleButton()
        Me.CD1 = New System.Windows.Forms.OpenFileDialog()
        Me.tabMeas = New DevExpress.XtraTab.XtraTabControl()
        Me.tabMeasurements = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.XtraScrollableControl2 = New DevExpress.XtraEditors.XtraScrollableControl()
        Me.tabPhotos = New DevExpress.XtraTab.XtraTabPage()
        Me.btnSave3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClear0 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpen0 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl8 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto3 = New System.Windows.Forms.PictureBox()
        Me.GroupControl7 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto2 = New System.Windows.Forms.PictureBox()
        Me.GroupControl51 = New DevExpress.XtraEditors.GroupControl()
        Me.picPhoto1 = New System.Windows.Forms.PictureBox()
        Me.tabSummary = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.webSummary = New System.Windows.Forms.WebBrowser()
        Me.rtfEdit = New DevExpress.XtraRichEdit.RichEditControl()
        Me.barTools = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnNew = New DevExpress.XtraBars.BarButtonItem()
        Me.btnOpen = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSave = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDelete = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSend = New DevExpress.XtraBars.BarButtonItem()
        Me.lblUnits = New DevExpress.XtraBars.BarStaticItem()
        Me.btnDone = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.RepositoryItemCalcEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemCalcEdit()
        Me.ImageCollection1 = New DevExpress.Utils.ImageCollection(Me.components)
        Me.PrintingSystem1 = New DevExpress.XtraPrinting.PrintingSystem(Me.components)
        Me.PrintableComponentLink1 = New DevExpress.XtraPrinting.PrintableComponentLink(Me.components)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.XtraScrollableControl3.SuspendLayout()
        CType(Me.optBodyType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBodyType0.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optBodyType1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBraSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpMeasures, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMeasures.SuspendLayout()
        Me.XtraScrollableControl1.SuspendLayout()
        CType(Me.chkSeated.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        Me.XtraScrollableControl4.SuspendLayout()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.lstCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMeas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMeas.SuspendLayout()
        Me.tabMeasurements.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraScrollableControl2.SuspendLayout()
        Me.tabPhotos.SuspendLayout()
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl8.SuspendLayout()
        CType(Me.picPhoto3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl7.SuspendLayout()
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl51.SuspendLayout()
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabSummary.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl1.Appearance.Options.UseFont = True
        Me.GroupControl1.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl1.AppearanceCaption.Options.UseFont = True
        Me.GroupControl1.Controls.Add(Me.XtraScrollableControl3)
        Me.GroupControl1.Location = New System.Drawing.Point(17, 26)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(263, 78)
        Me.GroupControl1.TabIndex = 81
        Me.GroupControl1.Text = "Chart Name"
        '
        'XtraScrollableControl3
        '
        Me.XtraScrollableControl3.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl3.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl3.Controls.Add(Me.optBodyType2)
        Me.XtraScrollableControl3.Controls.Add(Me.optBodyType0)
        Me.XtraScrollableControl3.Controls.Add(Me.optBodyType1)
        Me.XtraScrollableControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl3.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl3.Name = "XtraScrollableControl3"
        Me.XtraScrollableControl3.Size = New System.Drawing.Size(259, 51)
        Me.XtraScrollableControl3.TabIndex = 129
        '
        'optBodyType2
        '
        Me.optBodyType2.Location = New System.Drawing.Point(167, 16)
        Me.optBodyType2.Name = "optBodyType2"
        Me.optBodyType2.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optBodyType2.Properties.Appearance.Options.UseFont = True
        Me.optBodyType2.Properties.Caption = "Children"
        Me.optBodyType2.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType2.Properties.RadioGroupIndex = 1
        Me.optBodyType2.Size = New System.Drawing.Size(82, 19)
        Me.optBodyType2.TabIndex = 305
        Me.optBodyType2.TabStop = False
        Me.optBodyType2.Tag = "2"
        '
        'optBodyType0
        '
        Me.optBodyType0.Location = New System.Drawing.Point(11, 16)
        Me.optBodyType0.Name = "optBodyType0"
        Me.optBodyType0.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optBodyType0.Properties.Appearance.Options.UseFont = True
        Me.optBodyType0.Properties.Caption = "Women"
        Me.optBodyType0.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType0.Properties.RadioGroupIndex = 1
        Me.optBodyType0.Size = New System.Drawing.Size(77, 19)
        Me.optBodyType0.TabIndex = 303
        Me.optBodyType0.TabStop = False
        Me.optBodyType0.Tag = "0"
        '
        'optBodyType1
        '
        Me.optBodyType1.Location = New System.Drawing.Point(100, 16)
        Me.optBodyType1.Name = "optBodyType1"
        Me.optBodyType1.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.optBodyType1.Properties.Appearance.Options.UseFont = True
        Me.optBodyType1.Properties.Caption = "Men"
        Me.optBodyType1.Properties.CheckStyle = DevExpress.XtraEditors.Controls.CheckStyles.Radio
        Me.optBodyType1.Properties.RadioGroupIndex = 1
        Me.optBodyType1.Size = New System.Drawing.Size(58, 19)
        Me.optBodyType1.TabIndex = 304
        Me.optBodyType1.TabStop = False
        Me.optBodyType1.Tag = "1"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.CharacterOnly = False
        Me.txtName.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtName.EnterKey = True
        Me.txtName.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.Location = New System.Drawing.Point(9, 14)
        Me.txtName.Mandatory = False
        Me.txtName.MandatoryColor = System.Drawing.Color.Empty
        Me.txtName.Name = "txtName"
        Me.txtName.NumericOnly = False
        Me.txtName.ReplaceApostrophe = False
        Me.txtName.ReplaceChar = True
        Me.txtName.ReplacePeriod = False
        Me.txtName.SelectAllText = False
        Me.txtName.Size = New System.Drawing.Size(238, 24)
        Me.txtName.TabIndex = 1
        '
        'txtCb
        '
        Me.txtCb.CharacterOnly = False
        Me.txtCb.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCb.EnterKey = True
        Me.txtCb.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCb.ForeColor = System.Drawing.Color.Black
        Me.txtCb.Location = New System.Drawing.Point(178, 41)
        Me.txtCb.Mandatory = False
        Me.txtCb.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCb.Name = "txtCb"
        Me.txtCb.NumericOnly = True
        Me.txtCb.ReplaceApostrophe = False
        Me.txtCb.ReplaceChar = False
        Me.txtCb.ReplacePeriod = False
        Me.txtCb.SelectAllText = False
        Me.txtCb.Size = New System.Drawing.Size(66, 22)
        Me.txtCb.TabIndex = 3
        Me.txtCb.Tag = "1"
        Me.txtCb.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCb
        '
        Me.lblCb.AutoSize = True
        Me.lblCb.BackColor = System.Drawing.Color.Transparent
        Me.lblCb.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCb.ForeColor = System.Drawing.Color.Black
        Me.lblCb.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCb.Location = New System.Drawing.Point(16, 42)
        Me.lblCb.Name = "lblCb"
        Me.lblCb.Size = New System.Drawing.Size(136, 14)
        Me.lblCb.TabIndex = 106
        Me.lblCb.Text = "Center Back Length:"
        '
        'lblBicep
        '
        Me.lblBicep.AutoSize = True
        Me.lblBicep.BackColor = System.Drawing.Color.Transparent
        Me.lblBicep.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBicep.ForeColor = System.Drawing.Color.Black
        Me.lblBicep.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBicep.Location = New System.Drawing.Point(16, 121)
        Me.lblBicep.Name = "lblBicep"
        Me.lblBicep.Size = New System.Drawing.Size(138, 14)
        Me.lblBicep.TabIndex = 108
        Me.lblBicep.Text = "Bicep Circumference:"
        '
        'txtBicep
        '
        Me.txtBicep.CharacterOnly = False
        Me.txtBicep.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBicep.EnterKey = True
        Me.txtBicep.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBicep.ForeColor = System.Drawing.Color.Black
        Me.txtBicep.Location = New System.Drawing.Point(178, 120)
        Me.txtBicep.Mandatory = False
        Me.txtBicep.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBicep.Name = "txtBicep"
        Me.txtBicep.NumericOnly = True
        Me.txtBicep.ReplaceApostrophe = False
        Me.txtBicep.ReplaceChar = False
        Me.txtBicep.ReplacePeriod = False
        Me.txtBicep.SelectAllText = False
        Me.txtBicep.Size = New System.Drawing.Size(66, 22)
        Me.txtBicep.TabIndex = 6
        Me.txtBicep.Tag = "4"
        Me.txtBicep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmbBraSize
        '
        Me.cmbBraSize.Location = New System.Drawing.Point(178, 256)
        Me.cmbBraSize.Name = "cmbBraSize"
        Me.cmbBraSize.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBraSize.Properties.Appearance.Options.UseFont = True
        Me.cmbBraSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbBraSize.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.cmbBraSize.Size = New System.Drawing.Size(66, 20)
        Me.cmbBraSize.TabIndex = 11
        Me.cmbBraSize.TabStop = False
        Me.cmbBraSize.Tag = "9"
        '
        'lblBraSize
        '
        Me.lblBraSize.AutoSize = True
        Me.lblBraSize.BackColor = System.Drawing.Color.Transparent
        Me.lblBraSize.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBraSize.ForeColor = System.Drawing.Color.Black
        Me.lblBraSize.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBraSize.Location = New System.Drawing.Point(16, 258)
        Me.lblBraSize.Name = "lblBraSize"
        Me.lblBraSize.Size = New System.Drawing.Size(92, 14)
        Me.lblBraSize.TabIndex = 75
        Me.lblBraSize.Text = "Bra Cup Size:"
        '
        'lblHeight
        '
        Me.lblHeight.AutoSize = True
        Me.lblHeight.BackColor = System.Drawing.Color.Transparent
        Me.lblHeight.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeight.ForeColor = System.Drawing.Color.Black
        Me.lblHeight.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHeight.Location = New System.Drawing.Point(16, 230)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(53, 14)
        Me.lblHeight.TabIndex = 73
        Me.lblHeight.Text = "Height:"
        '
        'lblHip
        '
        Me.lblHip.AutoSize = True
        Me.lblHip.BackColor = System.Drawing.Color.Transparent
        Me.lblHip.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHip.ForeColor = System.Drawing.Color.Black
        Me.lblHip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHip.Location = New System.Drawing.Point(16, 174)
        Me.lblHip.Name = "lblHip"
        Me.lblHip.Size = New System.Drawing.Size(125, 14)
        Me.lblHip.TabIndex = 72
        Me.lblHip.Text = "Hip Circumference:"
        '
        'lblWaist
        '
        Me.lblWaist.AutoSize = True
        Me.lblWaist.BackColor = System.Drawing.Color.Transparent
        Me.lblWaist.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWaist.ForeColor = System.Drawing.Color.Black
        Me.lblWaist.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWaist.Location = New System.Drawing.Point(16, 148)
        Me.lblWaist.Name = "lblWaist"
        Me.lblWaist.Size = New System.Drawing.Size(140, 14)
        Me.lblWaist.TabIndex = 71
        Me.lblWaist.Text = "Waist Circumference:"
        '
        'lblNeck
        '
        Me.lblNeck.AutoSize = True
        Me.lblNeck.BackColor = System.Drawing.Color.Transparent
        Me.lblNeck.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNeck.ForeColor = System.Drawing.Color.Black
        Me.lblNeck.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNeck.Location = New System.Drawing.Point(16, 95)
        Me.lblNeck.Name = "lblNeck"
        Me.lblNeck.Size = New System.Drawing.Size(135, 14)
        Me.lblNeck.TabIndex = 70
        Me.lblNeck.Text = "Neck Circumference:"
        '
        'lblBWidth
        '
        Me.lblBWidth.AutoSize = True
        Me.lblBWidth.BackColor = System.Drawing.Color.Transparent
        Me.lblBWidth.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBWidth.ForeColor = System.Drawing.Color.Black
        Me.lblBWidth.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBWidth.Location = New System.Drawing.Point(16, 69)
        Me.lblBWidth.Name = "lblBWidth"
        Me.lblBWidth.Size = New System.Drawing.Size(142, 14)
        Me.lblBWidth.TabIndex = 69
        Me.lblBWidth.Text = "Back Shoulder Width:"
        '
        'lblChest
        '
        Me.lblChest.AutoSize = True
        Me.lblChest.BackColor = System.Drawing.Color.Transparent
        Me.lblChest.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChest.ForeColor = System.Drawing.Color.Black
        Me.lblChest.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChest.Location = New System.Drawing.Point(16, 16)
        Me.lblChest.Name = "lblChest"
        Me.lblChest.Size = New System.Drawing.Size(142, 14)
        Me.lblChest.TabIndex = 68
        Me.lblChest.Text = "Chest Circumference:"
        '
        'txtHeight
        '
        Me.txtHeight.CharacterOnly = False
        Me.txtHeight.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtHeight.EnterKey = True
        Me.txtHeight.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeight.ForeColor = System.Drawing.Color.Black
        Me.txtHeight.Location = New System.Drawing.Point(178, 229)
        Me.txtHeight.Mandatory = False
        Me.txtHeight.MandatoryColor = System.Drawing.Color.Empty
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.NumericOnly = True
        Me.txtHeight.ReplaceApostrophe = False
        Me.txtHeight.ReplaceChar = False
        Me.txtHeight.ReplacePeriod = False
        Me.txtHeight.SelectAllText = False
        Me.txtHeight.Size = New System.Drawing.Size(66, 22)
        Me.txtHeight.TabIndex = 10
        Me.txtHeight.Tag = "8"
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtHip
        '
        Me.txtHip.CharacterOnly = False
        Me.txtHip.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtHip.EnterKey = True
        Me.txtHip.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHip.ForeColor = System.Drawing.Color.Black
        Me.txtHip.Location = New System.Drawing.Point(178, 173)
        Me.txtHip.Mandatory = False
        Me.txtHip.MandatoryColor = System.Drawing.Color.Empty
        Me.txtHip.Name = "txtHip"
        Me.txtHip.NumericOnly = True
        Me.txtHip.ReplaceApostrophe = False
        Me.txtHip.ReplaceChar = False
        Me.txtHip.ReplacePeriod = False
        Me.txtHip.SelectAllText = False
        Me.txtHip.Size = New System.Drawing.Size(66, 22)
        Me.txtHip.TabIndex = 8
        Me.txtHip.Tag = "6"
        Me.txtHip.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWaist
        '
        Me.txtWaist.CharacterOnly = False
        Me.txtWaist.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtWaist.EnterKey = True
        Me.txtWaist.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWaist.ForeColor = System.Drawing.Color.Black
        Me.txtWaist.Location = New System.Drawing.Point(178, 147)
        Me.txtWaist.Mandatory = False
        Me.txtWaist.MandatoryColor = System.Drawing.Color.Empty
        Me.txtWaist.Name = "txtWaist"
        Me.txtWaist.NumericOnly = True
        Me.txtWaist.ReplaceApostrophe = False
        Me.txtWaist.ReplaceChar = False
        Me.txtWaist.ReplacePeriod = False
        Me.txtWaist.SelectAllText = False
        Me.txtWaist.Size = New System.Drawing.Size(66, 22)
        Me.txtWaist.TabIndex = 7
        Me.txtWaist.Tag = "5"
        Me.txtWaist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNeck
        '
        Me.txtNeck.CharacterOnly = False
        Me.txtNeck.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtNeck.EnterKey = True
        Me.txtNeck.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNeck.ForeColor = System.Drawing.Color.Black
        Me.txtNeck.Location = New System.Drawing.Point(178, 94)
        Me.txtNeck.Mandatory = False
        Me.txtNeck.MandatoryColor = System.Drawing.Color.Empty
        Me.txtNeck.Name = "txtNeck"
        Me.txtNeck.NumericOnly = True
        Me.txtNeck.ReplaceApostrophe = False
        Me.txtNeck.ReplaceChar = False
        Me.txtNeck.ReplacePeriod = False
        Me.txtNeck.SelectAllText = False
        Me.txtNeck.Size = New System.Drawing.Size(66, 22)
        Me.txtNeck.TabIndex = 5
        Me.txtNeck.Tag = "3"
        Me.txtNeck.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBWidth
        '
        Me.txtBWidth.CharacterOnly = False
        Me.txtBWidth.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtBWidth.EnterKey = True
        Me.txtBWidth.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBWidth.ForeColor = System.Drawing.Color.Black
        Me.txtBWidth.Location = New System.Drawing.Point(178, 68)
        Me.txtBWidth.Mandatory = False
        Me.txtBWidth.MandatoryColor = System.Drawing.Color.Empty
        Me.txtBWidth.Name = "txtBWidth"
        Me.txtBWidth.NumericOnly = True
        Me.txtBWidth.ReplaceApostrophe = False
        Me.txtBWidth.ReplaceChar = False
        Me.txtBWidth.ReplacePeriod = False
        Me.txtBWidth.SelectAllText = False
        Me.txtBWidth.Size = New System.Drawing.Size(66, 22)
        Me.txtBWidth.TabIndex = 4
        Me.txtBWidth.Tag = "2"
        Me.txtBWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChest
        '
        Me.txtChest.CharacterOnly = False
        Me.txtChest.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtChest.EnterKey = True
        Me.txtChest.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChest.ForeColor = System.Drawing.Color.Black
        Me.txtChest.Location = New System.Drawing.Point(178, 14)
        Me.txtChest.Mandatory = False
        Me.txtChest.MandatoryColor = System.Drawing.Color.Empty
        Me.txtChest.Name = "txtChest"
        Me.txtChest.NumericOnly = True
        Me.txtChest.ReplaceApostrophe = False
        Me.txtChest.ReplaceChar = False
        Me.txtChest.ReplacePeriod = False
        Me.txtChest.SelectAllText = False
        Me.txtChest.Size = New System.Drawing.Size(66, 22)
        Me.txtChest.TabIndex = 2
        Me.txtChest.Tag = "0"
        Me.txtChest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'grpMeasures
        '
        Me.grpMeasures.Appearance.BackColor = System.Drawing.Color.White
        Me.grpMeasures.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpMeasures.Appearance.Options.UseBackColor = True
        Me.grpMeasures.Appearance.Options.UseFont = True
        Me.grpMeasures.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.grpMeasures.AppearanceCaption.Options.UseFont = True
        Me.grpMeasures.Controls.Add(Me.XtraScrollableControl1)
        Me.grpMeasures.Location = New System.Drawing.Point(295, 26)
        Me.grpMeasures.Name = "grpMeasures"
        Me.grpMeasures.Size = New System.Drawing.Size(265, 316)
        Me.grpMeasures.TabIndex = 82
        Me.grpMeasures.Text = "Measurements"
        '
        'XtraScrollableControl1
        '
        Me.XtraScrollableControl1.Controls.Add(Me.txtCrotchLength)
        Me.XtraScrollableControl1.Controls.Add(Me.lblCrotch)
        Me.XtraScrollableControl1.Controls.Add(Me.lblChest)
        Me.XtraScrollableControl1.Controls.Add(Me.txtWaist)
        Me.XtraScrollableControl1.Controls.Add(Me.cmbBraSize)
        Me.XtraScrollableControl1.Controls.Add(Me.lblWaist)
        Me.XtraScrollableControl1.Controls.Add(Me.lblNeck)
        Me.XtraScrollableControl1.Controls.Add(Me.txtBicep)
        Me.XtraScrollableControl1.Controls.Add(Me.lblHeight)
        Me.XtraScrollableControl1.Controls.Add(Me.txtCb)
        Me.XtraScrollableControl1.Controls.Add(Me.txtHip)
        Me.XtraScrollableControl1.Controls.Add(Me.txtNeck)
        Me.XtraScrollableControl1.Controls.Add(Me.lblBWidth)
        Me.XtraScrollableControl1.Controls.Add(Me.lblCb)
        Me.XtraScrollableControl1.Controls.Add(Me.lblBicep)
        Me.XtraScrollableControl1.Controls.Add(Me.txtChest)
        Me.XtraScrollableControl1.Controls.Add(Me.txtBWidth)
        Me.XtraScrollableControl1.Controls.Add(Me.lblBraSize)
        Me.XtraScrollableControl1.Controls.Add(Me.txtHeight)
        Me.XtraScrollableControl1.Controls.Add(Me.lblHip)
        Me.XtraScrollableControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl1.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl1.Name = "XtraScrollableControl1"
        Me.XtraScrollableControl1.Size = New System.Drawing.Size(261, 289)
        Me.XtraScrollableControl1.TabIndex = 121
        '
        'txtCrotchLength
        '
        Me.txtCrotchLength.AcceptsReturn = True
        Me.txtCrotchLength.CharacterOnly = False
        Me.txtCrotchLength.EnterFocusColor = System.Drawing.Color.LemonChiffon
        Me.txtCrotchLength.EnterKey = True
        Me.txtCrotchLength.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCrotchLength.ForeColor = System.Drawing.Color.Black
        Me.txtCrotchLength.Location = New System.Drawing.Point(178, 200)
        Me.txtCrotchLength.Mandatory = False
        Me.txtCrotchLength.MandatoryColor = System.Drawing.Color.Empty
        Me.txtCrotchLength.Name = "txtCrotchLength"
        Me.txtCrotchLength.NumericOnly = True
        Me.txtCrotchLength.ReplaceApostrophe = False
        Me.txtCrotchLength.ReplaceChar = False
        Me.txtCrotchLength.ReplacePeriod = False
        Me.txtCrotchLength.SelectAllText = False
        Me.txtCrotchLength.Size = New System.Drawing.Size(66, 22)
        Me.txtCrotchLength.TabIndex = 9
        Me.txtCrotchLength.Tag = "7"
        Me.txtCrotchLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCrotch
        '
        Me.lblCrotch.AutoSize = True
        Me.lblCrotch.BackColor = System.Drawing.Color.Transparent
        Me.lblCrotch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCrotch.ForeColor = System.Drawing.Color.Black
        Me.lblCrotch.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCrotch.Location = New System.Drawing.Point(16, 201)
        Me.lblCrotch.Name = "lblCrotch"
        Me.lblCrotch.Size = New System.Drawing.Size(101, 14)
        Me.lblCrotch.TabIndex = 181
        Me.lblCrotch.Text = "Crotch Length:"
        '
        'chkSeated
        '
        Me.chkSeated.Location = New System.Drawing.Point(906, 179)
        Me.chkSeated.Name = "chkSeated"
        Me.chkSeated.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSeated.Properties.Appearance.Options.UseFont = True
        Me.chkSeated.Properties.Caption = "Seated"
        Me.chkSeated.Size = New System.Drawing.Size(70, 20)
        Me.chkSeated.TabIndex = 183
        Me.chkSeated.Visible = False
        '
        'btnMyUnits
        '
        Me.btnMyUnits.Location = New System.Drawing.Point(906, 51)
        Me.btnMyUnits.Name = "btnMyUnits"
        Me.btnMyUnits.Size = New System.Drawing.Size(63, 18)
        Me.btnMyUnits.TabIndex = 166
        Me.btnMyUnits.Tag = "0"
        Me.btnMyUnits.Text = "IN"
        Me.btnMyUnits.Visible = False
        '
        'btnInCM
        '
        Me.btnInCM.Location = New System.Drawing.Point(906, 80)
        Me.btnInCM.Name = "btnInCM"
        Me.btnInCM.Size = New System.Drawing.Size(65, 18)
        Me.btnInCM.TabIndex = 165
        Me.btnInCM.Tag = "0"
        Me.btnInCM.Text = "In>CM"
        Me.btnInCM.Visible = False
        '
        'btnCmIn
        '
        Me.btnCmIn.Location = New System.Drawing.Point(906, 111)
        Me.btnCmIn.Name = "btnCmIn"
        Me.btnCmIn.Size = New System.Drawing.Size(65, 18)
        Me.btnCmIn.TabIndex = 164
        Me.btnCmIn.Tag = "0"
        Me.btnCmIn.Text = "CM>In"
        Me.btnCmIn.Visible = False
        '
        'GroupControl4
        '
        Me.GroupControl4.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl4.AppearanceCaption.Options.UseFont = True
        Me.GroupControl4.Controls.Add(Me.XtraScrollableControl4)
        Me.GroupControl4.Location = New System.Drawing.Point(17, 358)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(543, 274)
        Me.GroupControl4.TabIndex = 82
        Me.GroupControl4.Text = "Notes"
        '
        'XtraScrollableControl4
        '
        Me.XtraScrollableControl4.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl4.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl4.Controls.Add(Me.rtfNotes)
        Me.XtraScrollableControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl4.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl4.Name = "XtraScrollableControl4"
        Me.XtraScrollableControl4.Size = New System.Drawing.Size(539, 247)
        Me.XtraScrollableControl4.TabIndex = 113
        '
        'rtfNotes
        '
        Me.rtfNotes.BackColor = System.Drawing.Color.White
        Me.rtfNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfNotes.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtfNotes.Location = New System.Drawing.Point(0, 0)
        Me.rtfNotes.Name = "rtfNotes"
        Me.rtfNotes.Size = New System.Drawing.Size(539, 247)
        Me.rtfNotes.TabIndex = 12
        Me.rtfNotes.Text = ""
        '
        'GroupControl5
        '
        Me.GroupControl5.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl5.Appearance.Options.UseFont = True
        Me.GroupControl5.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl5.AppearanceCaption.Options.UseFont = True
        Me.GroupControl5.Controls.Add(Me.webMeasures)
        Me.GroupControl5.Location = New System.Drawing.Point(579, 26)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(392, 606)
        Me.GroupControl5.TabIndex = 82
        Me.GroupControl5.Text = "Measuring Instructions"
        '
        'webMeasures
        '
        Me.webMeasures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webMeasures.IsWebBrowserContextMenuEnabled = False
        Me.webMeasures.Location = New System.Drawing.Point(2, 25)
        Me.webMeasures.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webMeasures.Name = "webMeasures"
        Me.webMeasures.Size = New System.Drawing.Size(388, 579)
        Me.webMeasures.TabIndex = 75
        '
        'lstCharts
        '
        Me.lstCharts.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCharts.Appearance.Options.UseFont = True
        Me.lstCharts.HorizontalScrollbar = True
        Me.lstCharts.Location = New System.Drawing.Point(17, 210)
        Me.lstCharts.Name = "lstCharts"
        Me.lstCharts.Size = New System.Drawing.Size(263, 132)
        Me.lstCharts.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.lstCharts.TabIndex = 180
        Me.lstCharts.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.White
        Me.ImageList1.Images.SetKeyName(0, "action_delete.gif")
        Me.ImageList1.Images.SetKeyName(1, "action_check.gif")
        '
        'btnDB
        '
        Me.btnDB.Location = New System.Drawing.Point(906, 142)
        Me.btnDB.Name = "btnDB"
        Me.btnDB.Size = New System.Drawing.Size(65, 18)
        Me.btnDB.TabIndex = 185
        Me.btnDB.Tag = "0"
        Me.btnDB.Text = "DB"
        Me.btnDB.Visible = False
        '
        'CD1
        '
        Me.CD1.FileName = "CD1"
        '
        'tabMeas
        '
        Me.tabMeas.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMeas.Appearance.Options.UseFont = True
        Me.tabMeas.AppearancePage.Header.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMeas.AppearancePage.Header.Options.UseFont = True
        Me.tabMeas.Location = New System.Drawing.Point(12, 64)
        Me.tabMeas.Name = "tabMeas"
        Me.tabMeas.SelectedTabPage = Me.tabMeasurements
        Me.tabMeas.Size = New System.Drawing.Size(990, 702)
        Me.tabMeas.TabIndex = 365
        Me.tabMeas.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabMeasurements, Me.tabPhotos, Me.tabSummary})
        '
        'tabMeasurements
        '
        Me.tabMeasurements.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabMeasurements.Appearance.Header.Options.UseFont = True
        Me.tabMeasurements.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMeasurements.Appearance.HeaderActive.Options.UseFont = True
        Me.tabMeasurements.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabMeasurements.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabMeasurements.Controls.Add(Me.GroupControl2)
        Me.tabMeasurements.Controls.Add(Me.GroupControl1)
        Me.tabMeasurements.Controls.Add(Me.GroupControl4)
        Me.tabMeasurements.Controls.Add(Me.grpMeasures)
        Me.tabMeasurements.Controls.Add(Me.GroupControl5)
        Me.tabMeasurements.Controls.Add(Me.lstCharts)
        Me.tabMeasurements.ImageOptions.Image = CType(resources.GetObject("tabMeasurements.ImageOptions.Image"), System.Drawing.Image)
        Me.tabMeasurements.Name = "tabMeasurements"
        Me.tabMeasurements.Size = New System.Drawing.Size(988, 658)
        Me.tabMeasurements.Text = "Measurements"
        '
        'GroupControl2
        '
        Me.GroupControl2.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl2.Appearance.Options.UseFont = True
        Me.GroupControl2.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.0!, System.Drawing.FontStyle.Bold)
        Me.GroupControl2.AppearanceCaption.Options.UseFont = True
        Me.GroupControl2.Controls.Add(Me.XtraScrollableControl2)
        Me.GroupControl2.Location = New System.Drawing.Point(17, 118)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(263, 78)
        Me.GroupControl2.TabIndex = 377
        Me.GroupControl2.Text = "Chart Name"
        '
        'XtraScrollableControl2
        '
        Me.XtraScrollableControl2.Appearance.BackColor = System.Drawing.Color.White
        Me.XtraScrollableControl2.Appearance.Options.UseBackColor = True
        Me.XtraScrollableControl2.Controls.Add(Me.txtName)
        Me.XtraScrollableControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraScrollableControl2.Location = New System.Drawing.Point(2, 25)
        Me.XtraScrollableControl2.Name = "XtraScrollableControl2"
        Me.XtraScrollableControl2.Size = New System.Drawing.Size(259, 51)
        Me.XtraScrollableControl2.TabIndex = 129
        '
        'tabPhotos
        '
        Me.tabPhotos.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabPhotos.Appearance.Header.Options.UseFont = True
        Me.tabPhotos.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabPhotos.Appearance.HeaderActive.Options.UseFont = True
        Me.tabPhotos.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabPhotos.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabPhotos.Controls.Add(Me.btnSave3)
        Me.tabPhotos.Controls.Add(Me.btnSave2)
        Me.tabPhotos.Controls.Add(Me.btnSave1)
        Me.tabPhotos.Controls.Add(Me.btnClear2)
        Me.tabPhotos.Controls.Add(Me.btnOpen2)
        Me.tabPhotos.Controls.Add(Me.btnClear1)
        Me.tabPhotos.Controls.Add(Me.btnOpen1)
        Me.tabPhotos.Controls.Add(Me.btnClear0)
        Me.tabPhotos.Controls.Add(Me.btnOpen0)
        Me.tabPhotos.Controls.Add(Me.GroupControl8)
        Me.tabPhotos.Controls.Add(Me.GroupControl7)
        Me.tabPhotos.Controls.Add(Me.GroupControl51)
        Me.tabPhotos.ImageOptions.Image = CType(resources.GetObject("tabPhotos.ImageOptions.Image"), System.Drawing.Image)
        Me.tabPhotos.Name = "tabPhotos"
        Me.tabPhotos.Size = New System.Drawing.Size(988, 658)
        Me.tabPhotos.Text = "Photos"
        '
        'btnSave3
        '
        Me.btnSave3.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave3.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave3.Appearance.Options.UseBackColor = True
        Me.btnSave3.Appearance.Options.UseFont = True
        Me.btnSave3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave3.ImageOptions.Image = CType(resources.GetObject("btnSave3.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave3.Location = New System.Drawing.Point(728, 20)
        Me.btnSave3.Name = "btnSave3"
        Me.btnSave3.Size = New System.Drawing.Size(32, 32)
        Me.btnSave3.TabIndex = 165
        Me.btnSave3.Tag = "3"
        Me.btnSave3.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnSave3.ToolTip = "Save"
        Me.btnSave3.Visible = False
        '
        'btnSave2
        '
        Me.btnSave2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave2.Appearance.Options.UseBackColor = True
        Me.btnSave2.Appearance.Options.UseFont = True
        Me.btnSave2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave2.ImageOptions.Image = CType(resources.GetObject("btnSave2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave2.Location = New System.Drawing.Point(442, 20)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(32, 32)
        Me.btnSave2.TabIndex = 165
        Me.btnSave2.Tag = "2"
        Me.btnSave2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnSave2.ToolTip = "Save"
        Me.btnSave2.Visible = False
        '
        'btnSave1
        '
        Me.btnSave1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnSave1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave1.Appearance.Options.UseBackColor = True
        Me.btnSave1.Appearance.Options.UseFont = True
        Me.btnSave1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnSave1.ImageOptions.Image = CType(resources.GetObject("btnSave1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnSave1.Location = New System.Drawing.Point(150, 20)
        Me.btnSave1.Name = "btnSave1"
        Me.btnSave1.Size = New System.Drawing.Size(32, 32)
        Me.btnSave1.TabIndex = 165
        Me.btnSave1.Tag = "1"
        Me.btnSave1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnSave1.ToolTip = "Save"
        Me.btnSave1.Visible = False
        '
        'btnClear2
        '
        Me.btnClear2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear2.Appearance.Options.UseBackColor = True
        Me.btnClear2.Appearance.Options.UseFont = True
        Me.btnClear2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear2.ImageOptions.Image = CType(resources.GetObject("btnClear2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClear2.Location = New System.Drawing.Point(825, 18)
        Me.btnClear2.Name = "btnClear2"
        Me.btnClear2.Size = New System.Drawing.Size(36, 36)
        Me.btnClear2.TabIndex = 164
        Me.btnClear2.Tag = "3"
        Me.btnClear2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClear2.ToolTip = "Clear Photo"
        '
        'btnOpen2
        '
        Me.btnOpen2.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen2.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen2.Appearance.Options.UseBackColor = True
        Me.btnOpen2.Appearance.Options.UseFont = True
        Me.btnOpen2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen2.ImageOptions.Image = CType(resources.GetObject("btnOpen2.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen2.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpen2.Location = New System.Drawing.Point(783, 18)
        Me.btnOpen2.Name = "btnOpen2"
        Me.btnOpen2.Size = New System.Drawing.Size(36, 36)
        Me.btnOpen2.TabIndex = 163
        Me.btnOpen2.Tag = "3"
        Me.btnOpen2.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpen2.ToolTip = "Open Photo"
        '
        'btnClear1
        '
        Me.btnClear1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear1.Appearance.Options.UseBackColor = True
        Me.btnClear1.Appearance.Options.UseFont = True
        Me.btnClear1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear1.ImageOptions.Image = CType(resources.GetObject("btnClear1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClear1.Location = New System.Drawing.Point(530, 18)
        Me.btnClear1.Name = "btnClear1"
        Me.btnClear1.Size = New System.Drawing.Size(36, 36)
        Me.btnClear1.TabIndex = 164
        Me.btnClear1.Tag = "2"
        Me.btnClear1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClear1.ToolTip = "Clear Photo"
        '
        'btnOpen1
        '
        Me.btnOpen1.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen1.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen1.Appearance.Options.UseBackColor = True
        Me.btnOpen1.Appearance.Options.UseFont = True
        Me.btnOpen1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen1.ImageOptions.Image = CType(resources.GetObject("btnOpen1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpen1.Location = New System.Drawing.Point(488, 18)
        Me.btnOpen1.Name = "btnOpen1"
        Me.btnOpen1.Size = New System.Drawing.Size(36, 36)
        Me.btnOpen1.TabIndex = 163
        Me.btnOpen1.Tag = "2"
        Me.btnOpen1.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpen1.ToolTip = "Open Photo"
        '
        'btnClear0
        '
        Me.btnClear0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnClear0.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear0.Appearance.Options.UseBackColor = True
        Me.btnClear0.Appearance.Options.UseFont = True
        Me.btnClear0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnClear0.ImageOptions.Image = CType(resources.GetObject("btnClear0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClear0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnClear0.Location = New System.Drawing.Point(247, 18)
        Me.btnClear0.Name = "btnClear0"
        Me.btnClear0.Size = New System.Drawing.Size(36, 36)
        Me.btnClear0.TabIndex = 164
        Me.btnClear0.Tag = "1"
        Me.btnClear0.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnClear0.ToolTip = "Clear Photo"
        '
        'btnOpen0
        '
        Me.btnOpen0.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpen0.Appearance.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpen0.Appearance.Options.UseBackColor = True
        Me.btnOpen0.Appearance.Options.UseFont = True
        Me.btnOpen0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpen0.ImageOptions.Image = CType(resources.GetObject("btnOpen0.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen0.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOpen0.Location = New System.Drawing.Point(205, 18)
        Me.btnOpen0.Name = "btnOpen0"
        Me.btnOpen0.Size = New System.Drawing.Size(36, 36)
        Me.btnOpen0.TabIndex = 163
        Me.btnOpen0.Tag = "1"
        Me.btnOpen0.Text = Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.btnOpen0.ToolTip = "Open Photo"
        '
        'GroupControl8
        '
        Me.GroupControl8.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl8.Appearance.Options.UseBackColor = True
        Me.GroupControl8.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl8.AppearanceCaption.Options.UseFont = True
        Me.GroupControl8.Controls.Add(Me.picPhoto3)
        Me.GroupControl8.Location = New System.Drawing.Point(586, 58)
        Me.GroupControl8.Name = "GroupControl8"
        Me.GroupControl8.Size = New System.Drawing.Size(275, 456)
        Me.GroupControl8.TabIndex = 15
        Me.GroupControl8.Text = "Side View"
        '
        'picPhoto3
        '
        Me.picPhoto3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto3.Location = New System.Drawing.Point(2, 25)
        Me.picPhoto3.Name = "picPhoto3"
        Me.picPhoto3.Size = New System.Drawing.Size(271, 429)
        Me.picPhoto3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto3.TabIndex = 1
        Me.picPhoto3.TabStop = False
        '
        'GroupControl7
        '
        Me.GroupControl7.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl7.Appearance.Options.UseBackColor = True
        Me.GroupControl7.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl7.AppearanceCaption.Options.UseFont = True
        Me.GroupControl7.Controls.Add(Me.picPhoto2)
        Me.GroupControl7.Location = New System.Drawing.Point(293, 58)
        Me.GroupControl7.Name = "GroupControl7"
        Me.GroupControl7.Size = New System.Drawing.Size(275, 456)
        Me.GroupControl7.TabIndex = 14
        Me.GroupControl7.Text = "Back View"
        '
        'picPhoto2
        '
        Me.picPhoto2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto2.Location = New System.Drawing.Point(2, 25)
        Me.picPhoto2.Name = "picPhoto2"
        Me.picPhoto2.Size = New System.Drawing.Size(271, 429)
        Me.picPhoto2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto2.TabIndex = 1
        Me.picPhoto2.TabStop = False
        '
        'GroupControl51
        '
        Me.GroupControl51.Appearance.BackColor = System.Drawing.Color.White
        Me.GroupControl51.Appearance.Options.UseBackColor = True
        Me.GroupControl51.AppearanceCaption.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupControl51.AppearanceCaption.Options.UseFont = True
        Me.GroupControl51.Controls.Add(Me.picPhoto1)
        Me.GroupControl51.Location = New System.Drawing.Point(12, 58)
        Me.GroupControl51.Name = "GroupControl51"
        Me.GroupControl51.Size = New System.Drawing.Size(275, 456)
        Me.GroupControl51.TabIndex = 13
        Me.GroupControl51.Text = "Front View"
        '
        'picPhoto1
        '
        Me.picPhoto1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picPhoto1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.picPhoto1.Location = New System.Drawing.Point(2, 25)
        Me.picPhoto1.Name = "picPhoto1"
        Me.picPhoto1.Size = New System.Drawing.Size(271, 429)
        Me.picPhoto1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picPhoto1.TabIndex = 1
        Me.picPhoto1.TabStop = False
        '
        'tabSummary
        '
        Me.tabSummary.Appearance.Header.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSummary.Appearance.Header.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderActive.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabSummary.Appearance.HeaderActive.Options.UseFont = True
        Me.tabSummary.Appearance.HeaderHotTracked.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.tabSummary.Appearance.HeaderHotTracked.Options.UseFont = True
        Me.tabSummary.Controls.Add(Me.PanelControl1)
        Me.tabSummary.Controls.Add(Me.rtfEdit)
        Me.tabSummary.Controls.Add(Me.chkSeated)
        Me.tabSummary.Controls.Add(Me.btnMyUnits)
        Me.tabSummary.Controls.Add(Me.btnDB)
        Me.tabSummary.Controls.Add(Me.btnCmIn)
        Me.tabSummary.Controls.Add(Me.btnInCM)
        Me.tabSummary.ImageOptions.Image = CType(resources.GetObject("tabSummary.ImageOptions.Image"), System.Drawing.Image)
        Me.tabSummary.Name = "tabSummary"
        Me.tabSummary.Size = New System.Drawing.Size(988, 658)
        Me.tabSummary.Text = "Summary"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.PanelControl1.Controls.Add(Me.webSummary)
        Me.PanelControl1.Location = New System.Drawing.Point(15, 15)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(737, 636)
        Me.PanelControl1.TabIndex = 370
        '
        'webSummary
        '
        Me.webSummary.Dock = System.Windows.Forms.DockStyle.Fill
        Me.webSummary.IsWebBrowserContextMenuEnabled = False
        Me.webSummary.Location = New System.Drawing.Point(2, 2)
        Me.webSummary.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.webSummary.MinimumSize = New System.Drawing.Size(22, 20)
        Me.webSummary.Name = "webSummary"
        Me.webSummary.Size = New System.Drawing.Size(733, 632)
        Me.webSummary.TabIndex = 186
        '
        'rtfEdit
        '
        Me.rtfEdit.Location = New System.Drawing.Point(787, 258)
        Me.rtfEdit.MenuManager = Me.barTools
        Me.rtfEdit.Name = "rtfEdit"
        Me.rtfEdit.Size = New System.Drawing.Size(164, 214)
        Me.rtfEdit.TabIndex = 373
        Me.rtfEdit.Visible = False
        '
        'barTools
        '
        Me.barTools.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1})
        Me.barTools.Categories.AddRange(New DevExpress.XtraBars.BarManagerCategory() {New DevExpress.XtraBars.BarManagerCategory("Tools", New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce"))})
        Me.barTools.DockControls.Add(Me.barDockControlTop)
        Me.barTools.DockControls.Add(Me.barDockControlBottom)
        Me.barTools.DockControls.Add(Me.barDockControlLeft)
        Me.barTools.DockControls.Add(Me.barDockControlRight)
        Me.barTools.Form = Me
        Me.barTools.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnDone, Me.btnOpen, Me.btnSave, Me.btnDelete, Me.btnNew, Me.btnPrint, Me.btnHelp, Me.lblUnits, Me.btnSend})
        Me.barTools.MaxItemId = 21
        Me.barTools.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemCalcEdit1})
        '
        'Bar1
        '
        Me.Bar1.BarName = "barTools"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnNew, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnOpen, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSave, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDelete, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnPrint, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnHelp, "", True, True, True, 0, Nothing, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnSend, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph), New DevExpress.XtraBars.LinkPersistInfo(Me.lblUnits, True), New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.PaintStyle, Me.btnDone, DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph)})
        Me.Bar1.OptionsBar.AllowQuickCustomization = False
        Me.Bar1.OptionsBar.DisableClose = True
        Me.Bar1.OptionsBar.DisableCustomization = True
        Me.Bar1.OptionsBar.DrawDragBorder = False
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Tools"
        '
        'btnNew
        '
        Me.btnNew.Caption = "New"
        Me.btnNew.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnNew.Id = 10
        Me.btnNew.ImageOptions.Image = CType(resources.GetObject("btnNew.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNew.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNew.ItemAppearance.Normal.Options.UseFont = True
        Me.btnNew.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnNew.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Tag = ""
        '
        'btnOpen
        '
        Me.btnOpen.Caption = "Open"
        Me.btnOpen.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnOpen.Id = 7
        Me.btnOpen.ImageOptions.Image = CType(resources.GetObject("btnOpen.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpen.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOpen.ItemAppearance.Normal.Options.UseFont = True
        Me.btnOpen.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnOpen.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Tag = ""
        '
        'btnSave
        '
        Me.btnSave.Caption = "Save"
        Me.btnSave.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSave.Id = 8
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSave.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSave.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Tag = ""
        '
        'btnDelete
        '
        Me.btnDelete.Caption = "Delete"
        Me.btnDelete.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDelete.Id = 9
        Me.btnDelete.ImageOptions.Image = CType(resources.GetObject("btnDelete.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDelete.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDelete.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDelete.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Tag = ""
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Print"
        Me.btnPrint.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnPrint.Id = 12
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemAppearance.Normal.Options.UseFont = True
        Me.btnPrint.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnPrint.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Tag = ""
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Help"
        Me.btnHelp.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnHelp.Id = 13
        Me.btnHelp.ImageOptions.Image = CType(resources.GetObject("btnHelp.ImageOptions.Image"), System.Drawing.Image)
        Me.btnHelp.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemAppearance.Normal.Options.UseFont = True
        Me.btnHelp.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnHelp.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Tag = ""
        '
        'btnSend
        '
        Me.btnSend.Caption = "Email"
        Me.btnSend.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnSend.Id = 20
        Me.btnSend.ImageOptions.Image = CType(resources.GetObject("btnSend.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSend.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSend.ItemAppearance.Normal.Options.UseFont = True
        Me.btnSend.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnSend.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnSend.Name = "btnSend"
        '
        'lblUnits
        '
        Me.lblUnits.Caption = "Units: IN"
        Me.lblUnits.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.lblUnits.Id = 19
        Me.lblUnits.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblUnits.ItemAppearance.Normal.Options.UseFont = True
        Me.lblUnits.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.lblUnits.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.lblUnits.Name = "lblUnits"
        '
        'btnDone
        '
        Me.btnDone.Caption = "Done"
        Me.btnDone.CategoryGuid = New System.Guid("0eee9c3a-02ef-4663-b50d-97f991e954ce")
        Me.btnDone.Id = 2
        Me.btnDone.ImageOptions.Image = CType(resources.GetObject("btnDone.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDone.ItemAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemAppearance.Normal.Options.UseFont = True
        Me.btnDone.ItemInMenuAppearance.Normal.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.btnDone.ItemInMenuAppearance.Normal.Options.UseFont = True
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Tag = ""
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barTools
        Me.barDockControlTop.Size = New System.Drawing.Size(1377, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 770)
        Me.barDockControlBottom.Manager = Me.barTools
        Me.barDockControlBottom.Size = New System.Drawing.Size(1377, 0)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 49)
        Me.barDockControlLeft.Manager = Me.barTools
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 721)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(1377, 49)
        Me.barDockControlRight.Manager = Me.barTools
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 721)
        '
        'RepositoryItemCalcEdit1
        '
        Me.RepositoryItemCalcEdit1.AutoHeight = False
        Me.RepositoryItemCalcEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemCalcEdit1.Name = "RepositoryItemCalcEdit1"
        '
        'ImageCollection1
        '
        Me.ImageCollection1.ImageStream = CType(resources.GetObject("ImageCollection1.ImageStream"), DevExpress.Utils.ImageCollectionStreamer)
        Me.ImageCollection1.Images.SetKeyName(0, "Cancel_16x16.png")
        Me.ImageCollection1.Images.SetKeyName(1, "Apply_16x16.png")
        '
        'PrintingSystem1
        '
        Me.PrintingSystem1.Links.AddRange(New Object() {Me.PrintableComponentLink1})
        '
        'PrintableComponentLink1
        '
        Me.PrintableComponentLink1.Component = Me.rtfEdit
        Me.PrintableComponentLink1.PrintingSystemBase = Me.PrintingSystem1
        '
        'frmMeasure
        '
        Me.Appearance.BackColor = System.Drawing.Color.White
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1377, 770)
        Me.ControlBox = False
        Me.Controls.Add(Me.tabMeas)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.MinimizeBox = False
        Me.Name = "frmMeasure"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Measurement Charts"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.XtraScrollableControl3.ResumeLayout(False)
        CType(Me.optBodyType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBodyType0.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optBodyType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBraSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpMeasures, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMeasures.ResumeLayout(False)
        Me.XtraScrollableControl1.ResumeLayout(False)
        Me.XtraScrollableControl1.PerformLayout()
        CType(Me.chkSeated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.XtraScrollableControl4.ResumeLayout(False)
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.lstCharts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMeas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMeas.ResumeLayout(False)
        Me.tabMeasurements.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.ResumeLayout(False)
        Me.XtraScrollableControl2.PerformLayout()
        Me.tabPhotos.ResumeLayout(False)
        CType(Me.GroupControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl8.ResumeLayout(False)
        CType(Me.picPhoto3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl7.ResumeLayout(False)
        CType(Me.picPhoto2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl51, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl51.ResumeLayout(False)
        CType(Me.picPhoto1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabSummary.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.barTools, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemCalcEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageCollection1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintingSystem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
