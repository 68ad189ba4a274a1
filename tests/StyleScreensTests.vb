Imports System.Data.SqlServerCe
Imports System.IO
Imports cyneRia

''' <summary>
''' The style screens other than tops and pants, opened as the catalog's click opens a style (style
''' name and garment type, then CreateStyle). Their styles are licensed ones that the shipped
''' databases do not hold, so the test writes the style's rows into the test copy of the styles
''' database while the screen opens, and takes them out again.
''' </summary>
Public Class StyleScreensTests

    ''' <summary>Runs one statement on the current styles database, with the values as @p0, @p1, ...</summary>
    Private Shared Sub Exec(sSql As String, ParamArray oValues() As Object)
        Dim conn As New SqlCeConnection(gsStylesData)
        conn.Open()
        Dim cmd As New SqlCeCommand(sSql, conn)
        For i = 0 To oValues.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, oValues(i))
        Next
        cmd.ExecuteNonQuery()
        conn.Close()
    End Sub

    ''' <summary>
    ''' Opens the screen sForm with a style of its kind: the style's row (garment type and the codes
    ''' "Column=n,..."), and one style tree group (sRoot) with its options and the chosen one.
    ''' Children's styles are drafted with the children's sample chart. Returns the screen shown.
    ''' </summary>
    Friend Shared Function OpenScreen(sForm As String) As Form
        Dim sStyle, sCodes, sRoot, sTextColumn, sText, sOptions As String
        Dim iGarment, iBody As Integer
        Select Case sForm
            Case "frmSkirts"
                sStyle = "S1100-W" : iGarment = 8 : iBody = 0
                sCodes = "LWaist=1,NumFWaistDarts=1,NumBWaistDarts=1,HemlineSweep=1,FHemShape=1"
                sRoot = "NumFWaistDarts" : sTextColumn = "NumFWaistDarts" : sText = "1 Dart" : sOptions = "1 Dart,2 Darts,3 Darts,"
            Case "frmJumpsuits"
                sStyle = "D1101-C" : iGarment = 5 : iBody = 2 : sCodes = "LegCut=1"
                sRoot = "CrotchCut" : sTextColumn = "CrotchCut" : sText = "Slack Cut" : sOptions = "Slack Cut,Culotte Cut,"
            Case "frmActivewear"
                sStyle = "Sweatshirt" : iGarment = 10 : iBody = 0 : sCodes = "FNeckline=1,ArmholeType=1"
                sRoot = "FNeckline" : sTextColumn = "FNeckline" : sText = "Jewel" : sOptions = "Jewel,Scoop,"
            Case "frmSwimwear"
                sStyle = "W1101-W" : iGarment = 11 : iBody = 0 : sCodes = ""
                sRoot = "PantyStyle" : sTextColumn = "PantyStyle" : sText = "String Bikini" : sOptions = "String Bikini,Thong,"
            Case "frmInfants"
                sStyle = "I1101-C" : iGarment = 9 : iBody = 2 : sCodes = ""
                sRoot = "HemlineTreatment" : sTextColumn = "HemlineTreatment" : sText = "None" : sOptions = "None,Ribbing,"
            Case Else
                sStyle = "Y1101-A" : iGarment = 12 : iBody = 3 : sCodes = "Length=12,Width=14,Height=3,StrapWidth=1,StrapLength=24"
                sRoot = "" : sTextColumn = "" : sText = "" : sOptions = ""
        End Select

        EnterProgram()
        udtGlobal.BodyType = iBody
        GetDataSources()
        udtMeas.ChartName = If(iBody = 2, "Children Sample", "Women Sample")
        LoadMeasurementChart()

        Dim sCols = "StyleName, GarmentType", sValues = "@p0, @p1"
        Dim colValues As New List(Of Object) From {sStyle, iGarment}
        For Each sCode In sCodes.Split({","c}, StringSplitOptions.RemoveEmptyEntries)
            sCols &= ", " & sCode.Split("="c)(0)
            sValues &= ", @p" & colValues.Count
            colValues.Add(CInt(sCode.Split("="c)(1)))
        Next
        Exec("INSERT INTO StyleOptions (" & sCols & ") VALUES (" & sValues & ")", colValues.ToArray())
        If sRoot <> "" Then
            Exec("INSERT INTO StyleText (StyleName, " & sTextColumn & ") VALUES (@p0, @p1)", sStyle, sText)
            Exec("INSERT INTO StyleComboCounts (StyleName, " & sRoot & ") VALUES (@p0, @p1)", sStyle, sOptions.Split(","c).Length - 1)
            Exec("INSERT INTO StyleCombos (StyleName, " & sRoot & ") VALUES (@p0, @p1)", sStyle, sOptions)
        End If
        Try
            ' The catalog's load starts the style structures from their defaults; its listing
            ' leaves the garment type of the styles listed in udtStyle.
            InitializeStructures()
            udtStyle.GarmentType = iGarment
            Forms.frmCatalog.GetStyleName(sStyle, iGarment)
            Pump(300)
        Finally
            For Each sTable In {"StyleOptions", "StyleText", "StyleComboCounts", "StyleCombos"}
                Exec("DELETE FROM " & sTable & " WHERE StyleName = @p0", sStyle)
            Next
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
