Imports cyneRia
Imports CADEngine.NET

''' <summary>The skirt as drafted from the sample chart.</summary>
Public Class SkirtTests

    ''' <summary>The length of the lines of a layer that lie on the line y = dY.</summary>
    Private Shared Function SeamAt(cad As CADControl, lLayer As Long, dY As Double) As Double
        Dim lHandle As Long, x1, y1, x2, y2 As Double
        Dim bMore = cad.First(lHandle)
        While bMore
            If cad.GetKind(lHandle) = CADObjectKind.CADLineKind AndAlso cad.GetLayer(lHandle) = lLayer AndAlso cad.GetPoint(lHandle, 0, x1, y1) AndAlso
               cad.GetPoint(lHandle, 1, x2, y2) AndAlso Math.Abs(y1 - dY) < 0.0001 AndAlso Math.Abs(y2 - dY) < 0.0001 Then
                SeamAt += Math.Abs(x2 - x1)
            End If
            bMore = cad.Next(lHandle)
        End While
    End Function

    ''' <summary>
    ''' The waist seam of the skirt front and back (layers 108 and 112), the darts taken out,
    ''' measures half the chart's waist plus the waist ease picked on the screen, with one to three
    ''' front darts picked in the style tree.
    ''' </summary>
    <Theory>
    <InlineData(1)>
    <InlineData(2)>
    <InlineData(3)>
    Public Sub DraftedWaistSeamMeasuresTheChartWaistAndEase(iFrontDarts As Integer)
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Try
            Forms.frmSkirts.cmbWaistEase.SelectedIndex = Forms.frmSkirts.cmbWaistEase.Properties.Items.Count - 1
            Forms.frmSkirts.tvStyleOptions.SelectedNode = Forms.frmSkirts.tvStyleOptions.Nodes(0).Nodes(iFrontDarts - 1)
            Assert.Equal(iFrontDarts, udtStyle.NumFWaistDarts)

            Dim cad = Forms.frmSkirts.CAD1
            Dim dFront = SeamAt(cad, 108, udtSetting.FinLength - udtSetting.CfDrop)
            Dim dBack = SeamAt(cad, 112, udtSetting.FinLength - udtSetting.CbDrop)
            Assert.Equal((udtMeas.WaistCir + udtSetting.WaistEase) / 2, dFront + dBack, 3)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The knit ten-gored skirt, drafted as its style does (front, then back), has one back: its
    ''' back layers hold what the back alone draws.
    ''' </summary>
    <Fact>
    Public Sub TheKnitTenGoredSkirtDraftsOneBack()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Try
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            KnitStraightTenGoredSkirtBack()
            Dim iBackAlone = DraftingTests.Entities(gActiveCAD).Where(Function(e) e.Layer >= 112 AndAlso e.Layer <= 114).Count()
            Assert.True(iBackAlone > 0)
            gActiveCAD.ClearDrawing()
            KnitStraightTenGoredSkirtFront()
            KnitStraightTenGoredSkirtBack()
            Assert.Equal(iBackAlone, DraftingTests.Entities(gActiveCAD).Where(Function(e) e.Layer >= 112 AndAlso e.Layer <= 114).Count())
            Assert.Equal("", TakeLoggedErrors())
        Finally
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The knit crossover front records, as the length its ruffles are cut to, the length of the
    ''' crossover arc it draws from the right side waist to the side hem.
    ''' </summary>
    <Fact>
    Public Sub TheKnitCrossoverFrontRecordsItsCrossoverArcAsTheRuffleLength()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Try
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            KnitCrossoverSkirtFront()
            Assert.Contains(DraftingTests.Entities(gActiveCAD), Function(e) e.Kind = CADObjectKind.CADArcKind AndAlso Math.Abs(e.Length - gdRuffleLength) < 0.001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The flared gored skirt (S1104-W) with an elastic back (LWaist 4) drafts the plain gored front,
    ''' as the straight gored skirt with an elastic back does: its front layers hold what that front
    ''' alone draws.
    ''' </summary>
    <Fact>
    Public Sub TheFlaredGoredSkirtWithAnElasticBackDraftsThePlainFront()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle
        Try
            gActiveCAD = Forms.frmSkirts.CAD1
            udtStyle.HemlineSweep = 2 : udtStyle.LWaist = 4 : udtStyle.NumGores = 1
            Dim fnFront = Function() String.Join(";", DraftingTests.Entities(Forms.frmSkirts.CAD1).Where(Function(e) e.Layer >= 108 AndAlso e.Layer <= 111).
                GroupBy(Function(e) e.Layer).OrderBy(Function(g) g.Key).Select(Function(g) g.Key & ":" & g.Count() & "/" & Math.Round(g.Sum(Function(e) e.Length), 3)))
            gActiveCAD.ClearDrawing()
            FlaredGoredSkirtFront()
            Dim sPlainFront = fnFront()
            udtStyle.StyleName = "S1104-W"
            DrawSkirt()
            Assert.Equal(sPlainFront, fnFront())
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The skirt sloper with a dropped front waist drafts the same each time it is drawn.
    ''' </summary>
    <Fact>
    Public Sub TheSkirtSloperWithADroppedWaistDraftsTheSameEachTime()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim dCfDrop = udtShell.CfDrop, dLowWaist = udtShell.LowWaist
        Try
            udtShell.CfDrop = 1
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            SkirtSloperFront()
            Dim sFirst = StyleScreensTests.Drawing(gActiveCAD)
            gActiveCAD.ClearDrawing()
            SkirtSloperFront()
            Assert.Equal(sFirst, StyleScreensTests.Drawing(gActiveCAD))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtShell.CfDrop = dCfDrop : udtShell.LowWaist = dLowWaist
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The PMV circle skirt with a raised waist, a finished length of 22 raised by 0.5, runs its
    ''' side edges the whole 22.5 from the waist arc to the hem arc.
    ''' </summary>
    <Fact>
    Public Sub ThePMVCircleSkirtKeepsAFractionalRaisedLength()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            udtStyle.ULength = 3
            udtSetting.FinLength = 22
            udtSetting.RaiseWaist = 0.5
            PMVCircleSkirt()
            Assert.Contains(DraftingTests.Entities(gActiveCAD), Function(e) e.Layer = 108 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso
                Math.Abs(e.Y1 - e.Y2) < 0.0001 AndAlso Math.Abs(e.Length - 22.5) < 0.0001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The elastic inset pleat skirt, drafted front then back, keeps the front waist length and
    ''' records the back's own waist line as the back waist length.
    ''' </summary>
    <Fact>
    Public Sub TheElasticInsetPleatBackRecordsTheBackWaistLength()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Try
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            ElasticInsetPleatsSkirtSideFront()
            Dim dFront = gdFWaistLength
            gdBWaistLength = 0
            ElasticInsetPleatsSkirtSideBack()
            Assert.Equal(dFront, gdFWaistLength, 6)
            Assert.True(gdBWaistLength > 0)
            Assert.Contains(DraftingTests.Entities(gActiveCAD), Function(e) e.Layer = 112 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso Math.Abs(e.Length - gdBWaistLength) < 0.0001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The flared ten-gored elastic back, flared from between its dart length and the hip, draws
    ''' each of its lines once.
    ''' </summary>
    <Fact>
    Public Sub TheFlaredTenGoredElasticBackDrawsEachLineOnce()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim dFlareDepth = udtSetting.FlareDepth
        Try
            Assert.True(udtSetting.LBDartLength < udtSetting.HipDepth)
            udtSetting.FlareDepth = (udtSetting.LBDartLength + udtSetting.HipDepth) / 2
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            FlaredTenGoredElasticSkirtBack()
            Dim lstLines = DraftingTests.Entities(gActiveCAD).Where(Function(e) e.Kind = CADObjectKind.CADLineKind).
                Select(Function(e) String.Format("{0}:{1:F4},{2:F4},{3:F4},{4:F4}", e.Layer, e.X1, e.Y1, e.X2, e.Y2)).ToList()
            Assert.Equal(lstLines.Count, lstLines.Distinct().Count())
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtSetting.FlareDepth = dFlareDepth
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The knit flared gored skirt (one gore set), drafted again after its hem flare changes,
    ''' records as its front and back hem lengths the centre and side hem lines each draws (taken
    ''' as shallow arcs) and its hem extension.
    ''' </summary>
    <Fact>
    Public Sub TheKnitFlaredGoredSkirtRecordsItsWholeHem()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            udtStyle.NumGores = 1
            udtSetting.SeamAll = 0
            udtSetting.FlareDepth = 0
            gActiveCAD = Forms.frmSkirts.CAD1
            For Each dHemFlare In {2.0, 4.0}
                udtSetting.HemFlare = dHemFlare
                gActiveCAD.ClearDrawing()
                KnitFlaredGoredSkirtFront()
                KnitFlaredGoredSkirtBack()
            Next
            Dim lstEntities = DraftingTests.Entities(gActiveCAD)
            Dim fnHem = Function(lLayer As Long) lstEntities.Where(Function(e) e.Layer = lLayer AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso
                Math.Abs(e.X2 - e.X1) > Math.Abs(e.Y2 - e.Y1)).OrderBy(Function(e) Math.Max(e.Y1, e.Y2)).First().Length
            Assert.InRange(gdFHemline - gdFHemlineExt - fnHem(108) - fnHem(109), 0, 0.1)
            Assert.InRange(gdBHemline - gdBHemlineExt - fnHem(112) - fnHem(113), 0, 0.1)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The flared ten-gored skirt as the dress skirt drafts it (waist fit 2, gored, flared, two gore
    ''' sets), after the flared skirt has placed the side waists, with seams off, a hem flare of 2
    ''' and the back hem extension 3 longer than the front's. It returns the layers GetLayer gives
    ''' the patterns asked for.
    ''' </summary>
    Private Shared Function DraftFlaredTenGoredSkirt(dFlareDepth As Double, ParamArray iPatterns As Integer()) As List(Of Long)
        udtStyle.HemlineSweep = 2
        udtSetting.SeamAll = 0
        udtSetting.FlareDepth = dFlareDepth
        udtSetting.HemFlare = 2
        udtSetting.CbExtension = udtSetting.CfExtension + 3
        gActiveCAD = Forms.frmSkirts.CAD1
        WaistLengthSkirtFlared()
        gActiveCAD.ClearDrawing()
        WaistLengthSkirtFlaredTenGoredFront()
        Dim lstLayers As New List(Of Long), iLayer As Integer, colLayer As Drawing.Color
        For Each iPattern In iPatterns
            GetLayer(iLayer, colLayer, iPattern)
            lstLayers.Add(iLayer)
        Next
        Return lstLayers
    End Function

    ''' <summary>
    ''' The flared ten-gored front with a flare depth: the center front panel's edges drop the flare
    ''' depth straight down from the two ends of the panel's own waist line.
    ''' </summary>
    <Fact>
    Public Sub TheFlaredTenGoredFrontPanelDropsItsFlareDepthFromItsOwnWaist()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            Dim lPanel = DraftFlaredTenGoredSkirt(4, 7)(0)
            Dim lstLines = DraftingTests.Entities(gActiveCAD).Where(Function(e) e.Layer = lPanel AndAlso e.Kind = CADObjectKind.CADLineKind).ToList()
            Dim entWaist = lstLines.Single(Function(e) Math.Abs(e.Y1 - udtSetting.FinLength) < 0.0001 AndAlso Math.Abs(e.Y2 - udtSetting.FinLength) < 0.0001)
            Dim lstDrops = lstLines.Where(Function(e) Math.Abs(e.X1 - e.X2) < 0.0001).ToList()
            Assert.Equal(2, lstDrops.Count)
            Assert.All(lstDrops, Sub(e) Assert.True(Math.Abs(e.X1 - entWaist.X1) < 0.0001 OrElse Math.Abs(e.X1 - entWaist.X2) < 0.0001))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The flared ten-gored back with a back hem extension other than the front's: each gore edge
    ''' of the side back and side panel runs from the waist to the back hem, and the back records as
    ''' its hem length the three back hem arcs it draws and the back hem extension.
    ''' </summary>
    <Fact>
    Public Sub TheFlaredTenGoredBackReachesAndRecordsItsWholeHem()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            Dim lstBack = DraftFlaredTenGoredSkirt(0, 2, 8, 6)
            Dim lstEntities = DraftingTests.Entities(gActiveCAD)
            Dim lstEdges = lstEntities.Where(Function(e) e.Layer <> lstBack(0) AndAlso lstBack.Contains(e.Layer) AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso
                Math.Abs(e.Y1 - e.Y2) > 0.0001).ToList()
            Assert.Equal(4, lstEdges.Count)
            Assert.All(lstEdges, Sub(e) Assert.Equal(udtSetting.FinLength + udtSetting.CbExtension, e.Length, 4))
            Dim dArcs = lstEntities.Where(Function(e) lstBack.Contains(e.Layer) AndAlso e.Kind = CADObjectKind.CADArcKind).Sum(Function(e) e.Length)
            Assert.Equal(dArcs + gdBHemlineExt, gdBHemline, 4)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The straight darted skirt, and the straight waist-length skirt, with a cut-on train: the
    ''' back's flare line drops straight down the centre back for the flare depth, then turns
    ''' toward the train's end.
    ''' </summary>
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub TheStraightCutOnTrainBackDropsTheFlareDepthBeforeItTurns(bWaistLength As Boolean)
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle, udtTextShown = udtStyleText, udtSettingShown = udtSetting
        Try
            udtStyleText.TrainStyle = "Cut On"
            udtSetting.TrainLength = 20
            udtSetting.FlareDepth = 7
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            If bWaistLength Then WaistLengthSkirtStraight() Else StraightDartedSkirtBack()
            ' A vertical line the flare depth long, and from its lower end a line at 45 degrees.
            Dim lstLines = DraftingTests.Entities(gActiveCAD).Where(Function(e) e.Layer = 112 AndAlso e.Kind = CADObjectKind.CADLineKind).ToList()
            Assert.Contains(lstLines, Function(v) Math.Abs(v.X1 - v.X2) < 0.0001 AndAlso Math.Abs(v.Length - 7) < 0.0001 AndAlso
                lstLines.Any(Function(l) Math.Abs(l.X1 - v.X1) < 0.0001 AndAlso Math.Abs(l.Y1 - Math.Min(v.Y1, v.Y2)) < 0.0001 AndAlso
                    l.Length > 1 AndAlso Math.Abs(Math.Abs(l.X2 - l.X1) - Math.Abs(l.Y2 - l.Y1)) < 0.0001))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtStyleText = udtTextShown : udtSetting = udtSettingShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The ten-gored backs on a straight back waist, flared and straight: the panel seam between
    ''' the side back and the side panel stands midway between the first gore seam and the side,
    ''' so the two pieces take equal parts of the waist, as on the front.
    ''' </summary>
    <Fact>
    Public Sub TheTenGoredBacksSplitTheSideWaistEvenly()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            udtStyle.BWaistStyle = 1
            Dim lstBack = DraftFlaredTenGoredSkirt(0, 8, 6)
            Assert.Equal(SeamAt(gActiveCAD, lstBack(0), udtSetting.FinLength), SeamAt(gActiveCAD, lstBack(1), udtSetting.FinLength), 4)
            gActiveCAD.ClearDrawing()
            WaistLengthSkirtTenGoredFront()
            Assert.Equal(SeamAt(gActiveCAD, lstBack(0), udtSetting.FinLength), SeamAt(gActiveCAD, lstBack(1), udtSetting.FinLength), 4)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The waist-length princess skirt with its cut-on train: the back piece keeps its panel seam
    ''' from the waist down to the center hem, as the side back does.
    ''' </summary>
    <Fact>
    Public Sub TheWaistLengthPrincessBackWithACutOnTrainKeepsItsPanelSeam()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Try
            udtStyle.TrainStyle = 1
            udtSetting.TrainLength = 20
            udtSetting.SeamAll = 0
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            WaistLengthSkirtPrincessFront()
            ' The back piece is moved 15 to the left.
            Dim dSeamX = -(gdBodyWidth - udtSetting.BTorsoDartPosition) - 15
            Assert.Contains(DraftingTests.Entities(gActiveCAD), Function(e) e.Layer = 112 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso
                Math.Abs(e.X1 - dSeamX) < 0.0001 AndAlso Math.Abs(e.X2 - dSeamX) < 0.0001 AndAlso
                Math.Abs(e.Length - udtSetting.FinLength - udtSetting.CbExtension) < 0.0001)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The straight waist-length skirt for a seated figure draws its crotch tuck on the front,
    ''' along the hip line from center front.
    ''' </summary>
    <Fact>
    Public Sub TheStraightWaistLengthSkirtTucksTheFrontForASeatedFigure()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtMeasShown = udtMeas
        Try
            udtMeas.SeatedFigure = True
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            WaistLengthSkirtStraight()
            Dim dHip = udtSetting.FinLength - udtSetting.HipDepth
            Assert.Contains(DraftingTests.Entities(gActiveCAD), Function(e) e.Layer = 108 AndAlso e.Kind = CADObjectKind.CADLineKind AndAlso
                Math.Abs(e.Y1 - dHip) < 0.0001 AndAlso Math.Abs(e.Y2 - dHip) < 0.0001 AndAlso (Math.Abs(e.X1) < 0.0001 OrElse Math.Abs(e.X2) < 0.0001))
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtMeas = udtMeasShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

    ''' <summary>
    ''' The empire princess front with a dropped front waist keeps its two dart edges apart: the
    ''' side front's edge stands straight up from the left dart, not slanted over to the right one.
    ''' </summary>
    <Fact>
    Public Sub TheEmpirePrincessFrontWithADroppedWaistKeepsItsLeftDartEdge()
        Dim frm = StyleScreensTests.OpenScreen("frmSkirts")
        Dim udtStyleShown = udtStyle, udtSettingShown = udtSetting
        Dim dpRightShown = gdpEmpireFRDart, dpLeftShown = gdpEmpireFLDart, dpSideShown = gdpEmpireFSideWaist
        Try
            udtStyle.FWaistStyle = 2
            udtSetting.CfWaistDepth = 1
            udtSetting.RaiseWaist = 3
            gdpEmpireFRDart.X = -3
            gdpEmpireFLDart.X = -4.5
            gdpEmpireFSideWaist.X = -8
            gdpEmpireFSideWaist.Y = udtSetting.RaiseWaist
            gActiveCAD = Forms.frmSkirts.CAD1
            gActiveCAD.ClearDrawing()
            EmpirePrincessFront(New Point2d, 108, colLFront, 109, colLSFront)
            Dim lstSide = DraftingTests.Entities(gActiveCAD).Where(Function(e) e.Layer = 109 AndAlso e.Kind = CADObjectKind.CADLineKind).ToList()
            Assert.Contains(lstSide, Function(e) Math.Abs(e.X1 + 4.5) < 0.0001 AndAlso Math.Abs(e.X2 + 4.5) < 0.0001 AndAlso e.Length > 0.5)
            Assert.Equal("", TakeLoggedErrors())
        Finally
            udtStyle = udtStyleShown : udtSetting = udtSettingShown
            gdpEmpireFRDart = dpRightShown : gdpEmpireFLDart = dpLeftShown : gdpEmpireFSideWaist = dpSideShown
            StyleScreensTests.CloseScreen(frm)
        End Try
    End Sub

End Class
