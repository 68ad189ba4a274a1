' Draws the facing pieces for a family of sheath bodice styles onto the active CAD drawing, and
' for the strapless styles the lining pieces too. Each front routine gets the chest, waist and hip
' splits, the bust dart and the neckline geometry from shared helpers. It then selects a layer,
' outlines its piece with AddLineBP and AddArcBP, and adds seam allowances for that layer; most
' front routines then call the matching back routine. Each back routine repeats this for the back
' and moves its pieces with SeparatePieces. All routines read and overwrite the module's private
' fields, so values a front routine leaves behind are still there when its back routine runs.
' Center front is at x = 0, center back at x = -gdBodyWidth, the waist at y = 0, and points above
' the waist have positive y.
Option Strict OFF
Option Explicit ON


Module modNecklineFacingsSheaths
    ''' <summary>
    ''' Module-wide scratch geometry shared by every routine here. Nothing resets it between calls,
    ''' so a routine sees whatever the previous routine left in any field it has not yet written.
    ''' Many fields are overwritten several times within one routine, so a field's meaning depends
    ''' on where in the routine it is read.
    ''' </summary>
    Private FLDartPoint As Point2d, dFacingWidth As Double
    Private SideFrontFinLength As Double, SideBackFinLength As Double
    Private ContourDist As Double
    Private RDartPt As Point2d, LDartPt As Point2d
    Private WaistRightDart As Point2d, WaistLeftDart As Point2d
    Private FWDart As Double, MidShlth As Point2d
    Private TopNt As Point2d, BotNt As Point2d, BLDartPoint As Point2d
    Private XOffset As Double, FSideLength As Double
    Private CfNeckPt As Point2d, CenterContourAngle As Double
    Private TopLDart As Point2d, TopRDart As Point2d, TopBod As Point2d
    Private RContour As Point2d, LContour As Point2d
    Private BLContour As Point2d, BRContour As Point2d, CTContour As Point2d, CBContour As Point2d
    Private BArmDepth As Point2d, BUDartPoint As Point2d
    Private ArmscyeTop As Point2d, ArmscyeBottom As Point2d, ShoulderLeft As Point2d, ShoulderRight As Point2d
    Private NeckPt As Point2d, ShoulderPt As Point2d, UArmMid As Point2d, LArmMid As Point2d
    Private SideDartCenter As Point2d, SideDartPt As Point2d, SideDartAngle As Double
    Private BackFinLength As Double, BWDart As Double
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are throwaway endpoints rebuilt just before each drawing call, and their
    ''' values carry nothing from one drawing step to the next. The exception is where
    ''' SeparatePieces is given dpP0 and its X is then copied into gdBackXOffset.
    ''' </summary>
    Private FSideWaist As Point2d, BSideWaist As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private FChest As Double, BChest As Double, Depth As Double, FWaist As Double
    Private FUDartPoint As Point2d
    ''' <summary>
    ''' P0, P1, P2 and Int1 hold intermediate construction points such as midpoints, rotated points
    ''' and line intersections. LegLength holds the distance from the bust point that each LinePt
    ''' rotation is given.
    ''' </summary>
    Private LegLength As Double, Int1 As Point2d, P0 As Point2d, P1 As Point2d, P2 As Point2d
    Private FrontFinLength As Double, FHip As Double, BHip As Double, FArmDepth As Point2d
    ''' <summary>
    ''' BustAdj comes from BustCupAdjustment and is applied doubled to heights near the bust, so 1/4
    ''' raises the arm depth by 1/2. Most routines zero it before the Misses check because the field
    ''' keeps its last value.
    ''' </summary>
    Private BustAdj As Double, BWaist As Double, HemAllowance As Double, FExtension As Double, BExtension As Double
    Private SideTop As Point2d, SideBottom As Point2d

    ''' <summary>
    ''' Draws the criss-cross front facing as one band. It has a neck-to-shoulder edge on the first
    ''' side, then an outer and an inner arc reaching to the opposite side seam. The neck, shoulder
    ''' and arm-depth points are first turned about the bust point by SideDartAngle. The opposite
    ''' side's points are then mirrored across x = 0 and turned by twice that angle. No back facing
    ''' is drawn here.
    ''' </summary>
    Friend Sub SheathCrissCrossFacingFront()
        Try
            ' The layer and color are selected before any drawing, because the AddLineBP and
            ' AddArcBP calls below take no layer argument. Layer 129 is also the one later handed
            ' to DrawText and AddSeams for this piece.
            gActiveCAD.SetLayer(ItemType.Text, 129)
            gActiveCAD.SetColor(ItemType.Text, colFacingFront)

            ' giFBodySide is a global side flag. It is 0 while the first side's points are
            ' computed and is set to 1 further down, before the opposite side is mirrored.
            giFBodySide = 0
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustAdj = 0
            ' Only the Misses body type gets a cup adjustment. For other body types BustAdj stays
            ' 0, so every "BustAdj * 2" term below adds nothing.
            If udtGlobal.BodyType = BodyTypes.Misses Then
                BustCupAdjustment(BustAdj)
            End If

            ' To get the correct front and back Chest, Waist, and Hip lengths.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Depth is two thirds of the center front length, e.g. Cf 15 gives 10. Several
            ' routines here place the arm depth at this height above the waist.
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate Side Bust Dart leg.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' SideDartAngle is the angle at the bust point between the two side dart legs. The
            ' LinePt calls below turn points about FUDartPoint by this angle, each at its own
            ' distance from it.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' The arm depth is raised by twice the bust adjustment, e.g. BustAdj 1/4 lifts it by
            ' 1/2.
            FArmDepth.Y += (BustAdj * 2)
            ' With WaistFit 3, the side waist takes the lower side dart leg's X instead of the X
            ' that CalcSheathSideBustDart returned.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = SideBottom.X
            End If

            GetExtensions(FExtension, BExtension)

            ' Front Neckline Point.
            ' Assume there's only one shoulder dart.

            CalcNeckline()
            ' CalcNeckline runs before CalcNeckShoulderPoints, and both run before gdpFNeckPt and
            ' gdpFShldPt are copied just below. The bust adjustment is passed so that those points
            ' include it.
            CalcNeckShoulderPoints(BustAdj)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' When a shoulder length is set, the shoulder point is first raised 1/4. Locate is
            ' then given the negative ShoulderLength from the shoulder toward the neck, and that
            ' call sets where the shoulder end lands.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 1 / 4
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth, a global, records the neck-to-shoulder length before the points are turned
            ' by the dart angle.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' FArmDepth, ShoulderPt and NeckPt are each replaced by the LinePt result at their own
            ' distance from the bust point and at SideDartAngle. LegLength is recomputed before
            ' every call because the three distances differ.
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, NeckPt)
            LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

            ' ShoulderRight is FacingWidth from NeckPt toward ShoulderPt, so the facing's shoulder
            ' edge spans one facing width. It is also the start of the inner arc drawn later.
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
            AddLineBP(NeckPt, ShoulderRight)

            ' Here the routine switches to the opposite side. Negating X mirrors the arm depth,
            ' side waist and bust point across center front, e.g. an arm depth at x = -8 moves to
            ' x = 8. NeckPt and ShoulderRight are not mirrored, so the band runs from the first
            ' side's neck to the opposite side seam.
            giFBodySide = 1
            FArmDepth.X = FArmDepth.X * -1
            FSideWaist.X = FSideWaist.X * -1
            FUDartPoint.X = FUDartPoint.X * -1
            ' P0 is the midpoint of the mirrored side seam. Both P0 and the arm depth are turned
            ' by twice SideDartAngle about the mirrored bust point, and P0's result goes into P1.
            LocateMid(FArmDepth, FSideWaist, P0)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)

            LegLength = LINELENGTH(FUDartPoint, P0)
            LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)

            ' The arm depth is moved 1 from its turned position toward P1, and this becomes the
            ' outer end of the band on the side seam.
            Locate(P1, FArmDepth, 1, FArmDepth)
            ' The arc's control point sits 1/4 to the left of the end point at the same height.
            dpP0.X = FArmDepth.X - 1 / 4
            dpP0.Y = FArmDepth.Y
            AddArcBP(NeckPt, dpP0, FArmDepth)

            ' P1 is reused for the band's inner end, FacingWidth from the outer end toward the old
            ' P1. The straight segment between the two ends closes the band at the side.
            Locate(FArmDepth, P1, udtSetting.FacingWidth, P1)
            AddLineBP(FArmDepth, P1)

            dpP0.X = P1.X - 1 / 4
            dpP0.Y = P1.Y
            ' The inner arc from ShoulderRight to P1 is the band's other long edge, with the same
            ' 1/4 control offset as the outer arc.
            AddArcBP(ShoulderRight, dpP0, P1)

            ' The label is placed 1 to the right of ShoulderRight, at the same height.
            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = ShoulderRight.Y
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            ' Seam allowances are added only when SeamAll is positive and giGarmentType is not 5.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If
        Catch ex As Exception
            ' Any exception is reported through GeneralError with this method's name and is not
            ' rethrown, so segments drawn before the failure stay in the drawing.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the criss-cross front facing for the variant without a dart rotation here. The neck,
    ''' shoulder and arm points go through CalcUpperFrontDarts, and the band's side end is placed
    ''' halfway up the mirrored side seam. No back facing is drawn.
    ''' </summary>
    Friend Sub SheathCrissCrossNoDartsFacingFront()
        Try
            gActiveCAD.SetLayer(ItemType.Text, 129)
            gActiveCAD.SetColor(ItemType.Text, colFacingFront)

            giFBodySide = 0
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustAdj = 0
            If udtGlobal.BodyType = BodyTypes.Misses Then
                BustCupAdjustment(BustAdj)
            End If

            ' To get the correct front and back Chest, Waist, and Hip lengths.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate Side Bust Dart leg.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            ' Here WaistFit 3 puts the side waist under the arm depth's X. The same test is
            ' repeated after CalcUpperFrontDarts, which is handed FArmDepth, so the side waist
            ' matches FArmDepth as it stands just before mirroring.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            GetExtensions(FExtension, BExtension)

            ' Front Neckline Point.
            CalcNeckline()

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' UArmMid sits 1/8 to the right of and 3/4 below the shoulder. ArmscyeTop is
            ' FChestWidth to the left of UArmMid plus 1/4. Its height is halfway between Depth and
            ' Cf, shifted by chest level, arm drop and bust adjustment; e.g. Cf 15, Depth 10 and
            ' zero settings give 12.5.
            UArmMid.X = ShoulderPt.X + 1 / 8
            UArmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UArmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)

            ' Will handle only 1 neck, shoulder, arm dart.
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UArmMid, LArmMid, FArmDepth, SideDartAngle,
                                ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderRight)
            AddLineBP(NeckPt, ShoulderRight)

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            ' giFBodySide switches to 1 and the three points are mirrored across x = 0. Unlike the
            ' darted version, no rotation follows.
            giFBodySide = 1
            FArmDepth.X = FArmDepth.X * -1
            FSideWaist.X = FSideWaist.X * -1
            FUDartPoint.X = FUDartPoint.X * -1

            ' Draw the facing from the CrissCross neckline to the front skirt fin
            Locate(FSideWaist, FArmDepth, gdFSideseamLength / 2, FArmDepth)

            dpP0.X = FArmDepth.X - 1 / 4
            ' The control point is 1/4 to the left of and 1/20 above the outer end.
            dpP0.Y = FArmDepth.Y + 1 / 20
            AddArcBP(NeckPt, dpP0, FArmDepth)

            ' The inner end is FacingWidth from the outer end toward the side waist, so the band's
            ' side edge lies on the side seam line.
            Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, P1)
            AddLineBP(FArmDepth, P1)

            dpP0.X = P1.X - 1 / 4
            dpP0.Y = P1.Y
            AddArcBP(ShoulderRight, dpP0, P1)

            dpP0.X = ShoulderRight.X + 1
            ' The label is placed 1 to the right of and 1 below ShoulderRight.
            dpP0.Y = ShoulderRight.Y - 1
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sundress front facing. It has no exception handler, so errors reach the caller. It draws a V
    ''' or square neckline from center front to the arm depth and the side edge. It then draws
    ''' either a short bottom edge (half-lap or roll closures) or a FacingWidth-wide strip beside
    ''' center front down to the fin length. It draws the sundress back before labelling the front.
    ''' </summary>
    Friend Sub SundressSheathFacingFront()
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        If udtGlobal.BodyType = BodyTypes.Misses Then
            BustCupAdjustment(BustAdj)
        End If

        ' To get the correct front and back Chest, Waist, and Hip lengths.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf / 3 * 2

        ' FChest loses 1/2 before the arm depth is placed, e.g. 9 gives x = -8.5. The back routine
        ' called later runs GetChest again and overwrites FChest.
        FChest -= 1 / 2
        FArmDepth.X = FChest * -1
        FArmDepth.Y = Depth
        CfNeckPt.X = 0
        ' The center front neck point is 1 above the arm depth height.
        CfNeckPt.Y = Depth + 1

        ' Calculate Side Bust Dart leg.
        CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        ' Any neckline other than V or square is rewritten to V in udtStyle itself, so the change
        ' outlives this call for every later reader of the style.
        If udtStyle.FNeckline <> FrontNeck.VFNeck And udtStyle.FNeckline <> FrontNeck.SquareFNeck Then
            udtStyle.FNeckline = FrontNeck.VFNeck
        End If
        ' With a half-lap or roll closure, the facing ends FacingWidth below the arm depth (e.g.
        ' 10 - 2 = 8). Otherwise it runs to -FinLength, e.g. FinLength 3 puts the bottom at y =
        ' -3.
        Select Case udtStyle.UClosure
            Case Closure.HalfLapFLPCF, Closure.RollFg
                FrontFinLength = (FArmDepth.Y - udtSetting.FacingWidth)
            Case Else
                FrontFinLength = -udtSetting.FinLength
        End Select

        GetExtensions(FExtension, BExtension)
        ' DrawAlternateCenterFront is given layer 129 and the color itself. The layer and color
        ' are selected again afterwards so that the following segments use layer 129.
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, udtSetting.SeamAll, 129, colFacingFront)

        gActiveCAD.SetLayer(ItemType.Text, 129)
        gActiveCAD.SetColor(ItemType.Text, colFacingFront)
        Select Case udtStyle.FNeckline
            ' Square neck: a single arc from the center front neck point to the arm depth. Its
            ' control point is 1/4 from center front at neck height, and it ends at whatever
            ' FArmDepth CalcSheathSideBustDart left.
            Case FrontNeck.SquareFNeck
                dpP1.X = -1 / 4
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, FArmDepth)
            ' V neck: a straight line to a point 1 to the left of the bust point's X and 3 above
            ' Depth. A second line then runs down to the arm depth, which is first reset to
            ' (-FChest, Depth).
            Case FrontNeck.VFNeck
                dpP1.X = FUDartPoint.X - 1
                dpP1.Y = (Depth + 3)
                AddLineBP(CfNeckPt, dpP1)
                dpP1.X = FUDartPoint.X - 1
                dpP1.Y = (Depth + 3)
                FArmDepth.X = FChest * -1
                FArmDepth.Y = Depth
                AddLineBP(dpP1, FArmDepth)
        End Select

        ' Draw the SideFrontFacing To FrontFinLength
        FSideWaist.X = FArmDepth.X
        ' The side edge drops FacingWidth straight down from the arm depth.
        FSideWaist.Y = (FArmDepth.Y - udtSetting.FacingWidth)
        AddLineBP(FArmDepth, FSideWaist)
        Select Case udtStyle.UClosure
            ' Short closures close the piece with a horizontal line from the side edge's bottom to
            ' center front.
            Case Closure.HalfLapFLPCF, Closure.RollFg
                dpP1.X = 0
                dpP1.Y = FSideWaist.Y
                AddLineBP(FSideWaist, dpP1)
            ' Other closures draw three lines. The first is a vertical edge at x = -FacingWidth
            ' from the side edge's bottom down to the fin. The second joins the side edge's bottom
            ' to it, and the third is a bottom line at the fin from center front to it.
            Case Else
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = (FArmDepth.Y - udtSetting.FacingWidth)
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FSideWaist.Y
                AddLineBP(FSideWaist, dpP1)
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
        End Select
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If

        ' The back is drawn before the front label. It recomputes Depth to the same value, so the
        ' label still sits 1 below Depth.
        SundressSheathFacingBack()

        ' The label sits at a fixed x of -4.
        dpP0.X = -4
        dpP0.Y = Depth - 1
        gsPieceName = "Facing Front"
        DrawText(dpP0, 129)
    End Sub

    ''' <summary>
    ''' Back facing shared by the sundress and halter styles. It finds the back arm depth on the
    ''' side seam, draws center back through DrawAlternateCenterBack, then draws the top and side
    ''' edges. Next comes either a strip beside center back down to the fin (Zipper22CB) or a
    ''' horizontal bottom edge. Finally the piece is passed to SeparatePieces.
    ''' </summary>
    Friend Sub SundressSheathFacingBack()
        Dim CBTop As Point2d
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        Depth = udtMeas.Cf / 3 * 2
        ' dpP0 is the back chest point at arm-depth height, and dpP1 is the back hip less 3/4 at
        ' the waist, both measured from center back at -gdBodyWidth. For example, gdBodyWidth 20
        ' and BChest 9 put dpP0 at x = -11.5.
        dpP0.X = -(gdBodyWidth - (BChest - 1 / 2))
        dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - (BHip - 3 / 4))
        dpP1.Y = 0
        ' BArmDepth is gdFSideseamLength from the waist point toward the chest point, so the back
        ' side edge uses the same side seam length as the front.
        Locate(dpP1, dpP0, gdFSideseamLength, BArmDepth)
        ' CBTop is on center back at the arm-depth height.
        CBTop.X = -gdBodyWidth
        CBTop.Y = BArmDepth.Y
        ' Zipper22CB runs to the fin at -FinLength. Any other closure stops FacingWidth below the
        ' top, e.g. a top at 10 with width 2 gives 8.
        Select Case udtStyle.BClosure
            Case Closure.Zipper22CB
                BackFinLength = -udtSetting.FinLength
            Case Else
                BackFinLength = CBTop.Y - udtSetting.FacingWidth
        End Select

        HemAllowance = udtSetting.SeamAll

        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(CBTop, BackFinLength, HemAllowance, BExtension, 139, colFacingBack)

        gActiveCAD.SetLayer(ItemType.Text, 139)
        gActiveCAD.SetColor(ItemType.Text, colFacingBack)

        ' BSideWaist here is not at the waist. It is the bottom of the side edge, FacingWidth
        ' below the arm depth.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
        AddLineBP(BArmDepth, BSideWaist)
        ' Both cases draw the top edge from the arm depth to center back. Zipper22CB then adds a
        ' vertical edge FacingWidth in from center back, running from the side edge's bottom to
        ' the fin, plus a bottom line at the fin. Other closures draw one horizontal edge at
        ' CBTop.Y - FacingWidth from center back to the side.
        Select Case udtStyle.BClosure
            Case Closure.Zipper22CB
                dpP1.X = -gdBodyWidth
                dpP1.Y = BArmDepth.Y
                AddLineBP(BArmDepth, dpP1)
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)
                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP1.X = -gdBodyWidth
                dpP1.Y = BArmDepth.Y
                AddLineBP(BArmDepth, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBTop.Y - udtSetting.FacingWidth
                dpP1.X = BSideWaist.X
                dpP1.Y = CBTop.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
        End Select
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' Layer 139 is passed to SeparatePieces with an x offset of -FHip. gdBackXOffset then
        ' takes dpP0.X as it stands after that call.
        dpP0.X = (-FHip)
        dpP0.Y = 0
        SeparatePieces(139, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Halter front facing. DrawNecklineFront draws the neckline and center front. This routine
    ''' adds a 1.5-wide shoulder edge, an arc from the arm depth up to that edge, the side edge, and
    ''' a bottom edge or center front strip chosen by the closure. It then draws the sundress back.
    ''' </summary>
    Friend Sub HalterSheathFacingFront()
        Try
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustAdj = 0
            If udtGlobal.BodyType = BodyTypes.Misses Then
                BustCupAdjustment(BustAdj)
            End If
            ' To get the correct front and back Chest, Waist, and Hip lengths.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate Side Bust Dart leg.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            FArmDepth.Y += (BustAdj * 2)
            Depth = udtMeas.Cf / 3 * 2
            ' The arm depth is moved 1/2 toward the side waist and then 1/2 toward center front.
            ' The closure length below uses this moved height.
            Locate(FArmDepth, FSideWaist, (1 / 2), FArmDepth)
            FArmDepth.X += 1 / 2
            Select Case udtStyle.UClosure
                Case Closure.HalfLapFLPCF, Closure.RollFg
                    FrontFinLength = (FArmDepth.Y - udtSetting.FacingWidth)
                Case Else
                    FrontFinLength = -udtSetting.FinLength
            End Select

            ' DrawNecklineFront is given layer 129, its color and the front fin length. gdpFNeckPt
            ' and gdpFShldPt are read right after this call, so they must be current by then.
            DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 129, colFacingFront)
            gActiveCAD.SetLayer(ItemType.Text, 129)
            gActiveCAD.SetColor(ItemType.Text, colFacingFront)

            ' ShoulderPt is replaced below by the point 3/2 from the neck toward the shoulder.
            ' This gives a fixed-width shoulder edge that does not depend on FacingWidth.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Facing width at shoulder.
            Locate(NeckPt, ShoulderPt, (3 / 2), ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)

            ' The arc runs from the arm depth to the shortened shoulder end. Its control point is
            ' 1/4 toward center front and 1/10 above the arm depth.
            dpP1.X = FArmDepth.X + 1 / 4
            dpP1.Y = FArmDepth.Y + 1 / 10
            AddArcBP(FArmDepth, dpP1, ShoulderPt)

            ' Draw the SideFrontFacing To FrontFinLength
            P0.X = FArmDepth.X
            ' P0 is the bottom of the side edge, normally FacingWidth below the arm depth. When Cf
            ' - FNeckDepth is below that height, P0 drops by another half of FNeckDepth. Example:
            ' Cf 15, FNeckDepth 8, arm depth 10 and width 2 give 7 < 8, so P0.Y becomes 10 - 2 - 4
            ' = 4.
            P0.Y = FArmDepth.Y - udtSetting.FacingWidth
            If udtMeas.Cf - udtSetting.FNeckDepth < P0.Y Then
                P0.Y = FArmDepth.Y - udtSetting.FacingWidth - udtSetting.FNeckDepth / 2
            End If
            ' Half-lap and roll closures close with a horizontal line from P0 to center front.
            ' Other closures draw a strip at x = -FacingWidth from P0's height down to the fin, as
            ' on the sundress front.
            Select Case udtStyle.UClosure
                Case Closure.HalfLapFLPCF, Closure.RollFg
                    AddLineBP(FArmDepth, P0)
                    dpP1.X = 0
                    dpP1.Y = P0.Y
                    AddLineBP(P0, dpP1)
                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = P0.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = P0.Y
                    AddLineBP(P0, dpP1)
                    AddLineBP(FArmDepth, P0)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
            End Select
            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

            ' The label is placed 2 to the right of the shoulder end and 2 above Depth.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            ' The halter back is the sundress back. That routine recomputes FChest, FHip and
            ' Depth.
            SundressSheathFacingBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tie-top front facing. It draws a lowered center front neckline arc, a tie extension 2 wide
    ''' and 10 tall rising at the armscye top, the lower armhole, the side edge, and a bottom edge
    ''' or center front strip. Heights come from a Depth that is shortened first. It finishes by
    ''' drawing TieTopFacingBack.
    ''' </summary>
    Friend Sub TieTopFacingFront()
        Try
            Dim ShlPt As Point2d
            gActiveCAD.SetLayer(ItemType.Text, 129)
            gActiveCAD.SetColor(ItemType.Text, colFacingFront)

            ' To make sure there is a Front Fin Length
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            ' FrontFinLength from GetSkirtFinLength is replaced below by the closure choice. The
            ' other fin lengths and HemAllowance stay as that call returned them.
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            Depth = udtMeas.Cf / 3 * 2

            ' Depth shrinks by BackIncr - 3/8. With Cf 15 (Depth 10) and Cb 16, BackIncr = 10 + 1
            ' - 8 = 3, so Depth becomes 10 - 2.625 = 7.375.
            Dim BackIncr As Double = (Depth + 1 - udtMeas.Cb / 2)
            Depth = Depth - (BackIncr - 3 / 8)
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = 0
            ' The arm depth is placed Armdrop from the chest point toward the hip point, and is
            ' raised 1/2 further down.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' WaistFit 3 keeps the side waist under the arm depth. Otherwise the side waist is the
            ' front hip less 3/4.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 3 / 4)
            End If
            FSideWaist.Y = 0

            FArmDepth.Y += 1 / 2

            ' Front Neckline Point.
            ' Assume there's only one shoulder dart.

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShlPt.X = gdpFShldPt.X
            ShlPt.Y = gdpFShldPt.Y

            ArmscyeTop.X = ShlPt.X + 3 / 8 - udtSetting.FChestWidth
            ' ArmscyeTop is halfway between the shoulder and arm-depth heights, shifted by chest
            ' level minus arm drop; e.g. a shoulder at 16 and arm depth at 8 give 12. Its X is 3/8
            ' past the shoulder's X, less FChestWidth. LArmMid, 1/4 below it, is the control point
            ' for the armhole arc.
            ArmscyeTop.Y = ShlPt.Y - (ShlPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4


            ' Drop the ArmscyeTop and locate the CfNeckPt and ShlPt.
            CfNeckPt.X = 0
            ' The center front neck point is 2 below the armscye top, which sets the depth of this
            ' neckline.
            CfNeckPt.Y = ArmscyeTop.Y - 2
            ' Half-lap and roll closures end FacingWidth below the arm depth. Other closures run
            ' to -FinLength.
            Select Case udtStyle.UClosure
                Case Closure.HalfLapFLPCF, Closure.RollFg
                    FrontFinLength = (FArmDepth.Y - udtSetting.FacingWidth)
                Case Else
                    FrontFinLength = -udtSetting.FinLength
            End Select

            GetExtensions(FExtension, BExtension)
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, udtSetting.SeamAll, 129, colFacingFront)

            ' The neckline arc runs from center front to a point 2 to the right of the armscye top
            ' at the same height, with its control point 1/4 from center front.
            dpP1.X = -1 / 4
            dpP1.Y = CfNeckPt.Y
            dpP2.X = ArmscyeTop.X + 2
            dpP2.Y = ArmscyeTop.Y
            AddArcBP(CfNeckPt, dpP1, dpP2)

            ' The lower armhole arc runs from the armscye top through LArmMid to the arm depth.
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            ' The tie extension has vertical lines rising 10 from the neckline's end and from the
            ' armscye top, plus a line joining their tops. This gives a strip 2 wide whose open
            ' bottom is the gap between the neckline end and the armhole start.
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y

            dpP1.X = ArmscyeTop.X + 2
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(dpP0, dpP1)

            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(ArmscyeTop, dpP1)

            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y + 10
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10
            AddLineBP(dpP0, dpP1)

            ' Only a flared hem with WaistFit 3 gives a vertical side edge of length FacingWidth.
            ' Every other case moves FSideWaist to FacingWidth from the arm depth along the side
            ' line.
            Select Case udtStyle.HemlineSweep
                Case Sweep.FlaredFM
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
                    Else
                        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
                    End If
                Case Else
                    Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
            End Select
            AddLineBP(FArmDepth, FSideWaist)
            ' The bottom edge or center front strip is drawn as on the sundress front, starting at
            ' FSideWaist's height.
            Select Case udtStyle.UClosure
                Case Closure.HalfLapFLPCF, Closure.RollFg
                    dpP1.X = 0
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = FSideWaist.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
            End Select

            ' To label the front facing.
            dpP0.X = ShlPt.X + 2
            ' The label is placed 2 to the right of the shoulder at the shortened Depth.
            dpP0.Y = Depth
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)
            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

            TieTopFacingBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tie-top back facing, mirroring the front. It draws a center back neckline 2 below the
    ''' armscye top, a tie extension 2 toward center back, the lower armhole, the side edge, and a
    ''' bottom edge or center back strip. The piece is then given to SeparatePieces with offset (-4,
    ''' 0).
    ''' </summary>
    Friend Sub TieTopFacingBack()
        Dim CBFinLength As Double

        gActiveCAD.SetLayer(ItemType.Text, 139)
        gActiveCAD.SetColor(ItemType.Text, colFacingBack)
        giBBodySide = 0
        ' To make sure there is a Back Fin Length
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        ' GetSkirtFinLength fills the fin lengths. BackFinLength is replaced below by the closure
        ' choice, and HemAllowance is set to SeamAll.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        ' BArmDepth starts at the back chest width from center back at the Depth height.
        ' BSideWaist starts at the back hip less 3/4 on the waist.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        ' With WaistFit 3 and no front darts, the back arm depth takes the front arm depth's
        ' height from gdpFArmDepth. Otherwise CalcBackArmDepth works it out from the side seam
        ' length. Its X is reset on the next line in both cases, so only the height comes from
        ' this step.
        If udtStyle.WaistFit = 3 And udtStyle.FDarts = 0 Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        End If
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The side waist X sits under the arm depth for WaistFit 3, and at the hip less 3/4
        ' otherwise. Its Y returns to the waist.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        End If
        BSideWaist.Y = 0

        ' ArmscyeTop mirrors the front: BChestWidth from the back shoulder less 3/8, halfway
        ' between the shoulder and arm-depth heights plus BChestLevel. No arm drop is taken off
        ' here.
        ArmscyeTop.X = gdpBShldPt.X - 3 / 8 + udtSetting.BChestWidth
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        ' Drop the ArmscyeTop and locate the CBNeckPt.
        ' Assume there's only one shoulder dart.

        CBContour.X = -gdBodyWidth
        ' CBContour is the center back neck point, 2 below the armscye top.
        CBContour.Y = (ArmscyeTop.Y - 2)

        ' Zipper22CB sets both lengths to the fin at -FinLength. Otherwise BackFinLength is a
        ' distance, CBContour.Y - (BArmDepth.Y - FacingWidth), and CBFinLength turns it back into
        ' a height. Example: a neck at 11, arm depth 10 and width 2 give BackFinLength 3 and
        ' CBFinLength 8.
        Select Case udtStyle.BClosure
            Case Closure.Zipper22CB
                BackFinLength = -udtSetting.FinLength
                CBFinLength = BackFinLength
            Case Else
                BackFinLength = (CBContour.Y - (BArmDepth.Y - udtSetting.FacingWidth))
                CBFinLength = CBContour.Y - BackFinLength
        End Select
        HemAllowance = udtSetting.SeamAll

        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(CBContour, CBFinLength, HemAllowance, BExtension, 139, colFacingBack)
        gActiveCAD.SetLayer(ItemType.Text, 139)
        gActiveCAD.SetColor(ItemType.Text, colFacingBack)

        ' The neckline arc runs from center back to a point 2 toward center back from the armscye
        ' top. The armhole arc and a 10-tall tie strip between the two ends follow, as on the
        ' front.
        dpP1.X = -(gdBodyWidth - (1 / 4))
        dpP1.Y = CBContour.Y
        dpP2.X = ArmscyeTop.X - 2
        dpP2.Y = ArmscyeTop.Y
        AddArcBP(CBContour, dpP1, dpP2)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - 2
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(dpP0, dpP1)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(ArmscyeTop, dpP1)

        dpP0.X = ArmscyeTop.X - 2
        dpP0.Y = ArmscyeTop.Y + 10
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        AddLineBP(dpP0, dpP1)

        ' FittedSem moves the side waist FacingWidth along the side line, and StraightF drops it
        ' FacingWidth straight down. For CFNone and CFZipperOL its height is then forced to
        ' CBContour.Y - BackFinLength, which in the non-zipper case equals BArmDepth.Y -
        ' FacingWidth. Other WaistFit values leave it at the waist.
        Select Case udtStyle.WaistFit
            Case Fit.FittedSem
                Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
                If udtStyle.BClosure = Closure.CFNone Or udtStyle.BClosure = Closure.CFZipperOL Then
                    BSideWaist.Y = CBContour.Y - BackFinLength
                End If
            Case Fit.StraightF
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
                If udtStyle.BClosure = Closure.CFNone Or udtStyle.BClosure = Closure.CFZipperOL Then
                    BSideWaist.Y = CBContour.Y - BackFinLength
                End If
        End Select
        AddLineBP(BArmDepth, BSideWaist)

        ' Zipper22CB draws a strip FacingWidth in from center back, from the side edge's bottom to
        ' the fin. Otherwise a single horizontal edge runs from center back to the side edge's
        ' bottom.
        Select Case udtStyle.BClosure
            Case Closure.Zipper22CB
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)
                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y
                AddLineBP(dpP0, BSideWaist)
        End Select

        ' The label is placed 3 in from center back at the arm-depth height.
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y

        gsPieceName = "Facing Back"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        dpP0.X = -4
        dpP0.Y = 0
        SeparatePieces(139, dpP0)
    End Sub

    ''' <summary>
    ''' Off-shoulder front facing. FrontOffShoulderNeckline draws the neckline and center front, and
    ''' it is handed NeckPt and ShoulderPt, which this routine then uses for the top arc and upper
    ''' armhole. The lower armhole, side edge and closure bottom follow. When SeamAll is set, the
    ''' bottom includes hem seam lines. The back is drawn last.
    ''' </summary>
    Friend Sub SheathOffShoulderFacingFront()
        Try
            giFBodySide = 0
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustAdj = 0
            If udtGlobal.BodyType = BodyTypes.Misses Then
                BustCupAdjustment(BustAdj)
            End If
            ' To get the correct front and back Chest, Waist, and Hip lengths.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf / 3 * 2

            ' Calculate Side Bust Dart angle and side waist.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            FArmDepth.Y += (BustAdj * 2)
            Depth = udtMeas.Cf / 3 * 2

            Select Case udtStyle.UClosure
                Case Closure.HalfLapFLPCF, Closure.RollFg
                    FrontFinLength = (FArmDepth.Y - udtSetting.FacingWidth)
                Case Else
                    FrontFinLength = -udtSetting.FinLength
            End Select

            CalcNeckline()
            ' CalcNeckline and CalcNeckShoulderPoints run before FrontOffShoulderNeckline and
            ' before gdpFShldPt is read below.
            CalcNeckShoulderPoints(BustAdj)
            FrontOffShoulderNeckline(NeckPt, ShoulderPt, FrontFinLength, 129, colFacingFront)
            gActiveCAD.SetLayer(ItemType.Text, 129)
            gActiveCAD.SetColor(ItemType.Text, colFacingFront)

            ArmscyeTop.X = gdpFShldPt.X + 3 / 8 - udtSetting.FChestWidth
            ' ArmscyeTop uses the same formula as the dartless criss-cross front: 3/8 past the
            ' shoulder's X less FChestWidth, at a height halfway between Depth and Cf adjusted by
            ' chest level, arm drop and bust.
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)
            ' ArmscyeBottom equals ArmscyeTop, so the lower armhole starts where the upper armhole
            ' ends.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            ' UArmMid is 1/4 from the shoulder toward the armscye top, lowered 1/20. P2 is 1/4
            ' from the off-shoulder point toward the original shoulder point, raised 1/20, and it
            ' bows the top edge arc from NeckPt to ShoulderPt.
            Locate(ShoulderPt, ArmscyeTop, (1 / 4), UArmMid)
            UArmMid.Y = UArmMid.Y - 1 / 20
            LArmMid.X = FArmDepth.X + 1 / 4
            LArmMid.Y = FArmDepth.Y
            Locate(ShoulderPt, gdpFShldPt, (1 / 4), P2)
            P2.Y = P2.Y + 1 / 20
            AddArcBP(NeckPt, P2, ShoulderPt)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UArmMid, ArmscyeTop)

            ' Armhole curve of the front pattern.
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            ' The side edge runs FacingWidth from the arm depth along the side line.
            Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            Select Case udtStyle.UClosure
                Case Closure.HalfLapFLPCF, Closure.RollFg
                    dpP1.X = 0
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                ' Non-short closures draw the strip at x = -FacingWidth down to the fin. With
                ' SeamAll set, hem seam lines frame a band HemAllowance below the fin, from
                ' FExtension + SeamAll across to SeamAll beyond the strip. The hemline itself runs
                ' from FExtension to the strip.
                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = FSideWaist.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension
                        dpP1.Y = FrontFinLength
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = (FExtension + udtSetting.SeamAll)
                        dpP0.Y = (FrontFinLength - HemAllowance)
                        dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP1.Y = (FrontFinLength - HemAllowance)
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP0.Y = (FrontFinLength)
                        dpP1.X = -udtSetting.FacingWidth - udtSetting.SeamAll
                        dpP1.Y = (FrontFinLength - HemAllowance)
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                    dpP0.X = FExtension
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    DrawHemline(dpP0, dpP1)
            End Select

            ' The label is placed 3 to the right of the arm depth and 2 above the side edge's
            ' bottom.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FSideWaist.Y + 2
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)
            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

            SheathOffShoulderFacingBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Off-shoulder back facing. It finds the back arm depth from the side seam length and hands
    ''' the module's NeckPt and ShoulderPt to BackOffShoulderNeckline. It then draws the top arc,
    ''' the armhole, the side edge and the closure bottom, and moves the piece by -FHip.
    ''' </summary>
    Friend Sub SheathOffShoulderFacingBack()
        giBBodySide = 0

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        ' After CalcBackArmDepth, both X values and BSideWaist are reset, and ArmscyeTop is
        ' reassigned below. Only BArmDepth's height is kept from this call.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0

        Select Case udtStyle.BClosure
            Case Closure.Zipper22CB
                BackFinLength = -udtSetting.FinLength
            Case Else
                ' Closures other than Zipper22CB end FacingWidth below the back arm depth.
                BackFinLength = (BArmDepth.Y - udtSetting.FacingWidth)
        End Select
        HemAllowance = udtSetting.SeamAll

        BackOffShoulderNeckline(NeckPt, ShoulderPt, BackFinLength, 139, colFacingBack)
        gActiveCAD.SetLayer(ItemType.Text, 139)
        gActiveCAD.SetColor(ItemType.Text, colFacingBack)

        ' UArmMid is first set from BChestWidth, chest level and arm drop, and only its X is used:
        ' ArmscyeTop sits 1/100 to the left of it. It is replaced by the Locate further down
        ' before the armhole is drawn.
        UArmMid.X = gdpBShldPt.X - (1 / 2) + udtSetting.BChestWidth
        UArmMid.Y = gdpBShldPt.Y - (3 / 4) + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = UArmMid.X - (1 / 100)
        ArmscyeTop.Y = gdpBShldPt.Y - (gdpBShldPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        Locate(ShoulderPt, gdpBShldPt, (1 / 4), P2)
        P2.Y = P2.Y + 1 / 20
        AddArcBP(NeckPt, P2, ShoulderPt)

        Locate(ShoulderPt, ArmscyeTop, (1 / 4), UArmMid)
        UArmMid.Y = UArmMid.Y - 1 / 20
        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop)

        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        ' The side edge runs FacingWidth from the arm depth toward the side waist along the side
        ' line.
        Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)
        AddLineBP(BArmDepth, BSideWaist)

        ' Zipper22CB draws a strip FacingWidth in from center back down to the fin. Otherwise one
        ' line runs from center back at the fin height to the side edge's bottom.
        Select Case udtStyle.BClosure
            Case Closure.Zipper22CB
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)
                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                AddLineBP(dpP0, BSideWaist)
        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BSideWaist.Y + 2

        gsPieceName = "Facing Back"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        ' The piece is offset by -FHip, and gdBackXOffset takes dpP0.X as it is after
        ' SeparatePieces returns.
        dpP0.X = -FHip
        dpP0.Y = 0
        SeparatePieces(139, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Strapless front, without a center front closure split. One construction yields four pieces:
    ''' a center piece split by a horizontal line at BotNt into an upper part on layer 101 and a
    ''' lower part on layer 100 that runs to the fin. A side piece is split at the same height into
    ''' layer 103 above and layer 102 below. Bust contour points shape the top, the princess curves
    ''' pass through markers TopNt and BotNt, and the side length and side facing depth are passed
    ''' to the back routine.
    ''' </summary>
    Friend Sub StraplessSheathFacingFront()
        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustAdj = 0
            If udtGlobal.BodyType = BodyTypes.Misses Then
                BustCupAdjustment(BustAdj)
            End If
            ' To get the correct front and back Chest, Waist, and Hip lengths.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' The second GetFrontDartPoint call refreshes only FUDartPoint. Its other output goes
            ' to dpP0, so FLDartPoint keeps the first call's value.
            GetFrontDartPoint(FUDartPoint, dpP0)
            ' ContourDist ranges from 5/8 to 12/8 and sets how far apart the contour points around
            ' the bust sit.
            ContourDist = GetContourDist()
            Depth = udtMeas.Cf / 3 * 2

            ' RDartPt and LDartPt are 1/4 on either side of the bust point. The princess curves on
            ' the center and side pieces bow around them.
            RDartPt.X = FUDartPoint.X - 1 / 4
            RDartPt.Y = FUDartPoint.Y

            LDartPt.X = FUDartPoint.X + 1 / 4
            LDartPt.Y = FUDartPoint.Y

            ' Calculate Side Bust Dart leg and determine dress angle
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' The global gdFSideseamLength is set to the distance from the front chest point at
            ' Depth to the waist point at -(gdBodyWidth - (BHip - 3/4)). Code that reads it later
            ' sees this value.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -(gdBodyWidth - (BHip - 3 / 4))
            dpP1.Y = 0
            gdFSideseamLength = LINELENGTH(dpP0, dpP1)
            ' The bust adjustment is added twice, before and after the Locate, so BustAdj 1/4 adds
            ' 1 in height on top of the 1/2 move toward the side waist. The arm depth is also
            ' moved 1/2 toward center front.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2)
            Locate(FArmDepth, FSideWaist, (1 / 2), FArmDepth)
            FArmDepth.X += 1 / 2
            FArmDepth.Y += (BustAdj * 2)

            ' FWDart is the hip less 3/4 minus the waist: one dart takes all of it, two darts take
            ' half, and it never goes under 1/4. For example, FHip 10 and FWaist 7 give 2.25 or
            ' 1.125. Any other count leaves FWDart at its previous value.
            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    FWDart = FHip - (3 / 4) - FWaist
                    If FWDart < 1 / 4 Then FWDart = 1 / 4
                Case 2
                    FWDart = (FHip - (3 / 4) - FWaist) / 2
                    If FWDart < 1 / 4 Then FWDart = 1 / 4
            End Select
            ' The dart legs at the waist sit FWDart/2 on either side of the bust point's X.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            gdSloperYOffset = 0

            ' MidShlth is the midpoint of the front neck and shoulder points.
            MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

            ' To draw the Lining and Facing as a single piece.
            dpP0.X = FArmDepth.X + 1
            ' TopBod is where the line from MidShlth to the bust point crosses the horizontal
            ' through the arm depth; dpP0 is 1 to the right of the arm depth at the same height.
            ' TopBod is then moved 1 along that line toward MidShlth.
            dpP0.Y = FArmDepth.Y
            FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
            Locate(TopBod, MidShlth, 1, TopBod)
            ' LinePt runs from TopBod through the point ContourDist/2 toward the bust point, at
            ' distance ContourDist/2 with angles -gdRAngle and gdRAngle. This gives LContour and
            ' RContour, one on each side of that line.
            Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
            LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
            Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
            LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)
            ' CTContour and CBContour lie on center front, (ContourDist - 1/8)/2 above and below
            ' the bust height plus the bust adjustment; e.g. ContourDist 3/4 puts them 5/16 on
            ' each side. The angle they make at the bust point turns RContour into P1, the corner
            ' where the top meets the princess edge.
            CTContour.X = 0
            CTContour.Y = (FUDartPoint.Y + (ContourDist - 1 / 8) / 2) + (BustAdj * 2)
            CBContour.X = 0
            CBContour.Y = (FUDartPoint.Y - (ContourDist - 1 / 8) / 2) + (BustAdj * 2)
            CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)
            LegLength = LINELENGTH(RContour, FUDartPoint)
            LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, P1)
            ' BRContour and BLContour are ContourDist/2 on either side of the bust point and
            ' BustRadius below it. They connect the lower princess markers to the waist dart legs.
            BRContour.X = FUDartPoint.X + (ContourDist / 2)
            BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
            BLContour.X = FUDartPoint.X - (ContourDist / 2)
            BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius

            gActiveCAD.SetLayer(ItemType.Text, 101)
            gActiveCAD.SetColor(ItemType.Text, colUCFront)

            ' The upper center piece's top runs from center front to P1 at P1's height. TopNt is
            ' found by LocatePtArc on the curve from RDartPt through a point 1/4 above it to P1,
            ' with argument 2, and is then marked.
            dpP0.X = 0
            dpP0.Y = P1.Y
            AddLineBP(dpP0, P1)
            dpP0.X = RDartPt.X
            dpP0.Y = (RDartPt.Y + (1 / 4))
            LocatePtArc(RDartPt, dpP0, P1, 2, TopNt)

            FilledRectangleMarking(TopNt)
            AddLineBP(P1, TopNt)
            ' BotNt is 2 from the bust point toward the right waist dart leg. The princess curve
            ' arcs from TopNt to BotNt, bowing through a point 1/4 below RDartPt.
            Locate(FUDartPoint, WaistRightDart, 2, BotNt)

            Locate(FUDartPoint, WaistRightDart, 3, P0)
            P0.X = P0.X + 0.188
            FilledRectangleMarking(BotNt)
            dpP0.X = RDartPt.X
            dpP0.Y = (RDartPt.Y - 1 / 4)
            AddArcBP(TopNt, dpP0, BotNt)
            GetExtensions(FExtension, BExtension)

            ' To draw the CF Lining.
            Select Case udtStyle.UClosure
                ' Zipper closures draw center front from the fin up to P1 with an FExtension
                ' strip, a hem line and hem seams, and record gdFinCFLength and gdStartButton (the
                ' top's height). CFZipperInvVL draws the center line and hem seams only. Other
                ' closures mark center front from SeamAll below BotNt up to P1.
                Case Closure.CFZipperOL, Closure.CFZipperUL, Closure.CFZipperStrap
                    GetExtensions(FExtension, BExtension)
                    ' Label center front.
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    DrawCF(dpP0, dpP1)
                    gdFinCFLength = LINELENGTH(dpP0, dpP1)
                    gdStartButton = dpP1.Y
                    dpP0.X = FExtension
                    dpP0.Y = P1.Y
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FExtension
                    dpP0.Y = P1.Y
                    dpP1.X = FExtension
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = FExtension
                    dpP1.Y = FrontFinLength
                    ' Dresses get a hemline at the fin. Other garments get a plain line.
                    If giGarmentType = GarmentClass.Dress Then
                        DrawHemline(dpP0, dpP1)
                    Else
                        AddLineBP(dpP0, dpP1)
                    End If
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = (FrontFinLength - HemAllowance)
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = (FrontFinLength - HemAllowance)
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                Case Closure.CFZipperInvVL
                    ' Label center front.
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    AddLineBP(dpP0, dpP1)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                Case Else
                    dpP0.X = 0
                    dpP0.Y = BotNt.Y - udtSetting.SeamAll
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    DrawCF(dpP0, dpP1)
            End Select

            ' A short center front mark runs up SeamAll from P1. The horizontal line from center
            ' front to BotNt then closes the upper center piece.
            dpP0.X = 0
            dpP0.Y = P1.Y
            dpP1.X = 0
            dpP1.Y = P1.Y + udtSetting.SeamAll

            ' Label center front.
            DrawCF(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = BotNt.Y
            AddLineBP(dpP0, BotNt)
            ' Draw the outside perimeter of the Front Facing and Lining.
            gActiveCAD.SetLayer(ItemType.Text, 100)
            ' Layer 100 takes the lower center piece. It gets center front marks from the fin to
            ' SeamAll above BotNt and down through the hem allowance, the same BotNt line as its
            ' top, and its princess edge from BotNt through BRContour to the right waist dart.
            gActiveCAD.SetColor(ItemType.Text, colUFront)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = BotNt.Y + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = FrontFinLength - HemAllowance
            DrawCF(dpP0, dpP1)
            dpP0.X = 0 : dpP0.Y = BotNt.Y
            AddLineBP(dpP0, BotNt)

            AddLineBP(BRContour, BotNt)
            AddLineBP(WaistRightDart, BRContour)
            FilledRectangleMarking(WaistRightDart)

            ' Jumpsuits not at hip or full length, and mini-length pants, close the piece at the
            ' waist with a line from the dart to center front. Other cases leave the waist open
            ' here.
            Select Case giGarmentType
                Case GarmentClass.Jumpsuit
                    Select Case udtStyle.ULength
                        Case Length.Hip, Length.Full
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = WaistRightDart.Y
                            AddLineBP(WaistRightDart, dpP0)
                    End Select
                Case GarmentClass.Pants
                    If udtStyle.ULength = Length.Mini Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
            End Select
            gActiveCAD.SetLayer(ItemType.Text, 103)
            gActiveCAD.SetColor(ItemType.Text, colUSSFront)
            ' The side waist is reset to the front hip less 3/4 on the waist before the side
            ' pieces are built.
            FSideWaist.X = (-(FHip - 3 / 4))
            FSideWaist.Y = 0

            ' LContour and the arm depth are turned about the bust point by SideDartAngle.
            ' FSideLength, measured from the turned arm depth to the side waist, is the length
            ' handed to the back routine.
            LegLength = LINELENGTH(LContour, FUDartPoint)
            LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
            LegLength = LINELENGTH(FArmDepth, FUDartPoint)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            FSideLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The top edge arc runs from the arm depth to LContour. Its control point is 1/4 from
            ' LContour toward the arm depth, raised 1/20.
            Locate(LContour, FArmDepth, 1 / 4, P0)
            P0.Y = P0.Y + 1 / 20
            AddArcBP(FArmDepth, P0, LContour)

            ' Draw the left waist Dart.
            dpP0.X = LDartPt.X
            ' TopNt on the side piece is found on the curve from LDartPt through a point 1/4 above
            ' it to LContour. If it comes out lower than LDartPt, the search is repeated with -2
            ' instead of 2.
            dpP0.Y = LDartPt.Y + 1 / 4
            LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
            If TopNt.Y < LDartPt.Y Then
                LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)
            End If
            FilledRectangleMarking(TopNt)
            AddLineBP(LContour, TopNt)

            ' BotNt on the side is 2 from the bust point toward the left waist dart leg. P0 is
            ' assigned several times, and only the Locate from LDartPt toward BotNt feeds the
            ' arc's control point, nudged 1/100 to the right.
            Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
            Locate(FUDartPoint, WaistLeftDart, 3, P0)
            P0.X = P0.X - 0.188
            Locate(BotNt, WaistLeftDart, 1 / 4, P0)
            LinePt(BotNt, P0, 1 / 4, -gdRAngle, P0)
            FilledRectangleMarking(BotNt)
            Locate(LDartPt, BotNt, 1 / 4, P0)
            dpP0.X = P0.X + 1 / 100
            dpP0.Y = P0.Y
            AddArcBP(TopNt, dpP0, BotNt)

            ' A horizontal line through BotNt, its other end 20 to the left, is intersected with
            ' the side line from the arm depth to the side waist. The result P0 is the side point
            ' at BotNt's height. dFacingWidth, the side edge's length down to P0, sets the back's
            ' side facing depth.
            dpP0.X = BotNt.X - 20
            dpP0.Y = BotNt.Y

            FindInt(BotNt, dpP0, FArmDepth, FSideWaist, P0)
            AddLineBP(FArmDepth, P0)
            dFacingWidth = LINELENGTH(FArmDepth, P0)

            ' This segment is the bottom edge of the upper side piece.
            AddLineBP(BotNt, P0)

            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = P0.Y + 1 / 4
            DrawGrainline(dpP0, dpP1)
            'Draw the part of WaistLeftDart above the waist as the lining.
            gActiveCAD.SetLayer(ItemType.Text, 102)
            ' Layer 102 takes the lower side piece. BotNt to P0 is its top, BotNt through
            ' BLContour to the waist dart is its princess edge, and P0 to the side waist is its
            ' side.
            gActiveCAD.SetColor(ItemType.Text, colUSFront)
            AddLineBP(BotNt, P0)
            AddLineBP(BotNt, BLContour)
            FilledRectangleMarking(BotNt)
            AddLineBP(WaistLeftDart, BLContour)
            FilledRectangleMarking(WaistLeftDart)
            'This side lining pattern is less accurate because
            'we are using FArmDepth.y - P1.y as the width.
            AddLineBP(P0, FSideWaist)
            RectangleMarking(FSideWaist)

            dpP0.X = FSideWaist.X + 2
            dpP0.Y = P0.Y - 2
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = FrontFinLength + 1
            DrawGrainline(dpP0, dpP1)
            ' Draw the waist darts.
            If udtStyle.NumFTorsoDarts > 1 Then
                ' When NumFTorsoDarts is above 1, SheathFrontWaistDarts draws the further waist
                ' darts.
                Call SheathFrontWaistDarts()
            End If
            ' Hip- or full-length jumpsuits, and any garment that is neither a jumpsuit nor pants,
            ' get the skirt part from DrawSheathPrincessFrontSkirt. Other jumpsuits close the side
            ' piece at the waist, and pants close it only at mini length.
            Select Case giGarmentType
                Case GarmentClass.Jumpsuit
                    Select Case udtStyle.ULength
                        Case Length.Hip, Length.Full
                            DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        Case Else
                            AddLineBP(WaistLeftDart, FSideWaist)
                    End Select
                Case GarmentClass.Pants
                    If udtStyle.ULength = Length.Mini Then
                        AddLineBP(WaistLeftDart, FSideWaist)
                    End If
                Case Else
                    DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End Select

            ' Each piece is labelled on its own layer. Only layer 101 uses DrawStyleText.
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = P0.Y + 2
            gsPieceName = "Front Lining"
            DrawStyleText(dpP0, 101)
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = FSideWaist.Y + 2
            gsPieceName = "Front Facing"
            DrawText(dpP0, 100)
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FSideWaist.Y + 2
            gsPieceName = "Side Front Lining"
            DrawText(dpP0, 102)
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = P0.Y + 2
            gsPieceName = "Side Front Facing"
            DrawText(dpP0, 103)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(101, colUCFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(103, colUSSFront, True)
            End If

            ' A flared hem sets XOffset to -1.5 times HemFlare (HemFlare 4 gives -6), otherwise
            ' -4. Layer 101 is offset by (0, 2), layer 102 by (XOffset, 0) and layer 103 by
            ' (XOffset, 2). Layer 100 stays where it was drawn.
            If udtStyle.HemlineSweep = Sweep.FlaredFM Then
                XOffset = -(1.5 * udtSetting.HemFlare)
            Else
                XOffset = -4
            End If

            dpP0.X = 0
            dpP0.Y = 2
            SeparatePieces(101, dpP0)
            dpP0.X = XOffset
            dpP0.Y = 0
            SeparatePieces(102, dpP0)
            dpP0.X = XOffset
            dpP0.Y = 2
            SeparatePieces(103, dpP0)

            ' Only the CFNone, Zipper22CB and CFZipperOL back closures draw a back here.
            ' FSideLength and dFacingWidth are passed by value.
            Select Case udtStyle.BClosure
                Case Closure.CFNone
                    StraplessSheathFacingBack(FSideLength, dFacingWidth)
                Case Closure.Zipper22CB, Closure.CFZipperOL
                    StraplessSheathFacingBackClosure(FSideLength, dFacingWidth)
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Strapless back without a center back closure, built as four pieces. An upper center back on
    ''' layer 107 is split FacingWidth below the top from the lower center back on layer 104. The
    ''' side back is split at BotBack into layer 106 above and layer 105 below. The parameters share
    ''' names with module fields and hide them here, so FSideLength and dFacingWidth are the values
    ''' passed in.
    ''' </summary>
    Friend Sub StraplessSheathFacingBack(ByVal FSideLength As Double, ByVal dFacingWidth As Double)
        Dim BotBack As Point2d

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        ' BWDart first comes from GetBackDartWidth and positions the waist point dpP1. It is
        ' recalculated from NumBTorsoDarts further down, so the two uses see different values.
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        ' The arm depth starts at the back chest less 1/2 from center back, Armdrop below Depth.
        ' It is then placed FSideLength from dpP1 toward that starting point.
        BArmDepth.X = -(gdBodyWidth - (BChest - 1 / 2))
        BArmDepth.Y = Depth - udtSetting.Armdrop
        dpP1.X = -(gdBodyWidth - BWDart - BWaist + 3 / 8)
        dpP1.Y = 0

        Locate(dpP1, BArmDepth, FSideLength, BArmDepth)

        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0

        ' BWDart is the hip less 3/4 minus the waist: two darts take half, any other count takes
        ' all of it, with a floor of 1/4. For example, BHip 10 and BWaist 8 give 0.625 or 1.25.
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                BWDart = (BHip - (3 / 4) - BWaist) / 2
                If BWDart < 1 / 4 Then BWDart = 1 / 4
            Case Else
                BWDart = BHip - (3 / 4) - BWaist
                If BWDart < 1 / 4 Then BWDart = 1 / 4
        End Select
        ' The waist dart legs sit BWDart/2 on either side of the back dart point's X.
        WaistRightDart.X = BLDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0
        WaistLeftDart.X = BLDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0

        ' A vertical line through the dart's X, from 1 below Depth down to -LBDartLength, is
        ' intersected with the line from center back (1 below the arm depth) to the arm depth. The
        ' result Int1 is the dart's top on that edge, and TopLDart and TopRDart are 3/8 on either
        ' side of it along the edge.
        dpP0.X = BLDartPoint.X
        dpP0.Y = Depth - 1
        dpP1.X = BLDartPoint.X
        dpP1.Y = -udtSetting.LBDartLength

        P0.X = -gdBodyWidth
        P0.Y = BArmDepth.Y - 1
        P1.X = BArmDepth.X
        P1.Y = BArmDepth.Y
        Call FindInt(dpP0, dpP1, P0, P1, Int1)

        Locate(Int1, P0, 3 / 8, TopLDart)
        Locate(Int1, P0, -(3 / 8), TopRDart)

        ' Determine right waist Dart.
        LegLength = LINELENGTH(TopRDart, WaistRightDart)
        ' TopLDart is moved to lie on the line from the left waist leg, at the right leg's length,
        ' so both dart legs are equally long.
        Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)
        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        ' BArmDepth is recomputed FSideLength from the hip-based side waist. BotBack is
        ' dFacingWidth below it on the side, matching the front side piece's split depth.
        Locate(BSideWaist, dpP0, FSideLength, BArmDepth)
        Locate(BArmDepth, BSideWaist, dFacingWidth, BotBack)

        'Draw the Back lining from waist to the top of the
        'sheath seamline.
        gActiveCAD.SetLayer(ItemType.Text, 107)
        ' Layer 107 takes the upper center back piece. Its center back mark spans from SeamAll
        ' above the top to SeamAll below its lower edge.
        gActiveCAD.SetColor(ItemType.Text, colUCBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = TopLDart.Y - udtSetting.FacingWidth - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y
        AddLineBP(dpP0, TopLDart)

        ' The lower edge is horizontal, FacingWidth below TopLDart, and ends where it meets the
        ' left dart leg; Int1 is reused for that point.
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y - udtSetting.FacingWidth
        dpP1.X = -gdBodyWidth + 20
        dpP1.Y = TopLDart.Y - udtSetting.FacingWidth
        FindInt(dpP0, dpP1, TopLDart, WaistLeftDart, Int1)
        AddLineBP(TopLDart, Int1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, Int1)

        gActiveCAD.SetLayer(ItemType.Text, 104)
        ' Layer 104 takes the lower center back piece. It repeats the same edge as its top, marks
        ' center back down to the hem allowance below the fin, and runs its dart leg from the
        ' waist to Int1.
        gActiveCAD.SetColor(ItemType.Text, colUBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, Int1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y - udtSetting.FacingWidth + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength - HemAllowance
        DrawCB(dpP0, dpP1)

        AddLineBP(WaistLeftDart, Int1)
        FilledCircleMarking(WaistLeftDart)
        ' Jumpsuits not at hip or full length, and mini-length pants, close this piece at the
        ' waist with a line to center back.
        Select Case giGarmentType
            Case GarmentClass.Jumpsuit
                Select Case udtStyle.ULength
                    Case Length.Hip, Length.Full
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = WaistLeftDart.Y
                        AddLineBP(WaistLeftDart, dpP0)
                End Select
            Case GarmentClass.Pants
                If udtStyle.ULength = Length.Mini Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If
        End Select

        gActiveCAD.SetLayer(ItemType.Text, 106)
        ' Layer 106 takes the upper side back piece. It has an arc from TopRDart to the arm depth,
        ' the side down to BotBack, the right dart leg FacingWidth down from TopRDart to P0, and
        ' an arc from BotBack to P0 with its control point 1/4 to the right of P0.
        gActiveCAD.SetColor(ItemType.Text, colUSSBack)


        dpP0.X = TopRDart.X + 1 / 4
        dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BotBack)
        Locate(TopRDart, WaistRightDart, udtSetting.FacingWidth, P0)
        AddLineBP(P0, TopRDart)
        dpP0.X = P0.X + 1 / 4
        dpP0.Y = P0.Y
        AddArcBP(BotBack, dpP0, P0)

        ' Draw a grainline.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = P0.Y + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(ItemType.Text, 105)
        ' Layer 105 takes the lower side back piece. It repeats the BotBack-to-P0 arc as its top,
        ' then the side from BotBack to the side waist and the right dart leg from P0 to the
        ' waist.
        gActiveCAD.SetColor(ItemType.Text, colUSBack)

        dpP0.X = P0.X + 1 / 4
        dpP0.Y = P0.Y
        AddArcBP(BotBack, dpP0, P0)
        AddLineBP(BotBack, BSideWaist)

        'Draw the right waist Dart.
        AddLineBP(WaistRightDart, P0)
        FilledCircleMarking(WaistRightDart)
        RectangleMarking(BSideWaist)
        'This lining pattern is less accurate because
        'we are using FArmDepth.y - P1.y as the width.

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = P0.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)

        ' Draw the waist darts.
        If udtStyle.NumBTorsoDarts > 1 Then
            ' When NumBTorsoDarts is above 1, SheathBackWaistDarts draws the further back darts.
            Call SheathBackWaistDarts()
        End If

        ' The skirt part, or the waist closing line, follows the same garment-type rules as on the
        ' front.
        Select Case giGarmentType
            Case GarmentClass.Jumpsuit
                Select Case udtStyle.ULength
                    Case Length.Hip, Length.Full
                        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        AddLineBP(WaistRightDart, BSideWaist)
                End Select
            Case GarmentClass.Pants
                If udtStyle.ULength = Length.Mini Then
                    AddLineBP(WaistRightDart, BSideWaist)
                End If
            Case Else
                DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End Select

        dpP0.X = -gdBodyWidth + 1 / 2
        dpP0.Y = BotBack.Y + 1
        gsPieceName = "Back Facing"
        DrawText(dpP0, 107)
        dpP0.X = -gdBodyWidth + 1 / 2
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Back Lining"
        DrawText(dpP0, 104)
        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BotBack.Y + 1
        gsPieceName = "Side Back Facing"
        DrawText(dpP0, 106)
        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back Lining"
        DrawText(dpP0, 105)
        'Label them prior to moving them to XOffset.
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(107, colUCBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(106, colUSSBack, True)
        End If

        'Move them down the side seam.
        If udtStyle.HemlineSweep = Sweep.FlaredFM Then
            ' With a flared hem, layers 106 and 105 move by -3 times HemFlare, otherwise by -10,
            ' and layer 106 is also raised 2. Layers 104 and 107 move by -4 times HemFlare,
            ' otherwise by -13, and layer 107 is raised 2. For example, HemFlare 4 gives -12 and
            ' -16.
            XOffset = -(3 * udtSetting.HemFlare)
        Else
            XOffset = -10
        End If
        dpP0.X = XOffset
        dpP0.Y = 2
        SeparatePieces(106, dpP0)
        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(105, dpP0)

        If udtStyle.HemlineSweep = Sweep.FlaredFM Then
            XOffset = -(4 * udtSetting.HemFlare)
        Else
            XOffset = -13
        End If
        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = XOffset
        dpP0.Y = 2
        SeparatePieces(107, dpP0)
    End Sub

    ''' <summary>
    ''' Strapless front with a center front closure. It uses the same construction as
    ''' StraplessSheathFacingFront, but the center piece is a single layer-100 piece from the top to
    ''' the fin with no BotNt line to center front. It gets a center front treatment only for zipper
    ''' closures. The side pieces on layers 103 and 102 are built the same way as in that routine.
    ''' </summary>
    Friend Sub StraplessSheathFacingFrontClosure()
        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustAdj = 0
            If udtGlobal.BodyType = BodyTypes.Misses Then
                BustCupAdjustment(BustAdj)
            End If
            ' To get the correct front and back Chest, Waist, and Hip lengths.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontDartPoint(FUDartPoint, dpP0)
            ContourDist = GetContourDist()
            Depth = udtMeas.Cf / 3 * 2
            RDartPt.X = FUDartPoint.X - (1 / 4)
            RDartPt.Y = FUDartPoint.Y
            LDartPt.X = FUDartPoint.X + (1 / 4)
            LDartPt.Y = FUDartPoint.Y

            ' Calculate Side Bust Dart leg and determine dress angle
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -(gdBodyWidth - (BHip - 3 / 4))
            dpP1.Y = 0
            gdFSideseamLength = LINELENGTH(dpP0, dpP1)
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2)
            Locate(FArmDepth, FSideWaist, (1 / 2), FArmDepth)
            FArmDepth.X += 1 / 2
            FArmDepth.Y += (BustAdj * 2)

            Select Case udtStyle.NumFTorsoDarts
                Case 1
                    FWDart = FHip - (3 / 4) - FWaist
                    If FWDart < 1 / 4 Then FWDart = 1 / 4
                Case 2
                    FWDart = (FHip - (3 / 4) - FWaist) / 2
                    If FWDart < 1 / 4 Then FWDart = 1 / 4
            End Select
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)

            ' To draw the Lining and Facing as a single piece.
            dpP0.X = FArmDepth.X + 1
            dpP0.Y = FArmDepth.Y
            FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
            Locate(TopBod, MidShlth, 1, TopBod)
            Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
            LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
            Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
            LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)
            CTContour.X = 0
            CTContour.Y = (FUDartPoint.Y + (ContourDist - 1 / 8) / 2) + (BustAdj * 2)
            CBContour.X = 0
            CBContour.Y = (FUDartPoint.Y - (ContourDist - 1 / 8) / 2) + (BustAdj * 2)
            CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)
            LegLength = LINELENGTH(RContour, FUDartPoint)
            LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, P1)
            BRContour.X = FUDartPoint.X + (ContourDist / 2)
            BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
            BLContour.X = FUDartPoint.X - (ContourDist / 2)
            BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius

            gActiveCAD.SetLayer(ItemType.Text, 100)
            ' Layer 100 is selected before the closure branch, so the center front and the whole
            ' center piece land there. Closures other than the zipper cases draw no center front
            ' line here.
            gActiveCAD.SetColor(ItemType.Text, colUFront)
            ' To draw the CF Lining.

            Select Case udtStyle.UClosure
                Case Closure.CFZipperOL, Closure.CFZipperUL, Closure.CFZipperStrap
                    GetExtensions(FExtension, BExtension)
                    ' Label center front.
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    DrawCF(dpP0, dpP1)
                    gdFinCFLength = LINELENGTH(dpP0, dpP1)
                    gdStartButton = dpP1.Y
                    dpP0.X = FExtension
                    dpP0.Y = P1.Y
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FExtension
                    dpP0.Y = P1.Y
                    dpP1.X = FExtension
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = FExtension
                    dpP1.Y = FrontFinLength
                    If giGarmentType = GarmentClass.Dress Then
                        DrawHemline(dpP0, dpP1)
                    Else
                        AddLineBP(dpP0, dpP1)
                    End If
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = (FrontFinLength - HemAllowance)
                        dpP1.X = (FExtension + udtSetting.SeamAll)
                        dpP1.Y = (FrontFinLength - HemAllowance)
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                Case Closure.CFZipperInvVL
                    ' Label center front.
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = 0
                    dpP1.Y = P1.Y
                    AddLineBP(dpP0, dpP1)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = udtSetting.SeamAll
                        dpP0.Y = FrontFinLength
                        dpP1.X = udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - HemAllowance
                        dpP1.X = udtSetting.SeamAll
                        dpP1.Y = FrontFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

            End Select

            dpP0.X = 0
            dpP0.Y = P1.Y
            AddLineBP(dpP0, P1)
            dpP0.X = RDartPt.X
            dpP0.Y = (RDartPt.Y + (1 / 4))
            LocatePtArc(RDartPt, dpP0, P1, 2, TopNt)

            FilledRectangleMarking(TopNt)
            AddLineBP(P1, TopNt)
            ' BotNt is 2 from the bust point toward the right waist leg. The princess edge runs
            ' from TopNt to BotNt and on through BRContour to the waist dart without a split.
            Locate(FUDartPoint, WaistRightDart, 2, BotNt)

            Locate(FUDartPoint, WaistRightDart, 3, P0)
            P0.X = P0.X + 0.188
            FilledRectangleMarking(BotNt)
            dpP0.X = RDartPt.X
            dpP0.Y = (RDartPt.Y - 1 / 4)
            AddArcBP(TopNt, dpP0, BotNt)
            AddLineBP(BRContour, BotNt)
            AddLineBP(WaistRightDart, BRContour)
            FilledRectangleMarking(WaistRightDart)

            Select Case giGarmentType
                Case GarmentClass.Jumpsuit
                    Select Case udtStyle.ULength
                        Case Length.Hip, Length.Full
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = WaistRightDart.Y
                            AddLineBP(WaistRightDart, dpP0)
                    End Select
                Case GarmentClass.Pants
                    If udtStyle.ULength = Length.Mini Then
                        dpP0.X = 0
                        dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                    End If
            End Select
            gActiveCAD.SetLayer(ItemType.Text, 103)
            gActiveCAD.SetColor(ItemType.Text, colUSSFront)
            FSideWaist.X = (-(FHip - 3 / 4))
            FSideWaist.Y = 0

            LegLength = LINELENGTH(LContour, FUDartPoint)
            LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
            LegLength = LINELENGTH(FArmDepth, FUDartPoint)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            FSideLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(LContour, FArmDepth, 1 / 4, P0)
            P0.Y = P0.Y + 1 / 20
            AddArcBP(FArmDepth, P0, LContour)
            ' Draw the left waist Dart.
            dpP0.X = LDartPt.X
            dpP0.Y = LDartPt.Y + 1 / 4
            LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
            If TopNt.Y < LDartPt.Y Then
                LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)
            End If
            FilledRectangleMarking(TopNt)
            AddLineBP(LContour, TopNt)

            Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
            Locate(FUDartPoint, WaistLeftDart, 3, P0)
            P0.X = P0.X - 0.188
            Locate(BotNt, WaistLeftDart, 1 / 4, P0)
            LinePt(BotNt, P0, 1 / 4, -gdRAngle, P0)
            FilledRectangleMarking(BotNt)
            Locate(LDartPt, BotNt, 1 / 4, P0)
            dpP0.X = P0.X + 1 / 100
            dpP0.Y = P0.Y
            AddArcBP(TopNt, dpP0, BotNt)

            dpP0.X = BotNt.X - 20
            dpP0.Y = BotNt.Y

            FindInt(BotNt, dpP0, FArmDepth, FSideWaist, P0)
            AddLineBP(FArmDepth, P0)
            dFacingWidth = LINELENGTH(FArmDepth, P0)

            AddLineBP(BotNt, P0)

            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = P0.Y + 1 / 4
            DrawGrainline(dpP0, dpP1)
            gActiveCAD.SetLayer(ItemType.Text, 102)
            gActiveCAD.SetColor(ItemType.Text, colUSFront)

            AddLineBP(BotNt, P0)
            AddLineBP(BotNt, BLContour)
            FilledRectangleMarking(BotNt)
            AddLineBP(WaistLeftDart, BLContour)
            FilledRectangleMarking(WaistLeftDart)
            'This side lining pattern is less accurate because
            'we are using FArmDepth.y - P1.y as the width.
            AddLineBP(P0, FSideWaist)
            RectangleMarking(FSideWaist)
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = P0.Y - 2
            dpP1.X = FSideWaist.X + 2
            dpP1.Y = FrontFinLength + 1
            DrawGrainline(dpP0, dpP1)
            ' Draw the waist darts.
            If udtStyle.NumFTorsoDarts > 1 Then
                Call SheathFrontWaistDarts()
            End If

            Select Case giGarmentType
                Case GarmentClass.Jumpsuit
                    Select Case udtStyle.ULength
                        Case Length.Hip, Length.Full
                            DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        Case Else
                            AddLineBP(WaistLeftDart, FSideWaist)
                    End Select
                Case GarmentClass.Pants
                    If udtStyle.ULength = Length.Mini Then
                        AddLineBP(WaistLeftDart, FSideWaist)
                    End If
                Case Else
                    DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End Select

            ' The center piece is labelled through DrawStyleText on layer 100.
            gsPieceName = "Front Facing"
            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = FSideWaist.Y + 4
            DrawStyleText(dpP0, 100)

            gsPieceName = "Side Front Lining"
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = FSideWaist.Y + 2
            DrawText(dpP0, 102)
            gsPieceName = "Side Front Facing"
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = P0.Y + 1
            DrawText(dpP0, 103)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(103, colUSSFront, True)
            End If
            If udtStyle.HemlineSweep = Sweep.FlaredFM Then
                XOffset = -(1.5 * udtSetting.HemFlare)
            Else
                XOffset = -4
            End If

            ' Only layers 102 and 103 are moved. Layer 100 stays where it was drawn.
            dpP0.X = XOffset
            dpP0.Y = 0
            SeparatePieces(102, dpP0)
            dpP0.X = XOffset
            dpP0.Y = 2
            SeparatePieces(103, dpP0)

            ' The back routine is chosen by BClosure exactly as in StraplessSheathFacingFront.
            Select Case udtStyle.BClosure
                Case Closure.CFNone
                    StraplessSheathFacingBack(FSideLength, dFacingWidth)
                Case Closure.Zipper22CB, Closure.CFZipperOL
                    StraplessSheathFacingBackClosure(FSideLength, dFacingWidth)
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Strapless back with a center back closure. Center back is one piece on layer 104 from the
    ''' top to the fin, and Zipper22CB adds a button extension beyond it. The side back is split
    ''' into layers 106 and 105 as in StraplessSheathFacingBack. Fin lengths and the hem allowance
    ''' depend on the garment type.
    ''' </summary>
    Friend Sub StraplessSheathFacingBackClosure(ByVal FSideLength As Double, ByVal dFacingWidth As Double)
        Dim BotBack As Point2d
        Dim XDist As Double = 0
        ' XDist is 1/4 for button widths under 3/4 and 1/2 otherwise, and feeds BExtension =
        ' ButtonWidth/2 + XDist. For example, a width of 5/8 gives 5/16 + 1/4 = 9/16, and a width
        ' of 1 gives 1.
        If udtSetting.ButtonWidth < 3 / 4 Then
            XDist = 1 / 4
        End If
        If udtSetting.ButtonWidth >= 3 / 4 Then
            XDist = 1 / 2
        End If

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        ' Dresses use HemWidth as the hem allowance. Other garments use SeamAll, and with ULength
        ' 3 all four fin lengths are set to RaiseWaist.
        Select Case giGarmentType
            Case GarmentClass.Dress
                HemAllowance = udtSetting.HemWidth
            Case Else
                If udtStyle.ULength = 3 Then
                    FrontFinLength = udtSetting.RaiseWaist
                    BackFinLength = udtSetting.RaiseWaist
                    SideFrontFinLength = udtSetting.RaiseWaist
                    SideBackFinLength = udtSetting.RaiseWaist
                End If
                HemAllowance = udtSetting.SeamAll
        End Select
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - (BChest - 1 / 2))
        BArmDepth.Y = Depth - udtSetting.Armdrop
        dpP1.X = -(gdBodyWidth - BWDart - BWaist + 3 / 8)
        dpP1.Y = 0

        Locate(dpP1, BArmDepth, FSideLength, BArmDepth)

        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0

        Select Case udtStyle.NumBTorsoDarts
            Case 2
                BWDart = (BHip - 3 / 4 - BWaist) / 2
                If BWDart < 1 / 4 Then BWDart = 1 / 4
            Case Else
                BWDart = BHip - 3 / 4 - BWaist
                If BWDart < 1 / 4 Then BWDart = 1 / 4
        End Select
        WaistRightDart.X = BLDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0
        WaistLeftDart.X = BLDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0

        dpP0.X = BLDartPoint.X
        dpP0.Y = Depth - 1
        dpP1.X = BLDartPoint.X
        dpP1.Y = -udtSetting.LBDartLength

        P0.X = -gdBodyWidth
        P0.Y = BArmDepth.Y - 1
        P1.X = BArmDepth.X
        P1.Y = BArmDepth.Y
        Call FindInt(dpP0, dpP1, P0, P1, Int1)

        Locate(Int1, P0, 3 / 8, TopLDart)
        Locate(Int1, P0, -(3 / 8), TopRDart)

        ' Determine right waist Dart.
        LegLength = LINELENGTH(TopRDart, WaistRightDart)
        Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)
        dpP0.X = BArmDepth.X
        dpP0.Y = BArmDepth.Y
        Locate(BSideWaist, dpP0, FSideLength, BArmDepth)
        Locate(BArmDepth, BSideWaist, dFacingWidth, BotBack)

        'Draw the Back lining from waist to the top of the
        'sheath seamline.
        gActiveCAD.SetLayer(ItemType.Text, 104)
        gActiveCAD.SetColor(ItemType.Text, colUBack)

        Select Case udtStyle.BClosure
            ' Zipper22CB marks center back from the top to the fin and records gdFinCBLength and
            ' gdBStartButton, the top's height. It then outlines the extension BExtension beyond
            ' center back with a top line, a hemline and an outer edge, plus hem seam lines when
            ' SeamAll is set.
            Case Closure.Zipper22CB
                BExtension = (udtSetting.ButtonWidth / 2) + XDist
                dpP0.X = -gdBodyWidth
                dpP0.Y = TopLDart.Y
                dpP1.X = -gdBodyWidth
                dpP1.Y = BackFinLength
                DrawCB(dpP0, dpP1)

                gdFinCBLength = LINELENGTH(dpP0, dpP1)
                gdBStartButton = dpP0.Y

                gActiveCAD.SetLayer(ItemType.Text, 104)
                gActiveCAD.SetColor(ItemType.Text, colUBack)

                dpP0.X = -gdBodyWidth
                dpP0.Y = TopLDart.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = TopLDart.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = TopLDart.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = -(gdBodyWidth + BExtension) - udtSetting.SeamAll
                    dpP0.Y = BackFinLength
                    dpP1.X = -(gdBodyWidth + BExtension) - udtSetting.SeamAll
                    dpP1.Y = BackFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BackFinLength - HemAllowance
                    dpP1.X = -(gdBodyWidth + BExtension) - udtSetting.SeamAll
                    dpP1.Y = BackFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Case Else
                ' Other closures draw a plain center back line. Hem seams are added only when
                ' giGarmentType is not 1.
                dpP0.X = -gdBodyWidth
                dpP0.Y = TopLDart.Y
                dpP1.X = -gdBodyWidth
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
                If giGarmentType <> 1 Then
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = -gdBodyWidth - udtSetting.SeamAll
                        dpP0.Y = BackFinLength
                        dpP1.X = -gdBodyWidth - udtSetting.SeamAll
                        dpP1.Y = BackFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BackFinLength - HemAllowance
                        dpP1.X = -gdBodyWidth - udtSetting.SeamAll
                        dpP1.Y = BackFinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
        End Select
        ' The center back piece's top runs from center back to TopLDart, and its dart leg runs the
        ' full way from TopLDart to the waist. There is no FacingWidth split here.
        dpP0.X = -gdBodyWidth
        dpP0.Y = TopLDart.Y
        AddLineBP(dpP0, TopLDart)
        AddLineBP(WaistLeftDart, TopLDart)
        FilledCircleMarking(WaistLeftDart)
        Select Case giGarmentType
            Case GarmentClass.Jumpsuit
                Select Case udtStyle.ULength
                    Case Length.Hip, Length.Full
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = WaistLeftDart.Y
                        AddLineBP(WaistLeftDart, dpP0)
                End Select
            Case GarmentClass.Pants
                If udtStyle.ULength = Length.Mini Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = WaistLeftDart.Y
                    AddLineBP(WaistLeftDart, dpP0)
                End If
        End Select

        ' The side back pieces on layers 106 and 105 are built as in StraplessSheathFacingBack.
        gActiveCAD.SetLayer(ItemType.Text, 106)
        gActiveCAD.SetColor(ItemType.Text, colUSSBack)

        dpP0.X = TopRDart.X + 1 / 4
        dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BotBack)
        Locate(TopRDart, WaistRightDart, udtSetting.FacingWidth, P0)
        AddLineBP(P0, TopRDart)
        dpP0.X = P0.X + 1 / 4
        dpP0.Y = P0.Y
        AddArcBP(BotBack, dpP0, P0)

        ' Draw a grainline.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = P0.Y + 1
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(ItemType.Text, 105)
        gActiveCAD.SetColor(ItemType.Text, colUSBack)

        dpP0.X = P0.X + 1 / 4
        dpP0.Y = P0.Y
        AddArcBP(BotBack, dpP0, P0)
        AddLineBP(BotBack, BSideWaist)

        'Draw the right waist Dart.
        AddLineBP(WaistRightDart, P0)
        FilledCircleMarking(WaistRightDart)
        RectangleMarking(BSideWaist)
        'This lining pattern is less accurate because
        'we are using FArmDepth.y - P1.y as the width.

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = P0.Y - 1
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)

        ' Draw the waist darts.
        If udtStyle.NumBTorsoDarts > 1 Then
            Call SheathBackWaistDarts()
        End If

        Select Case giGarmentType
            Case GarmentClass.Jumpsuit
                Select Case udtStyle.ULength
                    Case Length.Hip, Length.Full
                        DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        AddLineBP(WaistRightDart, BSideWaist)
                End Select
            Case GarmentClass.Pants
                If udtStyle.ULength = Length.Mini Then
                    AddLineBP(WaistRightDart, BSideWaist)
                End If
            Case Else
                DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End Select

        dpP0.X = -gdBodyWidth + 1 / 2
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Back Facing"
        DrawText(dpP0, 104)
        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BotBack.Y + 1
        gsPieceName = "Side Back Facing"
        DrawText(dpP0, 106)
        dpP0.X = BSideWaist.X - 3
        dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back Lining"
        DrawText(dpP0, 105)
        'Label them prior to moving them to XOffset.
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(106, colUSSBack, True)
        End If

        'Move them down the side seam.
        If udtStyle.HemlineSweep = Sweep.FlaredFM Then
            ' The offsets match StraplessSheathFacingBack, except that only layers 106, 105 and
            ' 104 are moved.
            XOffset = -(3 * udtSetting.HemFlare)
        Else
            XOffset = -10
        End If
        dpP0.X = XOffset
        dpP0.Y = 2
        SeparatePieces(106, dpP0)
        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(105, dpP0)

        If udtStyle.HemlineSweep = Sweep.FlaredFM Then
            XOffset = -(4 * udtSetting.HemFlare)
        Else
            XOffset = -13
        End If
        dpP0.X = XOffset
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Stitched-pleats front facing, drawn as a band along the neckline. From the neck point a line
    ''' reaches a point 1 to its right at the center front neck height, then runs along to center
    ''' front and down FacingWidth. The lower edge runs back out to 1 beyond the shortened shoulder,
    ''' which joins the shoulder edge. No back facing is drawn.
    ''' </summary>
    Friend Sub SheathStitchedPleatsFacingFront()
        Try
            gActiveCAD.SetLayer(ItemType.Text, 129)
            gActiveCAD.SetColor(ItemType.Text, colFacingFront)

            BustAdj = 0
            If udtGlobal.BodyType = BodyTypes.Misses Then
                BustCupAdjustment(BustAdj)
            End If

            ' To get the correct front and back Chest, Waist, and Hip lengths.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            Depth = udtMeas.Cf / 3 * 2
            CfNeckPt.X = 0
            ' The center front neck point is 3 below Cf, plus the bust adjustment. With Cf 15 and
            ' BustAdj 0 it sits at 12, and a FacingWidth of 2 puts the lower edge at 10.
            CfNeckPt.Y = (udtMeas.Cf - 3 + (BustAdj * 2))

            ' Front Neckline Point.
            ' Assume there's only one shoulder dart.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Draw a Facing Band.
            dpP1.X = gdpFNeckPt.X + 1
            ' This is the top edge from the neck point to the center front neck height, 1 to its
            ' right, then along to center front.
            dpP1.Y = CfNeckPt.Y
            AddLineBP(gdpFNeckPt, dpP1)
            dpP0.X = gdpFNeckPt.X + 1
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 0
            dpP1.Y = CfNeckPt.Y
            AddLineBP(dpP0, CfNeckPt)
            dpP1.X = 0
            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
            AddLineBP(CfNeckPt, dpP1)
            ' ShoulderPt is replaced by the point FacingWidth along the neck-to-shoulder line,
            ' giving the band's shoulder edge.
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)
            ' The lower edge runs at FacingWidth below the center front neck from center front to
            ' 1 beyond the shortened shoulder. The next segment joins that end to the shoulder
            ' edge.
            dpP0.X = 0
            dpP0.Y = CfNeckPt.Y - udtSetting.FacingWidth
            dpP1.X = ShoulderPt.X + 1
            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, dpP1)

            dpP1.X = ShoulderPt.X + 1
            dpP1.Y = CfNeckPt.Y - udtSetting.FacingWidth
            AddLineBP(ShoulderPt, dpP1)

            ' Label each pattern piece
            dpP0.X = ShoulderPt.X + 1
            dpP0.Y = CfNeckPt.Y
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Strapped front facing. StrappedFrontNecklines draws the neckline and straps, and this
    ''' routine adds the armhole, a strap-width tab at gdpFArmscyeInt, the side edge and the closure
    ''' bottom. It stores the armhole lengths in globals and then draws the back.
    ''' </summary>
    Friend Sub StrappedSheathFacingFront()
        Try
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustAdj = 0
            If udtGlobal.BodyType = BodyTypes.Misses Then
                BustCupAdjustment(BustAdj)
            End If

            ' To get the correct front and back Chest, Waist, and Hip lengths.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Calculate Side Bust Dart leg and determine dress angle
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            ' Depth here is half of Cb, not two thirds of Cf as in the other routines.
            Depth = udtMeas.Cb / 2
            ' Half-lap and roll closures end FacingWidth below the arm depth. Other closures take
            ' FrontFinLength from GetSkirtFinLength, passing literal zeros for the side fin
            ' lengths.
            Select Case udtStyle.UClosure
                Case Closure.HalfLapFLPCF, Closure.RollFg
                    FrontFinLength = (FArmDepth.Y - udtSetting.FacingWidth)
                Case Else
                    GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            End Select
            ' Front Neckline Point.
            ' Assume there's only one shoulder dart.
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 129, colFacingFront)
            gActiveCAD.SetLayer(ItemType.Text, 129)
            gActiveCAD.SetColor(ItemType.Text, colFacingFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' ArmscyeTop is 1/8 + 1/4 past the shoulder's X less FChestWidth, halfway between the
            ' shoulder and arm-depth heights plus FChestLevel. LArmMid is 1/4 below it. UArmMid is
            ' then recomputed from gdpFShldPt with the same offsets.
            UArmMid.X = ShoulderPt.X + 1 / 8
            UArmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UArmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4
            UArmMid.X = gdpFShldPt.X + 1 / 8
            UArmMid.Y = gdpFShldPt.Y - 3 / 4

            ' A line joins ArmscyeTop to gdpFArmscyeInt. gdFArmTop is the length of the arc from
            ' the shoulder through UArmMid to ArmscyeTop; that arc is not drawn here but is used
            ' for the total.
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UArmMid, ArmscyeTop)

            ' The strap tab runs StrapWidth to the right from gdpFArmscyeInt, at the same height.
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y
            AddLineBP(gdpFArmscyeInt, dpP0)

            ' The lower armhole is drawn and measured into gdFArmBot, and gdFArmLength is the sum
            ' of the two arc lengths. A filled rectangle marks the armscye top.
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            FilledRectangleMarking(ArmscyeTop)
            ' The side edge drops FacingWidth straight down, and the bottom or center front strip
            ' follows as on the sundress front.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
            AddLineBP(FArmDepth, FSideWaist)
            'Draw the SideFrontFacing To FrontFinLength
            Select Case udtStyle.UClosure
                Case Closure.HalfLapFLPCF, Closure.RollFg
                    dpP1.X = 0
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = (FArmDepth.Y - udtSetting.FacingWidth)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)
                    dpP0.X = 0
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)
            End Select
            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            'To Label the front facing.
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)
            StrappedSheathFacingBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Strapped back facing, mirroring the strapped front. It draws the necklines through
    ''' StrappedBackNecklines, then the armhole and strap tab, stores the back armhole lengths,
    ''' draws the side edge and closure bottom, and moves the piece by -BHip.
    ''' </summary>
    Friend Sub StrappedSheathFacingBack()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' GetBackSideWaist supplies BSideWaist, which is one of CalcBackArmDepth's inputs below.
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = (udtMeas.Cb / 2)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        ' For this routine, CFNone and CFZipperOL get the short facing ending FacingWidth below
        ' the arm depth. Other closures take BackFinLength from GetSkirtFinLength.
        Select Case udtStyle.BClosure
            Case Closure.CFNone, Closure.CFZipperOL
                BackFinLength = (BArmDepth.Y - udtSetting.FacingWidth)
            Case Else
                GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        End Select
        HemAllowance = udtSetting.SeamAll
        StrappedBackNecklines(BackFinLength, HemAllowance, 139, colFacingBack)
        gActiveCAD.SetLayer(ItemType.Text, 139)
        gActiveCAD.SetColor(ItemType.Text, colFacingBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back armhole points mirror the front: UArmMid is 1/8 toward center back from the
        ' shoulder and 3/4 below it. ArmscyeTop adds BChestWidth less 1/4 to UArmMid's X, halfway
        ' down to the arm depth plus BChestLevel.
        UArmMid.X = ShoulderPt.X - 1 / 8
        UArmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UArmMid.X - 1 / 4 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        ' A line joins gdpBArmscyeInt to ArmscyeTop, and gdBArmTop measures the undrawn upper arc.
        ' The strap tab runs StrapWidth from gdpBArmscyeInt toward center back.
        AddLineBP(gdpBArmscyeInt, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UArmMid, ArmscyeTop)

        dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        dpP0.Y = gdpBArmscyeInt.Y
        AddLineBP(gdpBArmscyeInt, dpP0)

        ' The arm depth's X is reset after CalcBackArmDepth. The lower armhole arc passes through
        ' a point 1/4 below ArmscyeTop, and its length plus gdBArmTop gives gdBArmLength.
        BArmDepth.X = -(gdBodyWidth - BChest)
        dpP1.X = ArmscyeTop.X
        dpP1.Y = (ArmscyeTop.Y - 1 / 4)

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)

        ' The side edge drops FacingWidth straight down from the arm depth.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
        AddLineBP(BArmDepth, BSideWaist)
        ' CFNone and CFZipperOL close with a horizontal edge to center back. Other closures draw a
        ' strip FacingWidth in from center back down to the fin.
        Select Case udtStyle.BClosure
            Case Closure.CFNone, Closure.CFZipperOL
                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y
                AddLineBP(dpP0, BSideWaist)
            Case Else
                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = (BArmDepth.Y - udtSetting.FacingWidth)
                dpP1.X = dpP0.X
                dpP1.Y = (BackFinLength)
                AddLineBP(dpP0, dpP1)
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = (BackFinLength)
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = (BackFinLength)
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = (Depth + 2)
        gsPieceName = "Facing Back"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        ' The piece is offset by -BHip, and gdBackXOffset takes dpP0.X as it is after
        ' SeparatePieces returns.
        dpP0.X = (-BHip)
        dpP0.Y = 0
        SeparatePieces(139, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Returns the spacing used for the strapless bust contour points. It grows by 1/8 for each
    ''' whole unit of chest circumference above an adjusted underbust.
    ''' </summary>
    Friend Function GetContourDist() As Double
        Dim Dist As Integer
        Dim Temper As String
        Dim UnderBust As Double
        ' Temper is the second character of the underbust after CInt, which rounds to the nearest
        ' whole number with ties going to even, so 32.5 becomes 32. For an underbust of 32.4 the
        ' text is "32" and Temper is "2".
        Temper = Mid(CStr(CInt(udtMeas.UnderBust)), 2, 1)
        ' An odd second digit adds 5 to the underbust and an even one adds 4, so 31 becomes 36 and
        ' 32.4 becomes 36.4.
        Select Case CInt(Temper)
            Case 1, 3, 5, 7, 9
                UnderBust = udtMeas.UnderBust + (5)
            Case Else
                UnderBust = udtMeas.UnderBust + (4)
        End Select
        ' Dist is the chest circumference minus the adjusted underbust, rounded by CInt and held
        ' at no less than 1. For example, ChestCir 38 against 36.4 gives CInt(1.6) = 2.
        Dist = CInt(udtMeas.ChestCir - UnderBust)
        If Dist < 1 Then Dist = 1
        ' For Dist 1 to 8 the result is (4 + Dist)/8, so 2 gives 3/4. Anything above 8 is capped
        ' at 12/8, and differences below 1 give 5/8 through the clamp above.
        Select Case Dist
            Case 1
                Return (5 / 8)
            Case 2
                Return (3 / 4)
            Case 3
                Return (7 / 8)
            Case 4
                Return (4 / 4)
            Case 5
                Return (9 / 8)
            Case 6
                Return (10 / 8)
            Case 7
                Return (11 / 8)
            Case 8
                Return (12 / 8)
            Case Else
                Return (12 / 8)
        End Select
    End Function

End Module
