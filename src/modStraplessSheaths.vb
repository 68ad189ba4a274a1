' Drafts strapless sheath and strapless dress bodice patterns as CAD boundary lines, arcs and
' markings on numbered layers: 100 center front, 101 bra bottom, 102 side front, 103 bra top, 104
' center back and 105 side back. Each front routine reads the measurement, setting and style
' globals, builds dart, contour and neckline points in the module-level fields, draws its pieces,
' then calls the matching back routine. The front hands its finished side-seam length
' (gdFSideseamLength) to the back, where the back arm-depth point is placed that distance from the
' back side waist so both side seams match. DressStraplessBack calls no GetExtensions, so it reads
' the BExtension left by whichever dress front called it. Center front lies at X = 0 and center
' back at X = -gdBodyWidth, and the sheath waist points sit at Y = 0.
Imports CADEngine

Module modStraplessSheaths
    ''' <summary>
    ''' Scratch points reused by every routine for temporary line ends, arc midpoints and offsets.
    ''' They are overwritten between most draw calls, so a value is only meaningful right after the
    ''' assignment that precedes its use.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest, Depth As Double
    Dim FSideWaist, BSideWaist As Point2d
    Dim FExtension As Double
    ''' <summary>
    ''' Upper and lower dart points filled by GetFrontDartPoint and GetBackDartPoint. The upper
    ''' front point anchors all the bust geometry, and the back waist darts are placed from the
    ''' lower back point's X.
    ''' </summary>
    Dim FUDartPoint, FLDartPoint, BUDartPoint, BLDartPoint As Point2d
    Dim MidShlth, BArmDepth As Point2d
    Dim CfNeckPt As Point2d
    ''' <summary>
    ''' General scratch points. P2 appears only in the curved-neckline seam-allowance trace.
    ''' </summary>
    Dim P0, P1, P2 As Point2d
    Dim LegLength As Double
    Dim Int1, Int2 As Point2d
    ''' <summary>
    ''' FHip - 0.75 is how far the front side waist sits from center front, and BHip - 0.75 is how
    ''' far the back side waist sits from center back.
    ''' </summary>
    Dim FHip, BHip, FWaist As Double
    ''' <summary>
    ''' Finished lengths come from GetSkirtFinLength or GetDressWaistLength. The dress drafts then
    ''' replace them with GetEmpireFinLength.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim FArmDepth As Point2d
    Dim BWDart, BExtension As Double
    Dim TopLDart, TopRDart, SideDartCenter, SideDartPt As Point2d
    Dim BChest, FWDart As Double
    Dim SideTop, SideBottom As Point2d
    Dim BustAdj, BWaist As Double
    ''' <summary>
    ''' LContour and RContour flank TopBod above the dart point. BLContour and BRContour sit one
    ''' BustRadius below it. CTContour and CBContour lie on center front, above and below the dart
    ''' height.
    ''' </summary>
    Dim TopBod, RContour, LContour, BLContour, BRContour, CTContour, CBContour As Point2d
    Dim SideDartAngle, CenterContourAngle, ContourDist As Double
    Dim RDartPt, LDartPt, TopNt, BotNt As Point2d
    Dim WaistRightDart, WaistLeftDart As Point2d
    ''' <summary>
    ''' Side-edge lengths of the bra top and bra bottom. The bra-top drafts add them to the
    ''' side-front segment to get the side-seam length handed to the back.
    ''' </summary>
    Dim TopSideLen, BotSideLen As Double
    ''' <summary>
    ''' CBraTop and CBraBot sit 1 beyond the center contour points on center front. BraBotPt is the
    ''' lower end of the side edge below the bust.
    ''' </summary>
    Dim CBraTop, CBraBot, BraBotPt As Point2d
    Dim TopAngle, BotAngle As Double
    ''' <summary>
    ''' HemAllowance is reset in each routine: 0 for garment type 1, HemWidth or SeamAll in the
    ''' bra-top drafts, and SeamAll in the dress drafts.
    ''' </summary>
    Dim HemAllowance, BackFinLength, SideFrontFinLength, SideBackFinLength As Double

    ''' <summary>
    ''' Drafts a two-piece front: center front on layer 100 and side front on layer 102. The
    ''' side-front top points are rotated about the dart point by the side dart angle, and the
    ''' resulting side seam length is passed to StraplessSheathBack. The measurement calls at the
    ''' top must run first, because every later point reads the fields they fill.
    ''' </summary>
    Friend Sub StraplessSheathFront()
        Dim CE As Point2d
        Dim CI, pt1 As Point2d
        Dim EndAngle As Long = 0
        ' FExtension from here feeds DrawAlternateCenterFront below.
        GetExtensions(FExtension, BExtension)
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' Only BodyType 0 gets a cup adjustment. Other body types keep BustAdj at 0. Every
        ' "BustAdj * 2" below uses it: BustAdj 0.25 raises the dart and contour points by 0.5.
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then modDartCalculations.BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)
        modNecklineCalculations.CalcNeckline()
        ' CalcNeckShoulderPoints takes BustAdj, so the cup adjustment must already be set when it
        ' runs.
        CalcNeckShoulderPoints(BustAdj)
        ' The waist dart width spreads the two waist-dart legs FWDart / 2 each side of the dart
        ' point's X further down.
        FWDart = modSheathWaistDarts.GetFrontDartWidth(FWaist, FHip)
        ContourDist = modNecklineFacingsSheaths.GetContourDist()
        'Get Hemallowance
        If giGarmentType = 1 Then HemAllowance = 0
        ' Resets the shared vertical sloper offset before anything is drawn.
        gdSloperYOffset = 0
        ' Depth is two-thirds of Cf, e.g. Cf 15 gives 10. It is the chest height used for the
        ' arm-depth and side-seam points.
        Depth = udtMeas.Cf / 3 * 2
        ' RDartPt and LDartPt sit 0.25 either side of the dart point, raised by the cup lift. The
        ' arcs that locate the upper notches start from them.
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + BustAdj * 2
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + BustAdj * 2
        ' Fills the side dart points plus starting values for FSideWaist and FArmDepth. FArmDepth
        ' is pulled toward this FSideWaist before FSideWaist is reset to the hip-based point.
        modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
        ' Opening angle at the dart point between the two side dart points. Side-front points are
        ' rotated by it further down.
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
        ' Provisional side length from the chest point at Depth to the back side-waist X. For
        ' example, gdBodyWidth 20 and BHip 9.75 put dpP1 at X = -11. The value is reassigned after
        ' the rotation below.
        dpP0.X = -FChest : dpP0.Y = Depth : dpP1.X = -(gdBodyWidth - (BHip - 0.75)) : dpP1.Y = 0
        gdFSideseamLength = LINELENGTH(dpP0, dpP1)
        ' Arm depth starts at chest width and Depth, raised by BustAdj * 2 and lowered by Armdrop.
        ' It then moves 0.5 toward FSideWaist, shifts 0.5 in +X and is raised by BustAdj * 2 a
        ' second time.
        FArmDepth.X = -FChest : FArmDepth.Y = Depth + BustAdj * 2 - udtSetting.Armdrop
        Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5 : FArmDepth.Y = FArmDepth.Y + BustAdj * 2

        ' Waist dart legs straddle the dart point's X at the waist. For example, a dart X of -3.5
        ' with FWDart 1 gives a right leg at -3.0 and a left leg at -4.0.
        WaistRightDart.X = FUDartPoint.X + FWDart / 2 : WaistRightDart.Y = 0
        WaistLeftDart.X = FUDartPoint.X - FWDart / 2 : WaistLeftDart.Y = 0

        ' TopBod is where the line from the mid-shoulder to the dart point crosses the horizontal
        ' through FArmDepth; dpP0 differs from FArmDepth only in X. TopBod is then moved 1 back
        ' toward the shoulder.
        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)
        dpP0.X = FArmDepth.X + 1 : dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        ' LContour and RContour are ContourDist / 2 from TopBod, turned by -gdRAngle and gdRAngle
        ' from the TopBod-to-dart direction, so they land on opposite sides of that line.
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        ' Center-front contour points sit (ContourDist - 0.125) / 2 above and below the dart
        ' height, plus the cup lift. For example, dart Y 6, ContourDist 1.125 and BustAdj 0 give
        ' 6.5 and 5.5.
        CTContour.X = 0
        CTContour.Y = FUDartPoint.Y + (ContourDist - 0.125) / 2 + BustAdj * 2
        CBContour.X = 0
        CBContour.Y = FUDartPoint.Y - (ContourDist - 0.125) / 2 + BustAdj * 2
        ' CI, the neckline point on the center-front side, is RContour swung about the dart point
        ' by the angle between the two center-front contour points, at RContour's own distance
        ' from the dart point.
        CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)
        LegLength = LINELENGTH(RContour, FUDartPoint)
        LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, CI)
        ' Lower contour points lie ContourDist / 2 either side of the dart X and one bust radius
        ' below the dart point.
        BRContour.X = FUDartPoint.X + ContourDist / 2
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - ContourDist / 2
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        ' TopNt is the notch 2 along the arc that starts at RDartPt, passes a point 0.25 above it
        ' and ends at CI.
        dpP0.X = RDartPt.X : dpP0.Y = RDartPt.Y + 0.25
        LocatePtArc(RDartPt, dpP0, CI, 2, TopNt)

        'Draw front CB neckline
        gActiveCAD.SetLayer(-1, 100)
        ' Every AddLineBP and AddArcBP below lands on layer 100 in colUFront until the layer is
        ' switched.
        gActiveCAD.SetColor(-1, colUFront)
        ' Styleline 2 and 3 lower the center-front neck point by FNeckDepth from CI's height.
        ' Other styles keep it level with CI.
        Select Case udtStyle.Styleline
            Case 2, 3 : CfNeckPt.X = 0 : CfNeckPt.Y = CI.Y - udtSetting.FNeckDepth
            Case Else : CfNeckPt.X = 0 : CfNeckPt.Y = CI.Y
        End Select
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
        ' Applies the same rule again after DrawAlternateCenterFront, so the neckline cases below
        ' start from the CI-based value.
        Select Case udtStyle.Styleline
            Case 2, 3 : CfNeckPt.X = 0 : CfNeckPt.Y = CI.Y - udtSetting.FNeckDepth
            Case Else : CfNeckPt.X = 0 : CfNeckPt.Y = CI.Y
        End Select

        ' Styleline 2 draws a straight neckline from CI to the lowered point, 3 a curved one, and
        ' other styles a level line from center front to CI. With closure 0 or 5 the edge becomes
        ' markings. When SeamAll is positive, a line offset by SeamAll is also traced to where it
        ' meets the center-front line (X = 0, Y 0 to 20), and that point ends the DrawCF mark.
        ' Other closures add the edge straight to the boundary.
        Select Case udtStyle.Styleline
            Case 2
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    DrawMarkings(CI, CfNeckPt)
                    If udtSetting.SeamAll > 0 Then
                        Locate(CI, CfNeckPt, udtSetting.SeamAll, P0)
                        Locate(CfNeckPt, CI, udtSetting.SeamAll, P1)
                        LinePt(CI, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 20
                        FindInt(dpP0, dpP1, P0, P1, Int1)
                        DrawMarkings(P0, Int1)
                        DrawCF(CfNeckPt, Int1)
                        Locate(CI, TopNt, udtSetting.SeamAll, CE)
                        LinePt(CI, CE, udtSetting.SeamAll, -gdRAngle, CE)
                        DrawMarkings(P0, CE)
                    End If
                Else
                    AddLineBP(CI, CfNeckPt)
                End If
            Case 3
                ' The curve's middle point is 0.25 in +X from CI for necklines shallower than 4.
                ' Otherwise it is 0.25 above the lowered center-front point.
                If udtSetting.FNeckDepth < 4 Then
                    dpP1.X = CI.X + 0.25 : dpP1.Y = CI.Y
                Else
                    dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + 0.25
                End If
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    DrawArcMarkings(CI, dpP1, CfNeckPt)
                    If udtSetting.SeamAll > 0 Then
                        ' The seam-allowance curve steps SeamAll along the neckline arc from each
                        ' end and offsets those points SeamAll at right angles. The arc through
                        ' them is intersected with the center-front line, and Int1 is the hit.
                        LocatePtArc(CI, dpP1, CfNeckPt, udtSetting.SeamAll, P0)
                        LocatePtArc(CfNeckPt, dpP1, CI, udtSetting.SeamAll, P1)
                        LinePt(CI, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P2)
                        LinePt(P0, CI, udtSetting.SeamAll, gdRAngle, pt1)
                        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 20
                        FindArcInt(dpP0, dpP1, P2, pt1, P0, Int1, Int2, EndAngle)
                        DrawArcMarkings(P0, pt1, Int1)
                        DrawCF(CfNeckPt, Int1)
                        ' CE carries the seam-allowance line onto the upper edge: SeamAll from CI
                        ' toward TopNt, then turned a right angle, so the marking from P0 meets
                        ' it.
                        Locate(CI, TopNt, udtSetting.SeamAll, CE)
                        LinePt(CI, CE, udtSetting.SeamAll, -gdRAngle, CE)
                        DrawMarkings(P0, CE)
                    End If
                Else
                    AddArcBP(CI, dpP1, CfNeckPt)
                End If
            Case Else
                dpP0.X = 0 : dpP0.Y = CI.Y
                AddLineBP(dpP0, CI)
        End Select


        ' The upper notch is marked and joined to CI to finish the top edge of the center-front
        ' piece.
        FilledRectangleMarking(TopNt)
        AddLineBP(CI, TopNt)

        ' BotNt is 2 from the dart point along the line to the right waist dart leg. TopNt and
        ' BotNt are the notches on the center-front side of the princess seam.
        Locate(FUDartPoint, WaistRightDart, 2, BotNt)
        Locate(FUDartPoint, WaistRightDart, 3, P0)
        P0.X = P0.X + 0.188
        FilledRectangleMarking(BotNt)
        ' The princess curve from TopNt to BotNt passes through a point 0.05 in -X and 0.25 below
        ' TopNt.
        dpP0.X = TopNt.X - 0.05 : dpP0.Y = TopNt.Y - 0.25
        AddArcBP(TopNt, dpP0, BotNt)
        ' The piece closes from BotNt through BRContour down to the right waist dart leg, which is
        ' marked as a dart end.
        AddLineBP(BRContour, BotNt)
        AddLineBP(WaistRightDart, BRContour)
        FilledRectangleMarking(WaistRightDart)

        'Add piece for Cloned Front
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength
                    Case 1, 3
                        dpP0.X = 0 : dpP0.Y = WaistRightDart.Y
                        AddLineBP(WaistRightDart, dpP0)
                End Select
            Case 5
                If udtStyle.ULength = 1 Then
                    dpP0.X = 0 : dpP0.Y = WaistRightDart.Y
                    AddLineBP(WaistRightDart, dpP0)
                End If
        End Select
        ' Garment type 1 gets waist-line sloper markings from the center-front waist to the right
        ' dart leg. The offset argument works out to -2.
        If giGarmentType = 1 Then
            dpP0.X = 0 : dpP0.Y = 0
            gsPieceName = "Waist Line"
            DrawSloperMarkings(dpP0, WaistRightDart, dpP0.X - 2)
        End If

        ' Everything from here to the labels is drawn on layer 102, the side-front piece.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' LContour and FArmDepth are rotated about the dart point by SideDartAngle, each at its
        ' current distance, so the side-front top follows the rotated side.
        LegLength = LINELENGTH(LContour, FUDartPoint)
        LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
        ' FSideWaist is reset to the hip-based side point, e.g. FHip 10 gives X = -9.25, replacing
        ' the value CalcSheathSideBustDart returned.
        FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = 0
        AddLineBP(FArmDepth, FSideWaist)
        ' This length, measured after the rotation, is what StraplessSheathBack receives. The back
        ' side seam is cut to it.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
        dpP1.X = FSideWaist.X + 0.25 : dpP1.Y = 0
        RectangleMarking(FSideWaist)

        ' The side front's dart edge runs from the left waist dart leg up to BLContour.
        AddLineBP(WaistLeftDart, BLContour)
        FilledRectangleMarking(WaistLeftDart)
        ' The top edge arcs from FArmDepth to LContour, through a point 0.25 along
        ' LContour-to-FArmDepth raised by 0.05.
        Locate(LContour, FArmDepth, 0.25, P0) : P0.Y = P0.Y + 0.05
        AddArcBP(FArmDepth, P0, LContour)
        ' The side-front notch is 2 along the arc from LDartPt toward LContour. If that lands
        ' below LDartPt, the arc is walked with -2 so the notch ends above the dart point.
        dpP0.X = LDartPt.X : dpP0.Y = LDartPt.Y + 0.25
        LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
        If TopNt.Y < LDartPt.Y Then LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)

        FilledRectangleMarking(TopNt)
        AddLineBP(LContour, TopNt)

        ' Matching lower notch, 2 from the dart point toward the left dart leg.
        Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
        Locate(FUDartPoint, WaistLeftDart, 3, P0)
        P0.X = P0.X - 0.188
        Locate(BotNt, WaistLeftDart, 0.25, P0)
        LinePt(BotNt, P0, 0.25, -gdRAngle, P0)

        FilledRectangleMarking(BotNt)
        ' Mirror of the center-front princess curve: the midpoint is 0.05 in +X and 0.25 below
        ' TopNt.
        dpP0.X = TopNt.X + 0.05 : dpP0.Y = TopNt.Y - 0.25
        AddArcBP(TopNt, dpP0, BotNt)
        AddLineBP(BotNt, BLContour)

        ' Add Waist Line Sloper Markings
        If giGarmentType = 1 Then
            gsPieceName = "Waist Line"
            ' The offset argument is dpP0.X - 2. dpP0 still holds the arc midpoint just set, so
            ' this is TopNt.X + 0.05 - 2.
            DrawSloperMarkings(WaistLeftDart, FSideWaist, dpP0.X - 2)
        End If

        ' The grain line runs vertically 2 in +X from the side waist, from 2 below arm depth to 1
        ' beyond FrontFinLength.
        dpP0.X = FSideWaist.X + 2 : dpP0.Y = FArmDepth.Y - 2
        dpP1.X = FSideWaist.X + 2 : dpP1.Y = FrontFinLength + 1
        DrawGrainLine(dpP0, dpP1)

        If udtStyle.NumFTorsoDarts > 1 Then
            modSheathWaistDarts.SheathFrontWaistDarts()
        End If

        ' Garment type 5 gets no skirt and no seam lines here. Other types get the princess skirt
        ' under both pieces, plus seams on layers 100 and 102 when SeamAll is positive.
        If giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

        gsPieceName = "Front"
        dpP0.X = FUDartPoint.X + 1 : dpP0.Y = FSideWaist.Y + 3
        DrawStyleText(dpP0, 100)

        gsPieceName = "Side Front"
        dpP0.X = FSideWaist.X + 2 : dpP0.Y = FSideWaist.Y + 3
        DrawText(dpP0, 102)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        ' Only the side front is moved, by the offset GetSeparatePiecesFrontOffset fills; the
        ' center front stays where it was drawn.
        GetSeparatePiecesFrontOffset(dpP0)
        SeparatePieces(102, dpP0)

        'Calculate Straples Sheath Back
        StraplessSheathBack(gdFSideseamLength)
    End Sub
    ''' <summary>
    ''' Draws the center back (layer 104) and side back (layer 105). The parameter shadows the
    ''' global of the same name and fixes the back side-seam length. Finished lengths, dart points,
    ''' chest, hip and waist are re-read here rather than taken from the front.
    ''' </summary>
    Friend Sub StraplessSheathBack(gdFSideseamLength As Double)

        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)
        ' Garment type 1 drops the hem. Type 3 with ULength 3 sets all four finished lengths to
        ' RaiseWaist, and every type 3 takes its hem from GetHemAllowance. Other types keep
        ' GetSkirtFinLength's values.
        Select Case giGarmentType
            Case 1 : HemAllowance = 0
            Case 3
                If udtStyle.ULength = 3 Then
                    FrontFinLength = udtSetting.RaiseWaist
                    BackFinLength = udtSetting.RaiseWaist
                    SideFrontFinLength = udtSetting.RaiseWaist
                    SideBackFinLength = udtSetting.RaiseWaist
                End If
                modCalcSkirtLengths.GetHemAllowance(HemAllowance)
        End Select

        Depth = udtMeas.Cf / 3 * 2

        ' BArmDepth starts BChest - 0.5 from center back, at Depth less Armdrop. For example,
        ' gdBodyWidth 20 and BChest 9.5 give X = -11.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth - udtSetting.Armdrop
        ' dpP1 is a waist point BWaist + BWDart - 0.375 from center back. For example, 20, 7 and 1
        ' give X = -12.375. BArmDepth is then pulled to gdFSideseamLength from it, which sets the
        ' height of the dart tops.
        dpP1.X = -(gdBodyWidth - BWDart - BWaist + 0.375) : dpP1.Y = 0
        Locate(dpP1, BArmDepth, gdFSideseamLength, BArmDepth)
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75)) : BSideWaist.Y = 0
        WaistRightDart.X = BLDartPoint.X + BWDart / 2 : WaistRightDart.Y = 0
        WaistLeftDart.X = BLDartPoint.X - BWDart / 2 : WaistLeftDart.Y = 0

        'Right Dart
        dpP0.X = BLDartPoint.X : dpP0.Y = Depth - 1 : dpP1.X = BLDartPoint.X : dpP1.Y = -udtSetting.LBDartLength
        ' The dart centerline is the vertical at BLDartPoint.X, from Depth - 1 down to
        ' -LBDartLength. The top edge runs from center back, 1 below arm depth, to BArmDepth.
        ' Their intersection Int1 is the dart top.
        P0.X = -gdBodyWidth : P0.Y = BArmDepth.Y - 1 : P1.X = BArmDepth.X : P1.Y = BArmDepth.Y

        FindInt(dpP0, dpP1, P0, P1, Int1)
        ' Dart tops sit 0.375 either side of Int1 along the top edge. TopLDart is then slid along
        ' its own leg so both legs have TopRDart's leg length.
        Locate(Int1, P0, 0.375, TopLDart)
        Locate(Int1, P0, -0.375, TopRDart)
        LegLength = LINELENGTH(TopRDart, WaistRightDart)
        Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)
        ' The center-back top point is level with the adjusted left dart top.
        Dim BNPt As Point2d
        BNPt.X = -gdBodyWidth
        BNPt.Y = TopLDart.Y

        ' BExtension from here sets the center-back extension drawn next.
        GetExtensions(FExtension, BExtension)

        DrawAlternateCenterBack(BNPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The center-back piece runs from center back along the top to the left dart top, then
        ' down the dart leg to the waist, with a circle dart marking.
        dpP0.X = -gdBodyWidth : dpP0.Y = TopLDart.Y
        AddLineBP(dpP0, TopLDart)
        AddLineBP(WaistLeftDart, TopLDart)
        FilledCircleMarking(WaistLeftDart)

        ' Add Waist Line Sloper Markings
        If giGarmentType = 1 Then
            dpP0.X = -gdBodyWidth : dpP0.Y = 0
            gsPieceName = "Waist Line"
            DrawSloperMarkings(dpP0, WaistLeftDart, dpP0.X + 2)
        End If

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' BArmDepth is placed again, gdFSideseamLength from the hip-based BSideWaist toward its
        ' current position, so the side back's seam equals the front's.
        dpP0.X = BArmDepth.X : dpP0.Y = BArmDepth.Y
        Locate(BSideWaist, dpP0, gdFSideseamLength, BArmDepth)
        ' The side back's top edge arcs from TopRDart to BArmDepth, through a point 0.25 in +X of
        ' TopRDart.
        dpP0.X = TopRDart.X + 0.25 : dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)

        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, TopRDart)
        FilledCircleMarking(WaistRightDart)
        RectangleMarking(BSideWaist)

        ' Add Waist Line Sloper Markings
        If giGarmentType = 1 Then
            gsPieceName = "Waist Line"
            DrawSloperMarkings(WaistRightDart, BSideWaist, WaistRightDart.X + 2)
        End If

        ' The grain line is 2 toward center back from BArmDepth and runs to 1 beyond
        ' BackFinLength.
        dpP0.X = BArmDepth.X - 2 : dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2 : dpP1.Y = BackFinLength + 1
        DrawGrainLine(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 1 Then
            modSheathWaistDarts.SheathBackWaistDarts()
        End If

        ' Type 5 skips the back skirt and back seams, matching the front.
        If giGarmentType <> 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

        dpP0.X = -gdBodyWidth + 1 : dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Center Back"
        DrawText(dpP0, 104)
        dpP0.X = BSideWaist.X - 3 : dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' The side back moves by the back offset. The center back then moves by that offset less 5
        ' in X, so it lands 5 further in -X.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        dpP0.X = dpP0.X - 5
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a four-piece front: bra top (103) and bra bottom (101) around the bust, center front
    ''' (100) below the bra bottom, and side front (102). The side-seam length handed to
    ''' StraplessSheathBack is the sum of the three side edges.
    ''' </summary>
    Friend Sub StraplessSheathBraTopFront()
        modCalcSkirtLengths.GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)
        modNecklineCalculations.CalcNeckline()
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then modDartCalculations.BustCupAdjustment(BustAdj)
        CalcNeckShoulderPoints(BustAdj)
        'Get Hemallowance
        Select Case giGarmentType
            Case 7 : HemAllowance = udtSetting.HemWidth
            Case Else : HemAllowance = udtSetting.SeamAll
        End Select
        ContourDist = modNecklineFacingsSheaths.GetContourDist()
        Depth = udtMeas.Cf / 3 * 2
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + BustAdj * 2
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + BustAdj * 2

        ' Must run before FSideWaist is reset, because its SideTop, SideBottom and FArmDepth
        ' outputs are adjusted next.
        modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = 0
        'FArmDepth: FirstPoint Input: 2nd- input: to determine 1st, 3rd- 1/2 the length of the strap width.
        Locate(FArmDepth, SideTop, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5
        ' SideTop and SideBottom each move 0.5 toward the dart point. LegLength, from the adjusted
        ' arm depth to SideTop, is laid off from SideBottom toward the side waist to place
        ' BraBotPt.
        Locate(SideTop, FUDartPoint, 0.5, SideTop)
        LegLength = LINELENGTH(FArmDepth, SideTop)
        Locate(SideBottom, FUDartPoint, 0.5, SideBottom)
        Locate(SideBottom, FSideWaist, LegLength, BraBotPt)

        ' FWDart is half of (FHip - 0.75) - FWaist. For example, FHip 10 and FWaist 7.25 give 1,
        ' split 0.5 each side of the dart point.
        FWDart = ((FHip - 0.75) - FWaist) / 2
        WaistRightDart.X = FUDartPoint.X + FWDart / 2 : WaistRightDart.Y = 0
        WaistLeftDart.X = FUDartPoint.X - FWDart / 2 : WaistLeftDart.Y = 0

        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)
        dpP0.X = FArmDepth.X + 1 : dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        CTContour.X = 0 : CTContour.Y = FUDartPoint.Y + (ContourDist - 0.125) / 2 + BustAdj * 2
        CBContour.X = 0 : CBContour.Y = FUDartPoint.Y - (ContourDist - 0.125) / 2 + BustAdj * 2
        ' The bra centers extend the contour points by 1. With the earlier example, 6.5 and 5.5
        ' become 7.5 and 4.5.
        CBraTop.X = 0 : CBraTop.Y = FUDartPoint.Y + (ContourDist - 0.125) / 2 + BustAdj * 2 + 1
        CBraBot.X = 0 : CBraBot.Y = FUDartPoint.Y - (ContourDist - 0.125) / 2 + BustAdj * 2 - 1
        BRContour.X = FUDartPoint.X + ContourDist / 2 : BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - ContourDist / 2 : BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius

        ' The side points are rotated about the dart point by these angles: TopAngle is between
        ' the upper contour points, BotAngle between the lower ones.
        TopAngle = CalcAngle(FUDartPoint, LContour, RContour)
        BotAngle = CalcAngle(FUDartPoint, BLContour, BRContour)
        ' Layer 103, the bra top. Its top edge arcs from CBraTop to RContour, and its center edge
        ' runs from 0.25 below the dart point through CTContour up to CBraTop.
        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        dpP1.X = RContour.X + 0.25 : dpP1.Y = RContour.Y
        AddArcBP(CBraTop, dpP1, RContour)

        dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y - 0.25
        dpP1.X = FUDartPoint.X + 0.25 : dpP1.Y = FUDartPoint.Y - 0.25
        AddArcBP(dpP0, dpP1, CTContour)
        AddLineBP(CTContour, CBraTop)

        ' SideTop and FArmDepth are rotated by TopAngle. TopSideLen is the side edge between them
        ' after rotation.
        LegLength = LINELENGTH(SideTop, FUDartPoint)
        LinePt(FUDartPoint, SideTop, LegLength, TopAngle, SideTop)
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, TopAngle, FArmDepth)

        AddLineBP(SideTop, FArmDepth)
        TopSideLen = LINELENGTH(SideTop, FArmDepth)

        ' LContour, raised 0.15, serves only as the midpoint of the top arc from FArmDepth to
        ' RContour.
        LContour.Y = LContour.Y + 0.15
        AddArcBP(FArmDepth, LContour, RContour)
        ' The bra top's lower edge arcs from SideTop, through a point 0.25 in from the side edge,
        ' to 0.25 below the dart point.
        Locate(SideTop, FArmDepth, 0.25, P0)
        LinePt(SideTop, P0, 0.25, -gdRAngle, P0)
        dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y - 0.25
        AddArcBP(SideTop, P0, dpP0)

        ' Layer 101, the bra bottom. Its center edge runs from CBraBot to CBContour and arcs to a
        ' point 0.25 above the dart point.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        AddLineBP(CBraBot, CBContour)

        dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X + 0.25 : dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, dpP1, CBContour)

        ' SideBottom is rotated by BotAngle, and the rotated BraBotPt goes to dpP0 while BraBotPt
        ' itself is unchanged.
        LegLength = LINELENGTH(SideBottom, FUDartPoint)
        LinePt(FUDartPoint, SideBottom, LegLength, BotAngle, SideBottom)

        LegLength = LINELENGTH(BraBotPt, FUDartPoint)
        LinePt(FUDartPoint, BraBotPt, LegLength, BotAngle, dpP0)

        ' P0 is the midpoint of the bra bottom's upper arc: 0.25 in from SideBottom at a right
        ' angle, raised 0.1.
        Locate(SideBottom, dpP0, 0.25, P0)
        LinePt(SideBottom, P0, 0.25, gdRAngle, P0) : P0.Y = P0.Y + 0.1
        AddLineBP(SideBottom, dpP0)
        BotSideLen = LINELENGTH(SideBottom, dpP0)
        ' The bra bottom's lower edge runs from the rotated side point to the right dart column at
        ' BRContour's height. Its length is kept in LegLength for the side front.
        dpP1.X = WaistRightDart.X : dpP1.Y = BRContour.Y
        AddLineBP(dpP0, dpP1)
        LegLength = LINELENGTH(dpP0, dpP1)
        dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X - 0.25 : dpP1.Y = FUDartPoint.Y + 0.25
        ' The bra bottom's upper edge runs from 0.25 above the dart point, through P0, to
        ' SideBottom.
        AddArcBP(dpP0, P0, SideBottom)


        ' The bottom curve runs from the right dart column to CBraBot. The same arc is added again
        ' on layer 100, so the center front shares this edge.
        dpP0.X = WaistRightDart.X : dpP0.Y = BRContour.Y
        dpP1.X = WaistRightDart.X + 0.25 : dpP1.Y = BRContour.Y + 0.05
        AddArcBP(dpP0, dpP1, CBraBot)
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' BraBotPt is moved to LegLength from the left dart column at BLContour's height. The side
        ' front's top edge then equals the bra bottom's lower edge.
        dpP1.X = WaistLeftDart.X : dpP1.Y = BLContour.Y
        Locate(dpP1, BraBotPt, LegLength, BraBotPt)
        AddLineBP(BraBotPt, dpP1)

        AddLineBP(BraBotPt, FSideWaist)
        LegLength = LINELENGTH(BraBotPt, FSideWaist)
        ' The front side seam is the three segments added, e.g. 2 + 2 + 5 = 9.
        gdFSideseamLength = TopSideLen + BotSideLen + LegLength

        ' The side front's center edge is the left dart column, from the waist up to BLContour's
        ' height.
        dpP0.X = WaistLeftDart.X : dpP0.Y = 0
        dpP1.X = WaistLeftDart.X : dpP1.Y = BLContour.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = FSideWaist.X + 2 : dpP0.Y = FSideWaist.Y - 2
        dpP1.X = dpP0.X : dpP1.Y = FrontFinLength + 1
        DrawGrainLine(dpP0, dpP1)

        ' Layer 100, the center front: a line from (0, FrontFinLength) up to CBraBot, the right
        ' dart column from the waist to BRContour's height, and the shared bottom curve.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0 : dpP0.Y = FrontFinLength
        AddLineBP(dpP0, CBraBot)
        dpP0.X = WaistRightDart.X : dpP0.Y = 0
        dpP1.X = WaistRightDart.X : dpP1.Y = BRContour.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = WaistRightDart.X : dpP0.Y = BRContour.Y
        dpP1.X = WaistRightDart.X + 0.25 : dpP1.Y = BRContour.Y + 0.05
        AddArcBP(dpP0, dpP1, CBraBot)

        'Markout final length of bodice to seam allowance 
        If udtSetting.SeamAll > 0 Then
            ' Hem markings: a vertical at X = SeamAll from FrontFinLength moving by HemAllowance,
            ' and a horizontal from center front to it at FrontFinLength - HemAllowance.
            dpP0.X = udtSetting.SeamAll : dpP0.Y = FrontFinLength
            dpP1.X = udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = 0 : dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' Type 5 skips the skirt and, below, all four seam passes.
        If giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)

        'ADD TEXT
        dpP0.X = FUDartPoint.X + 2 : dpP0.Y = FSideWaist.Y
        gsPieceName = "Center Front"
        DrawStyleText(dpP0, 100)

        dpP0.X = FSideWaist.X + 3 : dpP0.Y = FSideWaist.Y - 2
        gsPieceName = "Side Front"
        DrawText(dpP0, 102)

        dpP0.X = CBraTop.X - 3 : dpP0.Y = CBraTop.Y
        gsPieceName = "Bra Top"
        drawtext(dpP0, 103)

        dpP0.X = CBraBot.X - 3 : dpP0.Y = CBraBot.Y
        gsPieceName = "Bra Bottom"
        drawtext(dpP0, 101)

        'ADD seam line markings
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

        ' Fixed offsets: side front 4 in -X, bra top 10 in -X and 5 up, bra bottom 5 up; the
        ' center front stays.
        dpP0.X = -4 : dpP0.Y = 0
        SeparatePieces(102, dpP0)
        dpP0.X = -10 : dpP0.Y = 5
        SeparatePieces(103, dpP0)
        dpP0.X = 0 : dpP0.Y = 5
        SeparatePieces(101, dpP0)

        StraplessSheathBack(gdFSideseamLength)
    End Sub
    ''' <summary>
    ''' Dress version of the bra-top front. Lengths come from GetDressWaistLength and then
    ''' GetEmpireFinLength, and no skirt is drawn. The empire waistline is added before seams, seams
    ''' depend only on SeamAll, and it ends by calling DressStraplessBack, which uses the BExtension
    ''' set here.
    ''' </summary>
    Friend Sub StraplessDressBraTopFront()
        modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then modDartCalculations.BustCupAdjustment(BustAdj)
        modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)
        modNecklineCalculations.CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        ' BExtension from this call is what DressStraplessBack later reads.
        GetExtensions(FExtension, BExtension)
        ContourDist = modNecklineFacingsSheaths.GetContourDist()
        Depth = udtMeas.Cf / 3 * 2
        HemAllowance = udtSetting.SeamAll
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + BustAdj * 2
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + BustAdj * 2

        modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

        FSideWaist.X = -(FHip - 0.75) : FSideWaist.Y = 0
        'FArmDepth: FirstPoint Input: 2nd- input: to determine 1st, 3rd- 1/2 the length of the strap width.
        Locate(FArmDepth, SideTop, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5
        Locate(SideTop, FUDartPoint, 0.5, SideTop)
        LegLength = LINELENGTH(FArmDepth, SideTop)
        Locate(SideBottom, FUDartPoint, 0.5, SideBottom)
        ' BraBotPt keeps this position. The side front's top edge below runs from it straight to
        ' the left dart column.
        Locate(SideBottom, FSideWaist, LegLength, BraBotPt)

        ' FWDart follows the same half-difference rule as the sheath bra top.
        FWDart = ((FHip - 0.75) - FWaist) / 2
        WaistRightDart.X = FUDartPoint.X + FWDart / 2 : WaistRightDart.Y = 0
        WaistLeftDart.X = FUDartPoint.X - FWDart / 2 : WaistLeftDart.Y = 0
        ' The finished lengths are replaced by the empire values here. FrontFinLength from this
        ' call positions the center-front bottom, the grain line and the hem markings.
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        gdSloperYOffset = 0

        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)
        dpP0.X = FArmDepth.X + 1 : dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        CTContour.X = 0 : CTContour.Y = FUDartPoint.Y + (ContourDist - 0.125) / 2 + BustAdj * 2
        CBContour.X = 0 : CBContour.Y = FUDartPoint.Y - (ContourDist - 0.125) / 2 + BustAdj * 2
        CBraTop.X = 0 : CBraTop.Y = FUDartPoint.Y + (ContourDist - 0.125) / 2 + BustAdj * 2 + 1
        CBraBot.X = 0 : CBraBot.Y = FUDartPoint.Y - (ContourDist - 0.125) / 2 + BustAdj * 2 - 1
        BRContour.X = FUDartPoint.X + ContourDist / 2 : BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - ContourDist / 2 : BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius

        ' The same top and bottom contour angles as the sheath bra top. The side points are
        ' rotated by them below.
        TopAngle = CalcAngle(FUDartPoint, LContour, RContour)
        BotAngle = CalcAngle(FUDartPoint, BLContour, BRContour)
        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        dpP1.X = RContour.X + 0.25 : dpP1.Y = RContour.Y
        AddArcBP(CBraTop, dpP1, RContour)

        dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y - 0.25
        dpP1.X = FUDartPoint.X + 0.25 : dpP1.Y = FUDartPoint.Y - 0.25
        AddArcBP(dpP0, dpP1, CTContour)
        AddLineBP(CTContour, CBraTop)

        LegLength = LINELENGTH(SideTop, FUDartPoint)
        LinePt(FUDartPoint, SideTop, LegLength, TopAngle, SideTop)
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, TopAngle, FArmDepth)

        AddLineBP(SideTop, FArmDepth)
        TopSideLen = LINELENGTH(SideTop, FArmDepth)

        LContour.Y = LContour.Y + 0.15
        AddArcBP(FArmDepth, LContour, RContour)
        Locate(SideTop, FArmDepth, 0.25, P0)
        LinePt(SideTop, P0, 0.25, -gdRAngle, P0)
        dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y - 0.25
        AddArcBP(SideTop, P0, dpP0)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        AddLineBP(CBraBot, CBContour)

        dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X + 0.25 : dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, dpP1, CBContour)

        LegLength = LINELENGTH(SideBottom, FUDartPoint)
        LinePt(FUDartPoint, SideBottom, LegLength, BotAngle, SideBottom)

        LegLength = LINELENGTH(BraBotPt, FUDartPoint)
        LinePt(FUDartPoint, BraBotPt, LegLength, BotAngle, dpP0)

        Locate(SideBottom, dpP0, 0.25, P0)
        LinePt(SideBottom, P0, 0.25, gdRAngle, P0) : P0.Y = P0.Y + 0.1
        AddLineBP(SideBottom, dpP0)
        ' BotSideLen is the bra bottom's side edge after rotation by BotAngle.
        BotSideLen = LINELENGTH(SideBottom, dpP0)
        dpP1.X = WaistRightDart.X : dpP1.Y = BRContour.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = FUDartPoint.X : dpP0.Y = FUDartPoint.Y + 0.25
        dpP1.X = FUDartPoint.X - 0.25 : dpP1.Y = FUDartPoint.Y + 0.25
        AddArcBP(dpP0, P0, SideBottom)


        dpP0.X = WaistRightDart.X : dpP0.Y = BRContour.Y
        dpP1.X = WaistRightDart.X + 0.25 : dpP1.Y = BRContour.Y + 0.05
        AddArcBP(dpP0, dpP1, CBraBot)
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        AddLineBP(BraBotPt, FSideWaist)
        LegLength = LINELENGTH(BraBotPt, FSideWaist)
        ' The side-seam sum, bra top plus bra bottom plus side front, stays in gdFSideseamLength
        ' for DressStraplessBack.
        gdFSideseamLength = TopSideLen + BotSideLen + LegLength

        ' The side front's center edge is the left dart column from the waist to BLContour's
        ' height, then across to BraBotPt.
        dpP0.X = WaistLeftDart.X : dpP0.Y = 0
        dpP1.X = WaistLeftDart.X : dpP1.Y = BLContour.Y
        AddLineBP(dpP0, dpP1)

        dpP1.X = WaistLeftDart.X : dpP1.Y = BLContour.Y
        AddLineBP(BraBotPt, dpP1)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0 : dpP0.Y = FrontFinLength
        AddLineBP(dpP0, CBraBot)
        dpP0.X = WaistRightDart.X : dpP0.Y = 0
        dpP1.X = WaistRightDart.X : dpP1.Y = BRContour.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = WaistRightDart.X : dpP0.Y = BRContour.Y
        dpP1.X = WaistRightDart.X + 0.25 : dpP1.Y = BRContour.Y + 0.05
        AddArcBP(dpP0, dpP1, CBraBot)

        dpP0.X = FSideWaist.X - 1 : dpP0.Y = FSideWaist.Y + 2
        dpP1.X = FSideWaist.X - 1 : dpP1.Y = FrontFinLength + 1
        DrawGrainLine(dpP0, dpP1)

        'Markout final length of bodice to seam allowance 
        If udtSetting.SeamAll > 0 Then
            ' Hem markings use SeamAll as the hem, since HemAllowance equals SeamAll in this
            ' routine.
            dpP0.X = udtSetting.SeamAll : dpP0.Y = FrontFinLength
            dpP1.X = udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = 0 : dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = udtSetting.SeamAll : dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If


        'ADD TEXT
        dpP0.X = FUDartPoint.X + 2 : dpP0.Y = FSideWaist.Y
        gsPieceName = "Center Front"
        DrawStyleText(dpP0, 100)
        dpP0.X = FSideWaist.X + 2 : dpP0.Y = FSideWaist.Y
        gsPieceName = "Side Front"
        DrawText(dpP0, 102)
        dpP0.X = CBraTop.X - 3 : dpP0.Y = CBraTop.Y
        gsPieceName = "Bra Top"
        drawtext(dpP0, 103)
        dpP0.X = CBraBot.X - 3 : dpP0.Y = CBraBot.Y
        gsPieceName = "Bra Bottom"
        drawtext(dpP0, 101)

        'ADD seam line markings
        EmpirePrincessFrontWaistline(BLContour, BRContour)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)

        ' The bra top moves 13 in -X and 3 up. The other offsets match the sheath bra top.
        dpP0.X = -4 : dpP0.Y = 0
        SeparatePieces(102, dpP0)
        dpP0.X = -13 : dpP0.Y = 3
        SeparatePieces(103, dpP0)
        dpP0.X = 0 : dpP0.Y = 5
        SeparatePieces(101, dpP0)

        'Calculate Straples Sheath Back
        DressStraplessBack()
    End Sub

    ''' <summary>
    ''' Two-piece dress front following the StraplessSheathFront steps, with four differences. Arm
    ''' depth has no Armdrop. The waist dart ends come from CalcEmpireFrontDarts through
    ''' gdpEmpireFRDart and gdpEmpireFLDart. FSideWaist is not reset to the hip-based point. A
    ''' peplum length adds a belt.
    ''' </summary>
    Friend Sub DressStraplessFront()
        Dim CE As Point2d
        Dim CI, pt1 As Point2d
        Dim EndAngle As Long = 0
        modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)
        BustAdj = 0
        If udtGlobal.BodyType = 0 Then modDartCalculations.BustCupAdjustment(BustAdj)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)
        modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
        modNecklineCalculations.CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        ' BExtension from this call is what DressStraplessBack later reads.
        GetExtensions(FExtension, BExtension)
        ContourDist = modNecklineFacingsSheaths.GetContourDist()
        Depth = udtMeas.Cf / 3 * 2
        HemAllowance = udtSetting.SeamAll
        RDartPt.X = FUDartPoint.X - 0.25
        RDartPt.Y = FUDartPoint.Y + BustAdj * 2
        LDartPt.X = FUDartPoint.X + 0.25
        LDartPt.Y = FUDartPoint.Y + BustAdj * 2
        modDartCalculations.CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
        SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

        dpP0.X = -FChest : dpP0.Y = Depth : dpP1.X = -(gdBodyWidth - (BHip - 0.75)) : dpP1.Y = 0
        gdFSideseamLength = LINELENGTH(dpP0, dpP1)
        ' Arm depth is chest width at Depth with the cup lift and no Armdrop. It then moves 0.5
        ' toward FSideWaist, 0.5 in +X, and gets the cup lift again.
        FArmDepth.X = -FChest : FArmDepth.Y = Depth + BustAdj * 2
        Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
        FArmDepth.X = FArmDepth.X + 0.5 : FArmDepth.Y = FArmDepth.Y + BustAdj * 2
        ' Must follow CalcSheathSideBustDart, whose SideBottom and FSideWaist it takes.
        ' FrontFinLength is still the dress waist length here, because GetEmpireFinLength runs
        ' after it.
        CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

        ' The waist dart ends come from the empire dart globals, so their Y need not be 0.
        WaistRightDart.X = gdpEmpireFRDart.X : WaistRightDart.Y = gdpEmpireFRDart.Y
        WaistLeftDart.X = gdpEmpireFLDart.X : WaistLeftDart.Y = gdpEmpireFLDart.Y

        GetEmpireFinLength(FrontFinLength, BackFinLength)
        gdSloperYOffset = 0

        MidShlth = LocateMid1(gdpFNeckPt, gdpFShldPt)
        dpP0.X = FArmDepth.X + 1 : dpP0.Y = FArmDepth.Y
        FindInt(MidShlth, FUDartPoint, FArmDepth, dpP0, TopBod)
        Locate(TopBod, MidShlth, 1, TopBod)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, -gdRAngle, LContour)
        Locate(TopBod, FUDartPoint, ContourDist / 2, P0)
        LinePt(TopBod, P0, ContourDist / 2, gdRAngle, RContour)

        CTContour.X = 0 : CTContour.Y = FUDartPoint.Y + (ContourDist - 0.125) / 2 + BustAdj * 2
        CBContour.X = 0 : CBContour.Y = FUDartPoint.Y - (ContourDist - 0.125) / 2 + BustAdj * 2
        CenterContourAngle = CalcAngle(FUDartPoint, CTContour, CBContour)
        LegLength = LINELENGTH(RContour, FUDartPoint)
        ' CI is RContour swung about the dart point by the center contour angle, as in the sheath
        ' front.
        LinePt(FUDartPoint, RContour, LegLength, CenterContourAngle, CI)
        BRContour.X = FUDartPoint.X + ContourDist / 2
        BRContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        BLContour.X = FUDartPoint.X - ContourDist / 2
        BLContour.Y = FUDartPoint.Y - udtMeas.BustRadius
        dpP0.X = RDartPt.X : dpP0.Y = RDartPt.Y + 0.25
        LocatePtArc(RDartPt, dpP0, CI, 2, TopNt)

        Select Case udtStyle.Styleline
            ' Styleline 2 and 3 lower the center-front neck point by FNeckDepth. This is set once,
            ' before DrawAlternateCenterFront.
            Case 2, 3 : CfNeckPt.X = 0 : CfNeckPt.Y = CI.Y - udtSetting.FNeckDepth
            Case Else : CfNeckPt.X = 0 : CfNeckPt.Y = CI.Y
        End Select
        'Draw front CB neckline
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The same three neckline styles and closure rules as the sheath front, including the
        ' SeamAll offset traced to the center-front line.
        Select Case udtStyle.Styleline
            Case 2
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    DrawMarkings(CI, CfNeckPt)
                    If udtSetting.SeamAll > 0 Then
                        Locate(CI, CfNeckPt, udtSetting.SeamAll, P0)
                        Locate(CfNeckPt, CI, udtSetting.SeamAll, P1)
                        LinePt(CI, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 20
                        FindInt(dpP0, dpP1, P0, P1, Int1)
                        DrawMarkings(P0, Int1)
                        DrawCF(CfNeckPt, Int1)
                        Locate(CI, TopNt, udtSetting.SeamAll, CE)
                        LinePt(CI, CE, udtSetting.SeamAll, -gdRAngle, CE)
                        DrawMarkings(P0, CE)
                    End If
                Else
                    AddLineBP(CI, CfNeckPt)
                End If
            Case 3
                If udtSetting.FNeckDepth < 4 Then
                    dpP1.X = CI.X + 0.25 : dpP1.Y = CI.Y
                Else
                    dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y + 0.25
                End If
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
                    DrawArcMarkings(CI, dpP1, CfNeckPt)
                    If udtSetting.SeamAll > 0 Then
                        LocatePtArc(CI, dpP1, CfNeckPt, udtSetting.SeamAll, P0)
                        LocatePtArc(CfNeckPt, dpP1, CI, udtSetting.SeamAll, P1)
                        LinePt(CI, P0, udtSetting.SeamAll, gdRAngle, P0)
                        LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P2)
                        LinePt(P0, CI, udtSetting.SeamAll, gdRAngle, pt1)
                        dpP0.X = 0 : dpP0.Y = 0 : dpP1.X = 0 : dpP1.Y = 20
                        FindArcInt(dpP0, dpP1, P2, pt1, P0, Int1, Int2, EndAngle)
                        DrawArcMarkings(P0, pt1, Int1)
                        DrawCF(CfNeckPt, Int1)
                        Locate(CI, TopNt, udtSetting.SeamAll, CE)
                        LinePt(CI, CE, udtSetting.SeamAll, -gdRAngle, CE)
                        DrawMarkings(P0, CE)
                    End If
                Else
                    AddArcBP(CI, dpP1, CfNeckPt)
                End If
            Case Else
                dpP0.X = 0 : dpP0.Y = CI.Y
                AddLineBP(dpP0, CI)
        End Select

        FilledRectangleMarking(TopNt)
        AddLineBP(CI, TopNt)

        ' BotNt is 2 from the dart point toward the empire right dart end. The P0 set next is not
        ' read before it is reassigned.
        Locate(FUDartPoint, WaistRightDart, 2, BotNt)
        Locate(FUDartPoint, WaistRightDart, 3, P0)
        P0.X = P0.X + 0.188
        FilledRectangleMarking(BotNt)
        ' The princess curve's midpoint is 0.25 below RDartPt.
        dpP0.X = RDartPt.X : dpP0.Y = RDartPt.Y - 0.25
        AddArcBP(TopNt, dpP0, BotNt)
        ' The center front closes from BotNt straight to the empire right dart end.
        AddLineBP(WaistRightDart, BotNt)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' LContour and FArmDepth are rotated about the dart point by SideDartAngle, as in the
        ' sheath front.
        LegLength = LINELENGTH(LContour, FUDartPoint)
        LinePt(FUDartPoint, LContour, LegLength, SideDartAngle, LContour)
        LegLength = LINELENGTH(FArmDepth, FUDartPoint)
        LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
        ' The side seam ends at FSideWaist as CalcSheathSideBustDart and CalcEmpireFrontDarts left
        ' it, and its measured length goes to DressStraplessBack.
        AddLineBP(FArmDepth, FSideWaist)
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        dpP1.X = FSideWaist.X + 0.25 : dpP1.Y = 0
        RectangleMarking(FSideWaist)

        Locate(LContour, FArmDepth, 0.25, P0) : P0.Y = P0.Y + 0.05
        AddArcBP(FArmDepth, P0, LContour)

        dpP0.X = LDartPt.X : dpP0.Y = LDartPt.Y + 0.25
        ' As in the sheath front, the notch is walked the other way along the arc if it lands
        ' below LDartPt.
        LocatePtArc(LDartPt, dpP0, LContour, 2, TopNt)
        If TopNt.Y < LDartPt.Y Then LocatePtArc(LDartPt, dpP0, LContour, -2, TopNt)
        FilledRectangleMarking(TopNt)
        AddLineBP(LContour, TopNt)

        Locate(FUDartPoint, WaistLeftDart, 2, BotNt)
        Locate(FUDartPoint, WaistLeftDart, 3, P0)
        P0.X = P0.X - 0.188
        Locate(BotNt, WaistLeftDart, 0.25, P0)
        LinePt(BotNt, P0, 0.25, -gdRAngle, P0)

        FilledRectangleMarking(BotNt)
        ' The lower princess arc passes through a point 0.25 from LDartPt toward BotNt, moved 0.01
        ' in +X.
        Locate(LDartPt, BotNt, 0.25, P0)

        dpP0.X = P0.X + 0.01 : dpP0.Y = P0.Y
        AddArcBP(TopNt, dpP0, BotNt)
        ' BLContour.Y is set to the empire left dart's height before BLContour is passed to
        ' EmpirePrincessFrontWaistline.
        BLContour.Y = WaistLeftDart.Y
        AddLineBP(BotNt, WaistLeftDart)

        ' The grain line runs 2 in +X from the side waist, from arm depth to 1 above the side
        ' waist.
        dpP0.X = FSideWaist.X + 2 : dpP0.Y = FArmDepth.Y
        dpP1.X = FSideWaist.X + 2 : dpP1.Y = FSideWaist.Y + 1
        DrawGrainLine(dpP0, dpP1)

        gsPieceName = "Front"
        dpP0.X = FUDartPoint.X + 1 : dpP0.Y = FSideWaist.Y + 2
        DrawStyleText(dpP0, 100)

        gsPieceName = "Side Front"
        dpP0.X = FSideWaist.X + 2 : dpP0.Y = FSideWaist.Y + 2
        DrawText(dpP0, 102)

        EmpirePrincessFrontWaistline(BLContour, BRContour)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        'Add Belted Front if Style is Peplum
        If udtStyle.ULength = 2 Then BeltFront()

        GetSeparatePiecesFrontOffset(dpP0)
        SeparatePieces(102, dpP0)

        'Calculate Straples Sheath Back
        DressStraplessBack()
    End Sub
    ''' <summary>
    ''' Back for both dress fronts. BArmDepth has no Armdrop, and the waist dart ends come from
    ''' CalcEmpireBackDarts. It relies on gdFSideseamLength and BExtension as the calling front left
    ''' them.
    ''' </summary>
    Friend Sub DressStraplessBack()
        modCalcSkirtLengths.GetDressWaistLength(FrontFinLength, BackFinLength)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        modDartCalculations.GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        BWDart = modSheathWaistDarts.GetBackDartWidth(BWaist, BHip)
        ' HemAllowance equals SeamAll and is passed to DrawAlternateCenterBack.
        HemAllowance = udtSetting.SeamAll
        Depth = udtMeas.Cf / 3 * 2

        ' For example, gdBodyWidth 20, BChest 9.5 and BHip 9.75 give BArmDepth X = -11 and
        ' BSideWaist X = -11.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5)) : BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75)) : BSideWaist.Y = 0
        ' BArmDepth is set at the front side-seam length from BSideWaist. CalcEmpireBackDarts
        ' takes it with the dress BackFinLength, and GetEmpireFinLength then replaces the lengths.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Rebuilds BArmDepth from the same formula and length after those two calls.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5)) : BArmDepth.Y = Depth
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        ' The waist dart ends come from the empire back dart globals.
        WaistRightDart.X = gdpEmpireBRDart.X : WaistRightDart.Y = gdpEmpireBRDart.Y
        WaistLeftDart.X = gdpEmpireBLDart.X : WaistLeftDart.Y = gdpEmpireBLDart.Y
        ' The dart tops are built as in the sheath back: Int1 on the slanted top edge, 0.375 each
        ' side, with the left leg matched to the right leg's length.
        dpP0.X = BLDartPoint.X : dpP0.Y = Depth - 1 : dpP1.X = BLDartPoint.X : dpP1.Y = -udtSetting.LBDartLength
        P0.X = -gdBodyWidth : P0.Y = BArmDepth.Y - 1 : P1.X = BArmDepth.X : P1.Y = BArmDepth.Y
        FindInt(dpP0, dpP1, P0, P1, Int1)
        Locate(Int1, P0, 0.375, TopLDart)
        Locate(Int1, P0, -0.375, TopRDart)
        LegLength = LINELENGTH(TopRDart, WaistRightDart)
        Locate(WaistLeftDart, TopLDart, LegLength, TopLDart)
        Dim BNPt As Point2d
        BNPt.X = -gdBodyWidth
        BNPt.Y = TopLDart.Y

        DrawAlternateCenterBack(BNPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The center back's top runs from BNPt to the left dart top, then down that leg to the
        ' empire left dart end.
        AddLineBP(BNPt, TopLDart)
        AddLineBP(WaistLeftDart, TopLDart)
        FilledCircleMarking(WaistLeftDart)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = BArmDepth.X : dpP0.Y = BArmDepth.Y
        ' BArmDepth is placed once more at gdFSideseamLength from BSideWaist before the side
        ' back's top arc and side seam are drawn.
        Locate(BSideWaist, dpP0, gdFSideseamLength, BArmDepth)
        dpP0.X = TopRDart.X + 0.25 : dpP0.Y = TopRDart.Y
        AddArcBP(TopRDart, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, TopRDart)
        FilledCircleMarking(WaistRightDart)
        RectangleMarking(BSideWaist)


        dpP0.X = BArmDepth.X - 2 : dpP0.Y = BArmDepth.Y - 1
        dpP1.X = BArmDepth.X - 2 : dpP1.Y = BackFinLength + 1
        DrawGrainLine(dpP0, dpP1)

        dpP0.X = -gdBodyWidth + 1 : dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Center Back"
        DrawText(dpP0, 104)
        dpP0.X = BSideWaist.X - 3 : dpP0.Y = BSideWaist.Y + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        ' The empire back waistline is drawn before the seams. ULength 2 adds the belt back
        ' afterwards.
        EmpirePrincessBackWaistline()
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        'Add Belted Back if Style is Peplum
        If udtStyle.ULength = 2 Then BeltBack()

        ' The side back moves by the back offset, and the center back moves 3 further in -X.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
    End Sub


End Module
