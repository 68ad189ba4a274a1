Imports cyneRia
Imports CADEngine.NET
Imports System.Data.SqlServerCe
Imports DevExpress.XtraBars
Imports DevExpress.XtraNavBar

''' <summary>The built-in styles opened from the catalog and drafted on their style screens.</summary>
Public Class DraftingTests

    Friend Structure Entity
        Public Kind, Layer As Long
        Public X1, Y1, X2, Y2, X3, Y3, Length As Double
    End Structure

    ''' <summary>The entities the drafting code added to a CAD control.</summary>
    Friend Shared Function Entities(cad As CADControl) As List(Of Entity)
        Dim lstFound As New List(Of Entity)
        Dim lHandle As Long
        If Not cad.First(lHandle) Then Return lstFound
        Do
            Dim entFound As New Entity With {.Kind = cad.GetKind(lHandle), .Layer = cad.GetLayer(lHandle)}
            cad.GetPoint(lHandle, 0, entFound.X1, entFound.Y1)
            cad.GetPoint(lHandle, 1, entFound.X2, entFound.Y2)
            cad.GetPoint(lHandle, 2, entFound.X3, entFound.Y3)
            cad.EntityLength(lHandle, entFound.Length)
            lstFound.Add(entFound)
        Loop While cad.Next(lHandle)
        Return lstFound
    End Function

    ''' <summary>The layers that hold lines or arcs.</summary>
    Private Shared Function PieceLayers(cad As CADControl) As List(Of Long)
        Return Entities(cad).Where(Function(e) e.Kind = CADObjectKind.CADLineKind OrElse e.Kind = CADObjectKind.CADArcKind).Select(Function(e) e.Layer).Distinct().OrderBy(Function(l) l).ToList()
    End Function

    ''' <summary>Home, the catalog, and a click on the style's link in its nav bar.</summary>
    Private Shared Sub OpenFromCatalog(sStyle As String)
        gsFormFlag = "frmWelcome"
        ShowForm()
        Pump()
        Forms.frmWelcome.btnCatalog.PerformClick()
        Pump()
        ClickStyleLink(sStyle)
    End Sub

    ''' <summary>A click on the style's link in the catalog's nav bar.</summary>
    Private Shared Sub ClickStyleLink(sStyle As String)
        Dim nbcBar = Forms.frmCatalog.navbarGarments
        Dim nbilLink = nbcBar.Groups.Cast(Of NavBarGroup)().SelectMany(Function(g) g.ItemLinks.Cast(Of NavBarItemLink)()).
            First(Function(l) CStr(l.Item.Tag) = sStyle)
        GetType(frmCatalog).GetMethod("navbarGarments_LinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(Forms.frmCatalog, {nbcBar, New NavBarLinkEventArgs(nbilLink)})
        Pump()
    End Sub

    ''' <summary>A click on a bar item as the bar shows it.</summary>
    Private Shared Sub ClickBarItem(biItem As BarItem)
        Dim lstShown = CType(GetType(BarItem).GetField("lstShown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(biItem), List(Of ToolStripItem))
        lstShown(0).PerformClick()
        Pump()
    End Sub

    ''' <summary>Closes every screen but the main window, as the tests found it.</summary>
    Private Shared Sub CloseScreens()
        For Each frmOpen In Application.OpenForms.Cast(Of Form)().ToList()
            If frmOpen IsNot Forms.frmMain Then frmOpen.Dispose()
        Next
        gsPrevFormLoadedFlag = ""
        Pump()
    End Sub

    Private Shared Function QueryValue(sConnection As String, sSql As String, sName As String) As Double
        Dim da As New SqlCeDataAdapter(sSql, New SqlCeConnection(sConnection))
        Dim dt As New DataTable
        da.SelectCommand.Parameters.AddWithValue("@Name", sName)
        da.Fill(dt)
        Return CDbl(dt.Rows(0)(0))
    End Function

    <Fact>
    Public Sub TheFittedTopOpensOnTheTopsScreenAndDrawsFrontBackAndSleeve()
        EnterProgram()
        TakeLoggedErrors()
        Dim iDialogs = DialogTexts.Count
        OpenFromCatalog("T1100-W")
        Dim iGarmentShown = giGarmentType, udtSettingShown = udtSetting
        Try
            Assert.Equal("frmTops", gsFormFlag)
            Assert.True(Forms.frmTops.Visible)
            Assert.Equal("Chart Name: Women Sample", Forms.frmTops.txtChartName.Caption)
            Assert.Equal({100L, 104L}, PieceLayers(Forms.frmTops.CAD1))
            Assert.Equal({119L}, PieceLayers(Forms.frmTops.CADSleeve))
            ' The back has its centre back and every piece and label stands at finite points.
            Dim lstFront = Entities(Forms.frmTops.CAD1)
            Assert.Contains(lstFront, Function(e) e.Layer = 104 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 = e.X2 AndAlso e.Length > 20)
            Assert.All(lstFront.Concat(Entities(Forms.frmTops.CADSleeve)), Sub(e) Assert.False(Double.IsNaN(e.Length + e.X1 + e.Y1 + e.X2 + e.Y2 + e.X3 + e.Y3)))
            ' Drafted as garment type 1 with a seam allowance, the back takes its allowance as the
            ' front does.
            giGarmentType = 1
            Dim fnPieceCounts = Function(dSeamAll As Double)
                                    udtSetting.SeamAll = dSeamAll
                                    gActiveCAD.ClearDrawing()
                                    T1100Front()
                                    T1100Back()
                                    Dim lstDrawn = Entities(gActiveCAD)
                                    Return {lstDrawn.Where(Function(e) e.Layer = 100).Count(), lstDrawn.Where(Function(e) e.Layer = 104).Count()}
                                End Function
            Dim iWithout = fnPieceCounts(0), iWith = fnPieceCounts(0.5)
            Assert.True(iWith(0) > iWithout(0))
            Assert.True(iWith(1) > iWithout(1))
            Assert.Equal("", TakeLoggedErrors())
            Assert.Equal(iDialogs, DialogTexts.Count)
        Finally
            giGarmentType = iGarmentShown : udtSetting = udtSettingShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' A dress with an empire skirt (D1106-W, drafted on the tops screen) cut on the fold at the
    ''' centre front, with a hem ruffle: the hem's seam allowance runs down from the centre front's
    ''' hem, one seam allowance long, not up into the skirt.
    ''' </summary>
    <Fact>
    Public Sub TheEmpireSkirtFrontOnTheFoldTakesItsHemAllowanceBelowTheHem()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtTextShown = udtStyleText, udtSettingShown = udtSetting, iGarmentShown = giGarmentType
        Try
            giGarmentType = AppConst.gkiGarTypeWDress
            udtStyle.StyleName = "D1106-W"
            udtStyle.HemlineTreatment = 1
            udtStyleText.HemlineTreatment = "Ruffle"
            udtSetting.SeamAll = 0.5
            UpdateStyleWomen()
            Dim lstFold = Entities(Forms.frmTops.CAD1).Where(Function(e) e.Layer = 108 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 = 0 AndAlso e.X2 = 0).ToList()
            Dim entCentre = lstFold.OrderByDescending(Function(e) e.Length).First()
            Dim dHem = Math.Min(entCentre.Y1, entCentre.Y2)
            Assert.Contains(lstFold, Function(e) Math.Abs(Math.Max(e.Y1, e.Y2) - dHem) < 0.0001 AndAlso Math.Abs(Math.Min(e.Y1, e.Y2) - (dHem - 0.5)) < 0.0001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtStyleText = udtTextShown : udtSetting = udtSettingShown : giGarmentType = iGarmentShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The armscye princess top (T1104-W) with shaped armscye princess darts: the back's two ease
    ''' marks sit on its shoulder line, half an inch in from the neck and from the shoulder.
    ''' </summary>
    <Fact>
    Public Sub TheArmscyePrincessBackMarksItsShoulderEaseOnTheShoulderLine()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            udtStyle.StyleName = "T1104-W"
            udtStyle.FDartShape = 2
            udtStyle.FDarts = 4
            udtSetting.SeamAll = 0
            UpdateStyleWomen()
            Dim lstBack = Entities(Forms.frmTops.CAD1).Where(Function(e) e.Layer = 104).ToList()
            Dim fnApart = Function(e As Entity, dX As Double, dY As Double) Math.Sqrt((e.X1 - dX) ^ 2 + (e.Y1 - dY) ^ 2)
            Assert.Contains(lstBack, Function(l) l.Kind = CADObjectKind.CADLineKind AndAlso lstBack.Where(Function(c) c.Kind = CADObjectKind.CADCircleKind AndAlso
                Math.Abs(Math.Min(fnApart(c, l.X1, l.Y1), fnApart(c, l.X2, l.Y2)) - 0.5) < 0.0001 AndAlso
                Math.Abs(fnApart(c, l.X1, l.Y1) + fnApart(c, l.X2, l.Y2) - l.Length) < 0.0001).Count() = 2)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    <Fact>
    Public Sub ThePantsOpenOnThePantsScreenAndDrawFrontBackAndWaistband()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("P1100-W")
        Dim udtTextShown = udtStyleText, dFWaistShown = gdFWaistLength, dBWaistShown = gdBWaistLength
        Try
            Assert.Equal("frmPants", gsFormFlag)
            Assert.True(Forms.frmPants.Visible)
            Assert.Equal({108L, 112L, 135L}, PieceLayers(Forms.frmPants.CAD1))
            ' The front leg's side seam and inseam (and their allowances) run down to the hem.
            Dim lstFront = Entities(Forms.frmPants.CAD1).Where(Function(e) e.Layer = 108 AndAlso e.Kind = CADObjectKind.CADLineKind).ToList()
            Dim dHem = lstFront.Min(Function(e) Math.Min(e.Y1, e.Y2))
            Assert.True(lstFront.Where(Function(e) e.Length > 20 AndAlso Math.Min(e.Y1, e.Y2) = dHem).Count() >= 2)
            ' The contoured waistband with the side zipper, for a front waist unlike the back, has
            ' its side notches where the front zipper's band has them: a front waist length from
            ' the front end, a back waist length from the back end.
            gdFWaistLength = 7
            gdBWaistLength = 8
            Dim fnNotches = Function(sClosure As String)
                                udtStyleText.LClosure = sClosure
                                gActiveCAD.ClearDrawing()
                                ContouredWaistband()
                                Return String.Join(";", Entities(gActiveCAD).Where(Function(e) e.Layer = 135 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso
                                    e.X1 = e.X2 AndAlso Math.Abs(e.Length - 0.25) < 0.0001).Select(Function(e) e.X1.ToString("F4")).OrderBy(Function(x) x))
                            End Function
            Assert.Equal(fnNotches("Front Zipper"), fnNotches("Side Zipper"))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyleText = udtTextShown : gdFWaistLength = dFWaistShown : gdBWaistLength = dBWaistShown
            ClickBarItem(Forms.frmPants.tbHome)
            CloseScreens()
        End Try
    End Sub

    <Fact>
    Public Sub TheMensTopOpensOnTheTopsScreenWithTheMensChart()
        EnterProgram()
        TakeLoggedErrors()
        udtGlobal.BodyType = 1
        SetBodyTypeName()
        GetDataSources()
        udtMeas.ChartName = "Men Sample"
        LoadMeasurementChart()
        Try
            OpenFromCatalog("T1100-M")
            Assert.Equal("frmTops", gsFormFlag)
            Assert.Equal("Chart Name: Men Sample", Forms.frmTops.txtChartName.Caption)
            Assert.Equal({100L, 104L}, PieceLayers(Forms.frmTops.CAD1))
            Assert.Equal({119L}, PieceLayers(Forms.frmTops.CADSleeve))
            ' The unfitted side seam runs from the underarm straight down to the hem.
            Assert.Contains(Entities(Forms.frmTops.CAD1), Function(e) e.Layer = 100 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 < -5 AndAlso e.X1 = e.X2 AndAlso e.Length > 10)
            ' A set-in sleeve picked in the style tree opens all of the sleeve's fields.
            Dim tnSleeves = Forms.frmTops.tvStyleOptions.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "SleeveStyle")
            Forms.frmTops.tvStyleOptions.SelectedNode = tnSleeves.Nodes(0)
            Assert.True(Forms.frmTops.cmbSleeveElbowCir.Enabled)
            Assert.True(Forms.frmTops.cmbSleeveElbowDepth.Enabled)
            Assert.True(Forms.frmTops.cmbSleeveCuffWidth.Enabled)
            Assert.Equal("", TakeLoggedErrors())
            ClickBarItem(Forms.frmTops.tbHome)
        Finally
            udtGlobal.BodyType = 0
            SetBodyTypeName()
            GetDataSources()
            udtMeas.ChartName = "Women Sample"
            LoadMeasurementChart()
            CloseScreens()
        End Try
    End Sub

    <Fact>
    Public Sub TheTopOpensFromTheCatalogAfterThePants()
        EnterProgram()
        ' As at the program's start: no tops screen has given the sleeve its canvas yet.
        CADSleeve = Nothing
        OpenFromCatalog("P1100-W")
        ClickBarItem(Forms.frmPants.tbCatalog)
        TakeLoggedErrors()
        Try
            ' The closed pants screen's ease boxes, which the top's settings are shown in, redraw nothing.
            ClickStyleLink("T1100-W")
            Assert.Equal("", TakeLoggedErrors())
            Assert.Equal({119L}, PieceLayers(Forms.frmTops.CADSleeve))
        Finally
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>The centre front line of the top: the vertical line at X 0 on the front's layer.</summary>
    Private Shared Function CentreFront() As Entity
        Return Entities(Forms.frmTops.CAD1).Where(Function(e) e.Layer = 100 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 = 0 AndAlso e.X2 = 0).
            OrderByDescending(Function(e) e.Length).First()
    End Function

    ''' <summary>The height of the front neckline's end away from the centre front.</summary>
    Private Shared Function NecklineEndHeight() As Double
        Dim entNeck = Entities(Forms.frmTops.CAD1).First(Function(e) e.Layer = 100 AndAlso e.Kind = CADObjectKind.CADArcKind AndAlso (e.X1 = 0 OrElse e.X3 = 0))
        Return If(entNeck.X1 = 0, entNeck.Y3, entNeck.Y1)
    End Function

    <Fact>
    Public Sub OptionChangesOnTheTopsScreenRedrawTheTop()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Try
            ' A longer length lowers the hem by as much.
            Dim entBefore = CentreFront()
            Dim cmbLength = Forms.frmTops.cmbLength
            cmbLength.SelectedIndex = cmbLength.Properties.Items.IndexOf(CInt(cmbLength.Text) + 2)
            Dim entLonger = CentreFront()
            Assert.Equal(entBefore.Length + 2, entLonger.Length, 6)
            ' The scoop neckline ends lower on the shoulder than the jewel neckline.
            Dim dJewelEnd = NecklineEndHeight()
            Dim tnScoop = Forms.frmTops.tvStyleOptions.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "FNeckline").
                Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Scoop")
            Forms.frmTops.tvStyleOptions.SelectedNode = tnScoop
            Assert.True(NecklineEndHeight() < dJewelEnd - 1)
            Assert.Equal("Scoop", udtStyleText.FNeckline)
            ' The highest sleeve cap on the list still drafts a whole sleeve.
            Dim cmbCap = Forms.frmTops.cmbSleeveCap
            cmbCap.SelectedIndex = cmbCap.Properties.Items.Count - 1
            Assert.Equal(CDbl(cmbCap.Text), udtSetting.SleeveCapHeight)
            Assert.All(Entities(Forms.frmTops.CADSleeve), Sub(e) Assert.False(Double.IsNaN(e.X1 + e.Y1 + e.X2 + e.Y2)))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    <Fact>
    Public Sub TheDrapedHoodsNeckEdgeTakesTheFrontNeckLength()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Try
            ' The draped hood, drawn on the collar canvas as DrawCollar draws it.
            udtStyle.CollarStyle = 17
            gActiveCAD = CADCollar
            CADCollar.ClearDrawing()
            DrapedHood()
            ' The neck edge runs on from the widened back neck for the front neck length, and the
            ' centre front stands straight above its end.
            Dim lstHood = Entities(CADCollar).Where(Function(e) e.Layer = 116).ToList()
            Dim entNeck = lstHood.First(Function(e) e.Kind = CADObjectKind.CADArcKind AndAlso e.X1 = gdBNeckLength + 3 AndAlso e.Y1 = 0)
            Assert.Equal(gdFNeckLength, entNeck.Length, 3)
            Assert.Contains(lstHood, Function(e) e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 = entNeck.X3 AndAlso e.Y1 = entNeck.Y3 AndAlso e.X2 = e.X1)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            gActiveCAD = CAD1
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>The lengths of the pants' horizontal lines at a height, on a layer.</summary>
    Private Shared Function LinesAt(lLayer As Long, dY As Double) As Double
        Return Entities(Forms.frmPants.CAD1).Where(Function(e) e.Layer = lLayer AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso Math.Abs(e.Y1 - dY) < 0.0001 AndAlso Math.Abs(e.Y2 - dY) < 0.0001).
            Sum(Function(e) e.Length)
    End Function

    <Fact>
    Public Sub ThePantsWaistAndHipFollowTheChartAndTheStyleEase()
        EnterProgram()
        TakeLoggedErrors()
        Dim dWaist = QueryValue(gsChartsData, "SELECT Waist FROM Charts WHERE ChartName = @Name", "Women Sample")
        Dim dHip = QueryValue(gsChartsData, "SELECT Hip FROM Charts WHERE ChartName = @Name", "Women Sample")
        ' The top opened first leaves its own ease behind, which the pants must not take.
        OpenFromCatalog("T1100-W")
        ClickBarItem(Forms.frmTops.tbHome)
        OpenFromCatalog("P1100-W")
        Try
            Dim dWaistEase = QueryValue(gsStylesData, "SELECT WaistEase FROM StyleSettings WHERE StyleName = @Name", "P1100-W")
            Dim dHipEase = QueryValue(gsStylesData, "SELECT HipEase FROM StyleSettings WHERE StyleName = @Name", "P1100-W")
            ' Waist and hip lines of front (108) and back (112): the waist at the side seam's top,
            ' the hip HipDepth below it, each a quarter of the body with its ease.
            For Each lLayer In {108L, 112L}
                Assert.Equal((dWaist + dWaistEase) / 4, LinesAt(lLayer, gdSideseam), 6)
                Assert.Equal((dHip + dHipEase) / 4, LinesAt(lLayer, gdSideseam - udtSetting.HipDepth), 6)
            Next
            ' A change of hip ease widens each hip line by a quarter of it.
            Dim cmbHipEase = Forms.frmPants.cmbHipEase
            cmbHipEase.SelectedIndex = cmbHipEase.Properties.Items.IndexOf(Math.Round(dHipEase + 2, 2))
            Assert.Equal((dHip + dHipEase + 2) / 4, LinesAt(108, gdSideseam - udtSetting.HipDepth), 6)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            ClickBarItem(Forms.frmPants.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The woven bodice front with a side bust dart: its side waist lies on the front, beyond the
    ''' waist dart from the centre front and above the dart's legs, below the underarm.
    ''' </summary>
    <Fact>
    Public Sub TheSideBustDartBodiceFrontHasItsSideWaistOnTheFront()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Try
            Dim dpWaistLeft, dpWaistRight, dpSideTop, dpSideBottom, dpSideWaist, dpArmDepth, dpSideDartCenter, dpSideDartPt, dpWaistDartCenter, dpWaistDartPt As modStructures.Point2d
            CalcBodiceSideBustDart(dpWaistLeft, dpWaistRight, dpSideTop, dpSideBottom, dpSideWaist, dpArmDepth, dpSideDartCenter, dpSideDartPt, dpWaistDartCenter, dpWaistDartPt)
            Assert.True(dpSideWaist.X < dpWaistLeft.X AndAlso dpSideWaist.Y > dpWaistLeft.Y, "side waist at " & dpSideWaist.X & ", " & dpSideWaist.Y)
            Assert.InRange(dpSideWaist.X, dpArmDepth.X - 3, dpArmDepth.X + 3)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    <Fact>
    Public Sub ACrotchOffsetTypedOnThePantsScreenIsStored()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("P1100-W")
        Try
            Forms.frmPants.seFPantUpDown.Text = "0.5"
            Assert.Equal(0.5, udtSetting.FCrotchHeight)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtSetting.FCrotchHeight = 0
            ClickBarItem(Forms.frmPants.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>A ruffle width picked on the pants screen is taken off the length shown there.</summary>
    <Fact>
    Public Sub ARuffleWidthPickedOnThePantsScreenComesOffThePantsLength()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("P1100-W")
        Dim udtSettingShown = udtSetting
        Try
            Dim cmbRuffleWidth = Forms.frmPants.cmbRuffleWidth
            cmbRuffleWidth.SelectedIndex = cmbRuffleWidth.Properties.Items.Count - 1
            Assert.Equal(CInt(CInt(Forms.frmPants.cmbLength.Text) / udtGlobal.dUnits - udtSetting.RuffleWidth), udtSetting.PantsFinLength)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtSetting = udtSettingShown
            ClickBarItem(Forms.frmPants.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>The short vertical notch at the top of the sleeve cap.</summary>
    Private Shared Function CapNotch() As Entity
        Return Entities(Forms.frmTops.CADSleeve).Where(Function(e) e.Layer = 119 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 = e.X2 AndAlso Math.Abs(e.Length - 0.25) < 0.0001).
            OrderByDescending(Function(e) Math.Max(e.Y1, e.Y2)).First()
    End Function

    <Fact>
    Public Sub TheSleeveCapNotchStaysInPlaceInCentimetres()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim iUnitsBefore = udtGlobal.iUnits, dUnitsBefore = udtGlobal.dUnits
        Try
            Dim dInches = CapNotch().X1
            udtGlobal.iUnits = 1 : udtGlobal.dUnits = 2.54
            UpdateStyle()
            ' Only the rounding of the ease in inches may move it, by a thousandth or so.
            Assert.InRange(CapNotch().X1, dInches - 0.005, dInches + 0.005)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtGlobal.iUnits = iUnitsBefore : udtGlobal.dUnits = dUnitsBefore
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    <Fact>
    Public Sub ZoomWindowShowsTheRectangleDraggedOnThePatterns()
        EnterProgram()
        OpenFromCatalog("T1100-W")
        Dim cadPatterns = Forms.frmTops.CAD1
        cadPatterns.ZoomAllTool()
        Pump()
        Dim dMinX, dMinY, dMaxX, dMaxY As Double
        cadPatterns.GetCurrentZoom(dMinX, dMinY, dMaxX, dMaxY)
        Dim dAllWidth = dMaxX - dMinX
        ClickBarItem(Forms.frmTops.tbZoomWin)
        Dim fiFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim iW = cadPatterns.ClientSize.Width, iH = cadPatterns.ClientSize.Height
        GetType(Control).GetMethod("OnMouseDown", fiFlags).Invoke(cadPatterns, {New MouseEventArgs(MouseButtons.Left, 1, iW \ 4, iH \ 4, 0)})
        GetType(Control).GetMethod("OnMouseUp", fiFlags).Invoke(cadPatterns, {New MouseEventArgs(MouseButtons.Left, 1, iW \ 2, iH \ 2, 0)})
        ' A quarter of the view's width, dragged out, fills the view; the tool then ends.
        cadPatterns.GetCurrentZoom(dMinX, dMinY, dMaxX, dMaxY)
        Assert.InRange((dMaxX - dMinX) / dAllWidth, 0.2, 0.35)
        Assert.Equal(0L, cadPatterns.GetCurrentToolId())
        Assert.Equal("", TakeLoggedErrors())
        CloseScreens()
    End Sub

    <Fact>
    Public Sub TheBarItemsOfTheStyleScreensReachTheirScreens()
        EnterProgram()
        TakeLoggedErrors()
        Dim dicItems As New Dictionary(Of String, String) From {
            {"tbZoomAll", ""}, {"tbZoomWin", ""}, {"tbHelp", "frmHelp"}, {"tbGuideSheet", "frmGuideSheet"},
            {"tbFullScreen", "frmFullScreen"}, {"tbSave", "frmSave"}, {"tbPrint", "frmPrint"}, {"tbDefaults", "frmDefaults"},
            {"tbCharts", "frmMeasure"}, {"tbCatalog", "frmCatalog"}, {"tbHome", "frmWelcome"}}
        For Each sStyle In {"T1100-W", "P1100-W"}
            For Each kvItem In dicItems
                OpenFromCatalog(sStyle)
                Dim frmStyle As Form = If(sStyle = "T1100-W", CType(Forms.frmTops, Form), Forms.frmPants)
                Dim sScreen = gsFormFlag
                ClickBarItem(CType(frmStyle.GetType().GetProperty(kvItem.Key, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frmStyle), BarItem))
                If kvItem.Value = "frmHelp" Then
                    Assert.True(Forms.frmHelp.Visible, kvItem.Key)
                Else
                    Assert.Equal(If(kvItem.Value = "", sScreen, kvItem.Value), gsFormFlag)
                End If
                Assert.Equal(kvItem.Key & ": ", kvItem.Key & ": " & TakeLoggedErrors())
                CloseScreens()
            Next
        Next
    End Sub

    ''' <summary>
    ''' The infant tee drafted after a women's top: the children's chart takes no cup adjustment, so
    ''' the centre front rises to the neck depth below Cf, whatever the women's draft left behind.
    ''' </summary>
    <Fact>
    Public Sub TheInfantTeeDraftedAfterAWomensTopTakesNoCupAdjustment()
        EnterProgram()
        OpenFromCatalog("T1100-W")
        ClickBarItem(Forms.frmTops.tbHome)
        CloseScreens()
        Dim frm = StyleScreensTests.OpenScreen("frmInfants")
        Try
            Dim entCentre = Entities(Forms.frmInfants.CAD1).Where(Function(e) e.Layer = 100 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 = 0 AndAlso e.X2 = 0).
                OrderByDescending(Function(e) e.Length).First()
            Assert.Equal(udtMeas.Cf - udtSetting.FNeckDepth, Math.Max(entCentre.Y1, entCentre.Y2), 6)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The bonnet drawn on the infants screen: the bonnet back's label goes on the back piece (layer
    ''' 104) and the bonnet's label on the bonnet itself (layer 100).
    ''' </summary>
    <Fact>
    Public Sub TheBonnetLabelsEachPieceWithItsOwnName()
        Dim frm = StyleScreensTests.OpenScreen("frmInfants")
        Dim bPrintShown = udtText.PrintText, dWidthShown = gdAWidth, dHeightShown = gdAHeight, dDepthShown = gdADepth
        Try
            udtText.PrintText = True
            gdAWidth = 14 : gdAHeight = 8 : gdADepth = 4
            gActiveCAD = Forms.frmInfants.CAD1
            gActiveCAD.ClearDrawing()
            Bonnet()
            Dim dicLabels As New Dictionary(Of String, Long)
            Dim lHandle As Long
            If gActiveCAD.First(lHandle) Then
                Do
                    If gActiveCAD.GetKind(lHandle) = CADObjectKind.CADTextKind Then dicLabels(gActiveCAD.GetTextString(lHandle)) = gActiveCAD.GetLayer(lHandle)
                Loop While gActiveCAD.Next(lHandle)
            End If
            Assert.Equal(104L, dicLabels("Pattern: Bonnet Back - Cut Two"))
            Assert.Equal(100L, dicLabels("Pattern: Bonnet - Cut 2"))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtText.PrintText = bPrintShown : gdAWidth = dWidthShown : gdAHeight = dHeightShown : gdADepth = dDepthShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The culotte cut of the tie-top jumpsuit with a front closure (UClosure 1) draws the button
    ''' extension on the culotte front: a box out from the centre front, from the waist (at Y 0
    ''' once the piece is placed) down to the mid hip.
    ''' </summary>
    <Fact>
    Public Sub TheJumpsuitCulotteFrontHasItsClosureExtension()
        Dim frm = StyleScreensTests.OpenScreen("frmJumpsuits")
        Try
            udtStyle.UClosure = 1
            Dim tvOptions = Forms.frmJumpsuits.tvStyleOptions
            tvOptions.SelectedNode = tvOptions.Nodes.Cast(Of TreeNode)().First(Function(n) CStr(n.Tag) = "CrotchCut").
                Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = "Culotte Cut")
            Assert.Equal(4, udtStyle.CrotchCut)
            Dim lstPieces = Entities(Forms.frmJumpsuits.CAD1)
            Dim entTop = lstPieces.Single(Function(e) e.Layer = 100 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso Math.Abs(e.Y1) < 0.0001 AndAlso
                Math.Abs(e.Y2) < 0.0001 AndAlso Math.Min(e.X1, e.X2) = 0)
            Assert.True(entTop.Length > 0)
            Assert.Contains(lstPieces, Function(e) e.Layer = 100 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 = entTop.Length AndAlso e.X2 = entTop.Length AndAlso
                Math.Abs(Math.Max(e.Y1, e.Y2)) < 0.0001 AndAlso e.Length > 1)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle.UClosure = 0
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' Show Overlay turns the sloper overlay on and redraws: the jumpsuit's pattern gets the sloper
    ''' (layers 195 to 199) over it; a second click takes it off. Activewear's item flips it too.
    ''' </summary>
    <Fact>
    Public Sub ShowOverlayDrawsTheSloperOverThePatternAndTakesItOff()
        udtGlobal.ShowSloper = False
        For Each sForm In {"frmJumpsuits", "frmActivewear"}
            Dim frm = StyleScreensTests.OpenScreen(sForm)
            Try
                Dim fiFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                Dim biSloper = CType(frm.GetType().GetProperty("tbSloper", fiFlags).GetValue(frm), BarItem)
                Dim cadPattern = CType(frm.GetType().GetProperty("CAD1", fiFlags).GetValue(frm), CADControl)
                Dim fnOverlay = Function() Entities(cadPattern).Where(Function(e) e.Layer >= 195 AndAlso e.Layer <= 199).Count()
                ClickBarItem(biSloper)
                Assert.True(udtGlobal.ShowSloper)
                Assert.True(sForm = "frmActivewear" OrElse fnOverlay() > 0)
                ClickBarItem(biSloper)
                Assert.False(udtGlobal.ShowSloper)
                Assert.Equal(0, fnOverlay())
                Assert.Equal("", TakeLoggedErrors())
            Finally
                udtGlobal.ShowSloper = False
                StyleScreensTests.CloseScreen(frm)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The fitted top with a tummy adjustment: the adjustment only tilts the lower front armhole about
    ''' its top, so that curve keeps about its plain length rather than looping up past its top.
    ''' </summary>
    <Fact>
    Public Sub ATummyAdjustmentOnlyTiltsTheLowerFrontArmhole()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtSettingShown = udtSetting
        Try
            Dim dPlain = gdFArmBot
            udtSetting.TummyAdj = 0.5
            UpdateStyleWomen()
            Assert.InRange(gdFArmBot, dPlain - 0.5, dPlain + 0.5)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtSetting = udtSettingShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The fitted top with the variable-depth back neckline (BNeckline 12): the back neck curve runs
    ''' from the centre back, the back neck depth below Cb, to the neck point.
    ''' </summary>
    <Fact>
    Public Sub TheVariableDepthBackNecklineRunsFromTheCentreBackToTheNeck()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle
        Try
            udtStyle.BNeckline = 12
            UpdateStyleWomen()
            Dim dCbNeck = udtMeas.Cb - udtSetting.BNeckDepth
            ' The back is moved aside once drawn, so the curve's ends are compared across it.
            Assert.Contains(Entities(Forms.frmTops.CAD1), Function(e) e.Layer = 104 AndAlso e.Kind = CADObjectKind.CADArcKind AndAlso Math.Abs(e.Y1 - dCbNeck) < 0.0001 AndAlso
                Math.Abs(e.Y3 - gdpBNeckPt.Y) < 0.0001 AndAlso Math.Abs(e.X3 - e.X1 - (gdpBNeckPt.X + gdBodyWidth)) < 0.0001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown
            UpdateStyleWomen()
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The shirt neckline facing, drawn as the men's shirt (T1101-M) draws it: each edge of the
    ''' front and back facing pieces is drawn once, none twice over.
    ''' </summary>
    <Fact>
    Public Sub TheShirtNecklineFacingDrawsEachEdgeOnce()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Try
            gActiveCAD = CADCollar
            CADCollar.ClearDrawing()
            ShirtNecklineFacings()
            Dim lstEdges = Entities(CADCollar).Where(Function(e) (e.Layer = 129 OrElse e.Layer = 139) AndAlso (e.Kind = CADObjectKind.CADLineKind OrElse e.Kind = CADObjectKind.CADArcKind)).ToList()
            Assert.NotEmpty(lstEdges)
            Assert.Equal(lstEdges.Count, lstEdges.Select(Function(e) String.Join(" ", New Double() {e.Kind, e.Layer, e.X1, e.Y1, e.X2, e.Y2, e.X3, e.Y3})).Distinct().Count())
            Assert.Equal("", TakeLoggedErrors())
        Finally
            gActiveCAD = CAD1
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The notched upper collar with a rounded notch (NotchShape 2): every curve of its outline ends
    ''' where a straight edge ends, so the rounded notch closes on the notch line.
    ''' </summary>
    <Fact>
    Public Sub TheRoundedNotchOfTheNotchedCollarClosesOnTheNotchLine()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            udtStyle.NotchShape = 2
            udtStyle.BClosure = 0
            udtSetting.SeamAll = 0
            gActiveCAD = CADCollar
            CADCollar.ClearDrawing()
            NotchedUpperCollar(0)
            Dim lstCollar = Entities(CADCollar).Where(Function(e) e.Layer = 116).ToList()
            Dim lstLines = lstCollar.Where(Function(e) e.Kind = CADObjectKind.CADLineKind).ToList()
            Dim fnOnLine = Function(dX As Double, dY As Double) lstLines.Any(Function(l) Math.Abs(l.X1 - dX) + Math.Abs(l.Y1 - dY) < 0.0001 OrElse Math.Abs(l.X2 - dX) + Math.Abs(l.Y2 - dY) < 0.0001)
            Dim lstArcs = lstCollar.Where(Function(e) e.Kind = CADObjectKind.CADArcKind).ToList()
            Assert.NotEmpty(lstArcs)
            Assert.All(lstArcs, Sub(a) Assert.True(fnOnLine(a.X1, a.Y1) AndAlso fnOnLine(a.X3, a.Y3), a.X1 & ", " & a.Y1 & " to " & a.X3 & ", " & a.Y3))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            gActiveCAD = CAD1
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The fitted top's front with no side bust dart (FDarts 0): its side seam from the underarm
    ''' down to the waist is drawn once, and in a straight fit (WaistFit 3) too, straight down.
    ''' </summary>
    <Fact>
    Public Sub TheFittedTopFrontWithoutABustDartDrawsItsSideSeamOnce()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            udtStyle.FDarts = 0
            udtSetting.SeamAll = 0
            For Each iFit In {1, 3}
                udtStyle.WaistFit = iFit
                UpdateStyleWomen()
                Dim lstSide = Entities(Forms.frmTops.CAD1).Where(Function(e) e.Layer = 100 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 < -5 AndAlso e.X2 < -5 AndAlso
                    Math.Min(Math.Abs(e.Y1), Math.Abs(e.Y2)) < 0.0001 AndAlso Math.Max(e.Y1, e.Y2) > 5).ToList()
                Assert.Equal(1, lstSide.Count)
                If iFit = 3 Then Assert.Equal(lstSide(0).X1, lstSide(0).X2, 6)
            Next
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The knife-pleated peplum with four pleats, which leaves one pleat between its ends: every
    ''' pleat line lies on the piece, between its centre edge and its far edge.
    ''' </summary>
    <Fact>
    Public Sub TheKnifePleatedPeplumKeepsItsPleatsOnThePiece()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting, dFWaistShown = gdFWaistLength, dBWaistShown = gdBWaistLength
        Try
            gdFWaistLength = 7 : gdBWaistLength = 7
            udtStyle.NumPleats = 4
            udtStyle.UClosure = 3
            udtSetting.PleatWidth = 1
            udtSetting.FinLength = 8
            udtSetting.RaiseWaist = 0
            udtSetting.SeamAll = 0
            gActiveCAD = CAD1
            CAD1.ClearDrawing()
            PeplumKnifePleatedSkirt()
            Dim lstPiece = Entities(CAD1).Where(Function(e) e.Layer = 108 AndAlso e.Kind = CADObjectKind.CADLineKind).ToList()
            Dim entEdge = lstPiece.Where(Function(e) e.Y1 = e.Y2).OrderByDescending(Function(e) e.Length).First()
            Dim dLeft = Math.Min(entEdge.X1, entEdge.X2), dRight = Math.Max(entEdge.X1, entEdge.X2)
            Assert.Equal(15, dRight - dLeft, 6)
            Assert.All(lstPiece, Sub(e) Assert.InRange(Math.Max(e.X1, e.X2), dLeft - 0.0001, dRight + 0.0001))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown : gdFWaistLength = dFWaistShown : gdBWaistLength = dBWaistShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The armscye princess jacket (J1101-W), drafted on the tops screen: the back's two ease marks
    ''' sit on its shoulder line, half an inch in from the neck and from the shoulder.
    ''' </summary>
    <Fact>
    Public Sub TheArmscyePrincessJacketBackMarksItsShoulderEaseOnTheShoulderLine()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting, iGarmentShown = giGarmentType
        Try
            giGarmentType = AppConst.gkiGarTypeWJacket
            udtStyle.StyleName = "J1101-W"
            udtSetting.SeamAll = 0
            UpdateStyleWomen()
            Dim lstBack = Entities(Forms.frmTops.CAD1).Where(Function(e) e.Layer = 104).ToList()
            Dim fnApart = Function(e As Entity, dX As Double, dY As Double) Math.Sqrt((e.X1 - dX) ^ 2 + (e.Y1 - dY) ^ 2)
            Assert.Contains(lstBack, Function(l) l.Kind = CADObjectKind.CADLineKind AndAlso lstBack.Where(Function(c) c.Kind = CADObjectKind.CADCircleKind AndAlso
                Math.Abs(Math.Min(fnApart(c, l.X1, l.Y1), fnApart(c, l.X2, l.Y2)) - 0.5) < 0.0001 AndAlso
                Math.Abs(fnApart(c, l.X1, l.Y1) + fnApart(c, l.X2, l.Y2) - l.Length) < 0.0001).Count() = 2)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown : giGarmentType = iGarmentShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The yoked dolman top (T1106-W) with a straight underarm (KimonoStyle 2): the back's underarm
    ''' runs straight from the wrist on the yoke, through the bust yoke point, to the underarm
    ''' point on the lower back.
    ''' </summary>
    <Fact>
    Public Sub TheYokedDolmanBackUnderarmRunsStraightThroughTheBustYokePoint()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            udtStyle.StyleName = "T1106-W"
            udtStyle.KimonoStyle = 2
            udtSetting.SeamAll = 0
            UpdateStyleWomen()
            ' The yoke is laid out 4 above the back; it is set back in place here.
            Dim lstLines = Entities(Forms.frmTops.CAD1).Where(Function(e) e.Kind = CADObjectKind.CADLineKind AndAlso Math.Abs(e.X1 - e.X2) > 1).
                Select(Function(e) If(e.Layer = 132, New Entity With {.Kind = e.Kind, .Layer = e.Layer, .X1 = e.X1, .Y1 = e.Y1 - 4, .X2 = e.X2, .Y2 = e.Y2 - 4, .Length = e.Length}, e)).ToList()
            Dim fnStraight = Function(a As Entity, b As Entity)
                                 For Each ptA In {({a.X1, a.Y1, a.X2, a.Y2}), ({a.X2, a.Y2, a.X1, a.Y1})}
                                     For Each ptB In {({b.X1, b.Y1, b.X2, b.Y2}), ({b.X2, b.Y2, b.X1, b.Y1})}
                                         If Math.Abs(ptA(0) - ptB(0)) < 0.0001 AndAlso Math.Abs(ptA(1) - ptB(1)) < 0.0001 AndAlso
                                             (ptA(2) - ptA(0)) * (ptB(2) - ptB(0)) + (ptA(3) - ptA(1)) * (ptB(3) - ptB(1)) < 0 AndAlso
                                             Math.Abs((ptA(2) - ptA(0)) * (ptB(3) - ptB(1)) - (ptA(3) - ptA(1)) * (ptB(2) - ptB(0))) < 0.0001 * a.Length * b.Length Then Return True
                                     Next
                                 Next
                                 Return False
                             End Function
            Assert.Contains(lstLines, Function(a) a.Layer = 132 AndAlso lstLines.Any(Function(b) b.Layer = 104 AndAlso fnStraight(a, b)))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The waist brief records as its back leg length the back leg arc it draws on the back
    ''' (layer 112).
    ''' </summary>
    <Fact>
    Public Sub TheWaistBriefRecordsItsBackLegArcAsTheBackLegLength()
        Dim frm = StyleScreensTests.OpenScreen("frmSwimwear")
        Try
            gActiveCAD = Forms.frmSwimwear.CAD1
            gActiveCAD.ClearDrawing()
            WaistHeightPanties()
            Assert.Contains(Entities(gActiveCAD), Function(e) e.Layer = 112 AndAlso e.Kind = CADObjectKind.CADArcKind AndAlso Math.Abs(e.Length - gdBLegLength) < 0.001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The darted slacks with no side seam and no back waist darts, with a waist other than the
    ''' elastic or plain one, draw the back waist and record its length as the front does.
    ''' </summary>
    <Fact>
    Public Sub TheNoSideseamDartedSlacksWithoutBackDartsRecordTheBackWaist()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("P1100-W")
        Dim udtStyleShown = udtStyle
        Try
            udtStyle.LWaist = 1
            udtStyle.NumFWaistDarts = 0
            udtStyle.NumBWaistDarts = 0
            gActiveCAD = Forms.frmPants.CAD1
            gActiveCAD.ClearDrawing()
            gdFWaistLength = 0
            gdBWaistLength = 0
            NoSideseamDartedSlacksFront()
            Assert.True(gdFWaistLength > 0)
            Assert.True(gdBWaistLength > 0)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown
            ClickBarItem(Forms.frmPants.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The princess-seam elastic pant front draws its side seam and inseam on the front pieces
    ''' (layers 108 and 109), none on the back's layers.
    ''' </summary>
    <Fact>
    Public Sub ThePrincessSeamElasticPantFrontDrawsItsLegSeamsOnTheFront()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("P1100-W")
        Try
            gActiveCAD = Forms.frmPants.CAD1
            gActiveCAD.ClearDrawing()
            PrincessSeamPantElasticFront()
            Assert.Equal({108L, 109L}, PieceLayers(gActiveCAD))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            ClickBarItem(Forms.frmPants.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The leg-of-mutton sleeve (sleeve style 18) keeps as its front cap length what it draws: the
    ''' crown arc from the raised cap top, the line on to Cap4 and the arc down to the underarm.
    ''' </summary>
    <Fact>
    Public Sub TheLegOMuttonSleeveFrontCapLengthIsTheDrawnFrontCap()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim iSleeveBefore = udtStyle.SleeveStyle
        Try
            udtStyle.SleeveStyle = 18
            UpdateStyle()
            Dim lstSleeve = Entities(Forms.frmTops.CADSleeve).Where(Function(e) e.Layer = 119).ToList()
            Dim dTop = lstSleeve.Where(Function(e) e.Kind = CADObjectKind.CADArcKind AndAlso e.X1 = 0).Max(Function(e) e.Y1)
            Dim entCrown = lstSleeve.Single(Function(e) e.Kind = CADObjectKind.CADArcKind AndAlso e.X1 = 0 AndAlso e.Y1 = dTop AndAlso e.X3 > 0)
            Dim entLine = lstSleeve.Single(Function(e) e.Kind = CADObjectKind.CADLineKind AndAlso e.X2 = entCrown.X3 AndAlso e.Y2 = entCrown.Y3)
            Dim entUnderarm = lstSleeve.Single(Function(e) e.Kind = CADObjectKind.CADArcKind AndAlso e.X1 = entLine.X1 AndAlso e.Y1 = entLine.Y1)
            Assert.Equal(entCrown.Length + entLine.Length + entUnderarm.Length, gdFCapLength, 6)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle.SleeveStyle = iSleeveBefore
            UpdateStyle()
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The three-piece curved sleeve (sleeve style 33) drawn right after a square-cap sleeve puts
    ''' its mid piece's cap notch where drawing it again puts it: from its own ease.
    ''' </summary>
    <Fact>
    Public Sub TheThreePieceSleeveCapNotchComesFromItsOwnEase()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim iSleeveBefore = udtStyle.SleeveStyle, iArmholeBefore = udtStyle.ArmholeType
        Dim fnNotch = Function() Entities(Forms.frmTops.CADSleeve).Where(Function(e) e.Layer = 120 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.X1 = e.X2 AndAlso
            Math.Abs(e.Length - 0.25) < 0.0001).OrderByDescending(Function(e) Math.Max(e.Y1, e.Y2)).First().X1
        Try
            udtStyle.ArmholeType = 3
            DrawSleeve()
            udtStyle.ArmholeType = iArmholeBefore
            udtStyle.SleeveStyle = 33
            DrawSleeve()
            Dim dFirst = fnNotch()
            DrawSleeve()
            Assert.Equal(fnNotch(), dFirst, 6)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle.SleeveStyle = iSleeveBefore : udtStyle.ArmholeType = iArmholeBefore
            UpdateStyle()
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The box jacket (J1105-W) with a centre back style other than on the fold (1) or inset (2): the
    ''' back is closed by a hemline, and the back hemline length is that line's length.
    ''' </summary>
    <Fact>
    Public Sub TheBoxJacketBackMeasuresTheHemlineItDraws()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting, iGarmentShown = giGarmentType
        Try
            giGarmentType = AppConst.gkiGarTypeWJacket
            udtStyle.StyleName = "J1105-W"
            udtStyle.CbBackStyle = 0
            udtSetting.SeamAll = 0
            UpdateStyleWomen()
            Assert.Contains(Entities(Forms.frmTops.CAD1), Function(e) e.Layer = 104 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso e.Y1 = e.Y2 AndAlso e.Length > 1 AndAlso
                Math.Abs(e.Length - (gdBHemline - gdBHemlineExt)) < 0.0001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown : giGarmentType = iGarmentShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

    ''' <summary>
    ''' The lining of the peplum without darts, unfitted (WaistFit 3) and drafted after the semi-fitted
    ''' one: the back's side seam runs straight down from its arm depth, as long as the front's.
    ''' </summary>
    <Fact>
    Public Sub TheUnfittedPeplumLiningBackSideRunsStraightDownAsLongAsTheFrontSide()
        EnterProgram()
        TakeLoggedErrors()
        OpenFromCatalog("T1100-W")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            udtStyle.FDarts = 0
            udtSetting.SeamAll = 0
            gActiveCAD = Forms.frmTops.CAD1
            For Each iFit In {2, 3}
                udtStyle.WaistFit = iFit
                gActiveCAD.ClearDrawing()
                LiningPeplumNoDartsFront()
            Next
            Assert.Contains(Entities(gActiveCAD), Function(e) e.Layer = 139 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso Math.Abs(e.X1 - e.X2) < 0.000001 AndAlso
                Math.Abs(e.Length - gdFSideseamLength) < 0.0001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            ClickBarItem(Forms.frmTops.tbHome)
            CloseScreens()
        End Try
    End Sub

End Class
