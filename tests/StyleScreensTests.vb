Imports System.Data.SqlServerCe
Imports System.IO
Imports cyneRia
Imports DevExpress.XtraNavBar

''' <summary>
''' The style screens other than tops and pants, opened from the Style Catalog. Their styles ship in
''' the styles databases and are listed only when licensed, so the test adds the style's Licenses
''' row to the test copy of zalvaNia.sdf, as the pattern download does, and takes it out again.
''' </summary>
Public Class StyleScreensTests

    ''' <summary>
    ''' Opens the screen sForm with the shipped style of its kind: the catalog of the style's body
    ''' type lists the licensed style, and its link opens it as the link's click does (style name
    ''' and the group's garment type). Children's styles are drafted with the children's sample
    ''' chart. Returns the screen shown.
    ''' </summary>
    Friend Shared Function OpenScreen(sForm As String) As Form
        Dim sStyle As String, iBody As Integer
        Select Case sForm
            Case "frmSkirts" : sStyle = "S1100-W" : iBody = 0
            Case "frmJumpsuits" : sStyle = "D1101-C" : iBody = 2
            Case "frmActivewear" : sStyle = "Sweatshirt" : iBody = 0
            Case "frmSwimwear" : sStyle = "W1101-W" : iBody = 0
            Case "frmInfants" : sStyle = "I1101-C" : iBody = 2
            Case Else : sStyle = "Y1101-A" : iBody = 3
        End Select

        EnterProgram()
        udtGlobal.BodyType = iBody
        GetDataSources()
        udtMeas.ChartName = If(iBody = 2, "Children Sample", "Women Sample")
        LoadMeasurementChart()
        UpdateLicenseDB(sStyle)
        Try
            gsFormFlag = "frmCatalog"
            ShowForm()
            Pump()
            Dim lnkStyle = Forms.frmCatalog.navbarGarments.Groups.Cast(Of NavBarGroup)().Where(Function(g) g.Visible).
                SelectMany(Function(g) g.ItemLinks.Cast(Of NavBarItemLink)()).Single(Function(l) CStr(l.Item.Tag) = sStyle)
            Forms.frmCatalog.GetStyleName(sStyle, CInt(lnkStyle.Group.Tag))
            Pump(300)
        Finally
            Dim conn As New SqlCeConnection(gsPatternsConn)
            conn.Open()
            Dim cmd As New SqlCeCommand("DELETE FROM Licenses WHERE StyleName = @StyleName", conn)
            cmd.Parameters.AddWithValue("@StyleName", sStyle)
            cmd.ExecuteNonQuery()
            conn.Close()
        End Try
        Return Application.OpenForms(sForm)
    End Function

    ''' <summary>Puts back the women's styles and sample chart, and closes the screen.</summary>
    Friend Shared Sub CloseScreen(frm As Form)
        If frm IsNot Nothing Then frm.Dispose()
        udtGlobal.BodyType = 0
        GetDataSources()
        udtMeas.ChartName = "Women Sample"
        LoadMeasurementChart()
        DrawWomen()
    End Sub

    ''' <summary>The entities of a CAD control as its plain-text save writes them.</summary>
    Friend Shared Function Drawing(cad As CADEngine.NET.CADControl) As String
        Dim sFile = Path.GetTempFileName()
        cad.SaveLAS(sFile)
        Drawing = File.ReadAllText(sFile)
        File.Delete(sFile)
    End Function

    Private Shared Function Cad(frm As Form, sName As String) As CADEngine.NET.CADControl
        Return DirectCast(frm.Controls.Find(sName, True)(0), CADEngine.NET.CADControl)
    End Function

    ''' <summary>The drafting screens show the pattern pieces in CAD1; activewear only has its sketch.</summary>
    Private Shared Function PiecesCad(sForm As String) As String
        Return If(sForm = "frmActivewear", "CAD2", "CAD1")
    End Function

    Private Shared Iterator Function AllControls(ctlParent As Control) As IEnumerable(Of Control)
        For Each ctlChild As Control In ctlParent.Controls
            Yield ctlChild
            For Each ctlInner In AllControls(ctlChild)
                Yield ctlInner
            Next
        Next
    End Function

    ''' <summary>
    ''' The screen opens in the main window with its pieces drawn and every setting it offers
    ''' (an enabled cmb... drop-down) listed by the loaders; each of its tabs (the style summary
    ''' and the fit defaults among them) comes to the front without an error.
    ''' </summary>
    <Theory>
    <InlineData("frmSkirts")>
    <InlineData("frmJumpsuits")>
    <InlineData("frmActivewear")>
    <InlineData("frmSwimwear")>
    <InlineData("frmInfants")>
    <InlineData("frmAccessories")>
    Public Sub ScreenOpensFromTheCatalogClickAndDrawsItsPieces(sForm As String)
        Dim frm = OpenScreen(sForm)
        Try
            Assert.NotNull(frm)
            Assert.Same(Forms.frmMain, frm.MdiParent)
            Assert.Equal(sForm, gsFormFlag)
            Assert.False(Cad(frm, PiecesCad(sForm)).IsDrawingEmpty())
            Assert.Empty(From cmbSetting In AllControls(frm).OfType(Of DevExpress.XtraEditors.ComboBoxEdit)()
                         Where cmbSetting.Name.StartsWith("cmb") AndAlso cmbSetting.Enabled AndAlso cmbSetting.Properties.Items.Count = 0
                         Select cmbSetting.Name)
            Dim tabPatterns = DirectCast(frm.Controls.Find("tabPatterns", True)(0), DevExpress.XtraTab.XtraTabControl)
            For Each tpShown As DevExpress.XtraTab.XtraTabPage In tabPatterns.TabPages
                tabPatterns.SelectedTabPage = tpShown
                Pump(100)
            Next
            Assert.Equal("", TakeLoggedErrors())
        Finally
            CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' A setting picked in a drop-down, and the second option of the style tree, each redraw the
    ''' pattern; resizing the screen zooms its drawings again.
    ''' </summary>
    <Theory>
    <InlineData("frmSkirts", "cmbWaistEase")>
    <InlineData("frmJumpsuits", "cmbSeams")>
    <InlineData("frmActivewear", "cmbLength")>
    <InlineData("frmSwimwear", "cmbSeams")>
    <InlineData("frmInfants", "cmbSeams")>
    <InlineData("frmAccessories", "cmbWidth")>
    Public Sub StyleOptionChangeRedrawsWithTheNewValue(sForm As String, sCombo As String)
        Dim frm = OpenScreen(sForm)
        Try
            Dim cadPieces = Cad(frm, PiecesCad(sForm))
            Dim sBefore = Drawing(cadPieces)
            Dim cmbSetting = DirectCast(frm.Controls.Find(sCombo, True)(0), DevExpress.XtraEditors.ComboBoxEdit)
            cmbSetting.SelectedIndex = If(cmbSetting.SelectedIndex = cmbSetting.Properties.Items.Count - 1, 0, cmbSetting.Properties.Items.Count - 1)
            Dim sAfterCombo = Drawing(cadPieces)
            Assert.NotEqual(sBefore, sAfterCombo)

            Dim tvOptions = TryCast(frm.Controls.Find("tvStyleOptions", True).FirstOrDefault(), TreeView)
            If tvOptions IsNot Nothing Then
                tvOptions.SelectedNode = tvOptions.Nodes(0).Nodes(1)
                Assert.NotEqual(sAfterCombo, Drawing(cadPieces))
            End If

            frm.WindowState = FormWindowState.Normal
            frm.Size = New Size(900, 700)
            Pump(300)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' An option changed in the swimwear style tree keeps what the style's lower style offers: the
    ''' classic tankini's length, hip depth and front and back extensions stay open to change.
    ''' </summary>
    <Fact>
    Public Sub TheClassicTankiniKeepsItsLengthAndExtensionsAfterATreeOptionChange()
        Dim frm = OpenScreen("frmSwimwear")
        Try
            Dim tvOptions = DirectCast(frm.Controls.Find("tvStyleOptions", True)(0), TreeView)
            tvOptions.SelectedNode = tvOptions.Nodes(0).Nodes(1)
            For Each sCombo In {"cmbLength", "cmbHipDepth", "cmbCfExtension", "cmbCbExtension"}
                Assert.True(frm.Controls.Find(sCombo, True)(0).Enabled, sCombo)
            Next
            Assert.Equal("", TakeLoggedErrors())
        Finally
            CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>The item of a bar (or of a bar's menu) that shows sCaption.</summary>
    Private Shared Function ShownItem(ctlParent As Control, sCaption As String) As ToolStripItem
        For Each ctlChild As Control In ctlParent.Controls
            Dim tsBar = TryCast(ctlChild, ToolStrip)
            Dim tsiShown = If(tsBar Is Nothing, ShownItem(ctlChild, sCaption), InItems(tsBar.Items, sCaption))
            If tsiShown IsNot Nothing Then Return tsiShown
        Next
        Return Nothing
    End Function

    Private Shared Function InItems(tsicItems As ToolStripItemCollection, sCaption As String) As ToolStripItem
        For Each tsiItem As ToolStripItem In tsicItems
            If tsiItem.Text = sCaption Then Return tsiItem
            Dim tsiMenu = TryCast(tsiItem, ToolStripDropDownItem)
            Dim tsiFound = If(tsiMenu Is Nothing, Nothing, InItems(tsiMenu.DropDownItems, sCaption))
            If tsiFound IsNot Nothing Then Return tsiFound
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Each bar item of the screen, clicked where its bar shows it, reaches its routine: the zoom
    ''' items and Help leave the screen up, the others open their screen in its place.
    ''' </summary>
    <Theory>
    <InlineData("frmSkirts")>
    <InlineData("frmJumpsuits")>
    <InlineData("frmActivewear")>
    <InlineData("frmSwimwear")>
    <InlineData("frmInfants")>
    <InlineData("frmAccessories")>
    Public Sub BarItemsReachTheirRoutines(sForm As String)
        Dim frm = OpenScreen(sForm)
        Dim dicOpens As New Dictionary(Of String, String) From {
            {"tbZoomAll", sForm}, {"tbZoomWin", sForm}, {"tbHelp", sForm}, {"tbHome", "frmWelcome"},
            {"tbCatalog", "frmCatalog"}, {"tbCharts", "frmMeasure"}, {"tbDefaults", "frmDefaults"},
            {"tbGuideSheet", "frmGuideSheet"}, {"tbFullScreen", "frmFullScreen"}, {"tbSave", "frmSave"}, {"tbPrint", "frmPrint"}}
        Try
            For Each sItem In dicOpens.Keys
                Dim fldItem = frm.GetType().GetField("_" & sItem, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                If fldItem Is Nothing Then Continue For
                If frm.IsDisposed OrElse Not frm.Visible Then frm = OpenScreen(sForm)
                ShownItem(frm, DirectCast(fldItem.GetValue(frm), DevExpress.XtraBars.BarItem).Caption).PerformClick()
                Pump(200)
                Assert.Equal(dicOpens(sItem), gsFormFlag)
                Assert.True(sItem <> "tbHelp" OrElse Forms.frmHelp.Visible)
                Assert.Equal("", TakeLoggedErrors())
                If gsFormFlag <> sForm Then
                    Application.OpenForms(gsFormFlag).Dispose()
                    frm.Dispose()
                    gsFormFlag = "" : gsPrevFormLoadedFlag = ""
                End If
            Next
        Finally
            Forms.frmHelp.Close()
            CloseScreen(frm)
        End Try
    End Sub

End Class
