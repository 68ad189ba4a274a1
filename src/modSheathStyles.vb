''' <summary>
''' Drafts sheath-style garment pattern pieces (fronts, backs, cowl halves, a chemise with train and
''' strap, an action-pleat back and a scarf wrap) by computing seam points from body measurements
''' and style settings and passing them to shared drawing helpers. Most routines first load chest,
''' waist, hip and finished-length values into the private fields, then place the neck, shoulder,
''' armhole, side-seam and dart points, draw them, add seams when SeamAll is positive, label the
''' piece and, for backs, move it aside with SeparatePieces. The private fields are scratch state
''' shared by all routines, so values survive from one call to the next. Back routines read front
''' results such as gdFSideseamLength and gdFShLth, and SheathCowlBack uses Depth, BackFinLength and
''' HemAllowance without setting them, so the matching front routine must run first. Waist height is
''' drawn at Y = 0, center front at X = 0, and front side points lie at negative X.
''' </summary>
Module modSheathStyles
    ''' <summary>
    ''' Split points on the armhole; when they coincide the armhole is drawn with no opening between
    ''' them.
    ''' </summary>
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    ''' <summary>
    ''' Underarm corners of the side seam for front and back; each routine may raise, move or mirror
    ''' these before drawing.
    ''' </summary>
    Private FArmDepth As Point2d
    Private BArmDepth As Point2d
    ''' <summary>
    ''' Filled together with the other finished lengths and HemAllowance by a single
    ''' GetSkirtFinLength call.
    ''' </summary>
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double

    ''' <summary>
    ''' Shoulder split points filled by the dart helpers, or in SheathActionPleatBack placed along
    ''' the back shoulder for the pleat.
    ''' </summary>
    Private ShoulderRight As Point2d
    Private ShoulderLeft As Point2d
    Private BNeckPt As Point2d
    ''' <summary>
    ''' Opening of the side bust dart as returned by CalcAngle at the bust point; some routines
    ''' halve it before use.
    ''' </summary>
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    ''' <summary>
    ''' Upper and lower ends of the side bust dart on the side seam; the side seam is drawn from
    ''' FArmDepth to SideTop and from SideBottom to the waist, leaving the gap between them.
    ''' </summary>
    Private SideTop As Point2d
    Private SideBottom As Point2d
    ''' <summary>
    ''' Side waist points; for fitted waists they are collapsed onto the underarm or dart point so
    ''' later skirt and dart code starts where the drawn seam ends.
    ''' </summary>
    Private FSideWaist As Point2d
    Private BSideWaist As Point2d
    Private FSideHem As Point2d
    ''' <summary>
    ''' Waist dart points; SheathCowlFront negates their X values before drawing the mirrored half.
    ''' </summary>
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private WaistDartPt As Point2d
    Private WaistDartCenter As Point2d
    ''' <summary>
    ''' Chest widths filled by GetChest (or GetTShirtChest); front side points use -FChest and back
    ''' side points use -(gdBodyWidth - BChest).
    ''' </summary>
    Private BChest As Double
    Private FChest As Double
    ''' <summary>
    ''' Chest-line height, usually two thirds of udtMeas.Cf, e.g. Cf = 15 gives 10;
    ''' SheathNoDartsFront lowers it further and SheathCowlBack reads whatever value the previous
    ''' routine left.
    ''' </summary>
    Private Depth As Double
    Private FWaist As Double
    Private BSideHem As Point2d

    ''' <summary>
    ''' Distance reused as the radius when a point is re-placed by LinePt, or as a shoulder or waist
    ''' length.
    ''' </summary>
    Private LegLength As Double
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private FUDartPoint As Point2d

    ''' <summary>
    ''' Lower dart point filled by GetFrontDartPoint along with FUDartPoint.
    ''' </summary>
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Computed from Depth and udtMeas.Cb; in SheathNoDartsFront it sets how far Depth is lowered.
    ''' </summary>
    Private CbWaist As Double
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' The two parts of the front side seam when a side dart splits it; their sum goes to
    ''' gdFSideseamLength.
    ''' </summary>
    Private SideBottomLength As Double
    Private SideTopLength As Double
    ''' <summary>
    ''' Scratch points reused within each routine; their old values persist between steps and
    ''' between routines.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Further scratch points, also used as seam-offset and ease-marking positions.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    ''' <summary>
    ''' Scratch angle, set from the dart angle, the hem flare or a CalcAngle result, depending on
    ''' the routine.
    ''' </summary>
    Private dAngle As Double
    ''' <summary>
    ''' Filled by BustCupAdjustment; the fronts raise FArmDepth by twice this amount.
    ''' </summary>
    Private BustAdj As Double
    Private BWaist As Double
    Private HemAllowance As Double
    Private colLayerColor As Color
    ''' <summary>
    ''' Starts at -1 and is passed with colLayerColor to GetLayer, then on to the skirt drawers.
    ''' </summary>
    Private iLayerNum As Integer = -1
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d

    ''' <summary>
    ''' Drafts the front for styles whose upper dart placement comes from udtStyle.FDarts: it places
    ''' the side bust dart, draws neckline, shoulder and armhole, then the side seam by dart case
    ''' and waist fit, then waist darts, skirt, seams and label. It writes gdFShLth and
    ''' gdFSideseamLength, which the back routines read later.
    ''' </summary>
    Friend Sub SheathFront()
        Try
            ' Reset to 0 here; SheathCowlFront sets it to 1 before its mirrored half, so a
            ' leftover 1 must not carry into this draft.
            giFBodySide = 0
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' FSideWaist is derived from the chest, waist and hip values, so the three getters
            ' above must run first.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' FSideWaist goes in already set; SideTop, SideBottom, FArmDepth and the dart center
            ' and point come back for the steps below.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' Dart opening measured at FUDartPoint between SideTop and SideBottom; it is used for
            ' the neckline and the upper dart split.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Raised only after the dart was placed, so the dart uses the unadjusted height while
            ' the armhole and side seam use the raised one; e.g. BustAdj 0.25 lifts it by 0.5.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            ' Copied from the globals after DrawNecklineFront, so any change that call makes to
            ' the neck and shoulder points is picked up.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' With a shoulder length set, the shoulder point is lifted 0.25 before Locate
            ' re-places it from NeckPt using the negated setting.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' Measured from the final points rather than taken from the setting;
            ' SheathActionPleatBack and SheathCowlBack reuse this value.
            gdFShLth = LineLength(NeckPt, ShoulderPt)
            ' Armhole control point just outside and below the shoulder, e.g. shoulder (-6, 15)
            ' gives (-5.875, 14.25).
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ' Halfway between shoulder height and arm-depth height, shifted by FChestLevel; e.g.
            ' shoulder Y 15 and arm depth Y 9 give 15 - 3 = 12.
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel

            ' Lower armhole control point 0.25 right of the underarm corner at the same height.
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' For the four listed placements CalcUpperFrontDarts fills the shoulder split points
            ' and the two armhole points; any other placement sets ArmscyeBottom equal to
            ' ArmscyeTop so the armhole has no opening.
            Select Case udtStyle.FDarts
                Case eFrontTopDart.ArmscyeSide, eFrontTopDart.ArmscyeDart, eFrontTopDart.ShoulderDart, eFrontTopDart.SideBust
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt(BustAdj)
            ' Paper designs also get a chest line from center front to the underarm corner, and
            ' its length is stored as gdFrontChest.
            If giGarmentType = eGarmentType.DesignsOnPaper Then
                dpP0.X = 0.0#
                dpP0.Y = FArmDepth.Y
                gsPieceName = "Chest Line"
                DrawSloperMarkings(dpP0, FArmDepth, dpP0.X - 2.0#)
                gdFrontChest = LineLength(dpP0, FArmDepth)
            End If

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' Cases 1 and 2 split the side seam around the side dart; any other value draws one
            ' seam from underarm to waist.
            Select Case udtStyle.FDarts
                Case 1
                    AddLineBP(FArmDepth, SideTop)
                    ' Only tapered fits draw the lower seam part; a fitted waist leaves it undrawn
                    ' but it is still measured below.
                    Select Case udtStyle.WaistFit
                        Case eWaistFit.Taper, eWaistFit.Tapered
                            AddLineBP(SideBottom, FSideWaist)
                        Case eWaistFit.Fitted
                    End Select
                    SideTopLength = LineLength(FArmDepth, SideTop)
                    SideBottomLength = LineLength(SideBottom, FSideWaist)
                    ' The side seam length excludes the dart gap, e.g. 3 above plus 5 below gives
                    ' 8.
                    gdFSideseamLength = SideTopLength + SideBottomLength
                    ' FSideWaist is moved to the end of the drawn seam so the darts and skirt
                    ' drawn next start there.
                    If udtStyle.WaistFit = eWaistFit.Fitted Then
                        If udtStyle.FDarts = eFrontTopDart.NoDart Then
                            FSideWaist.X = FArmDepth.X
                            FSideWaist.Y = FArmDepth.Y
                        Else
                            FSideWaist.X = SideBottom.X
                            FSideWaist.Y = SideBottom.Y
                        End If

                    End If
                    ' For curved darts, P0 and P1 are placed by Locate with distance 1 from
                    ' SideTop and from SideBottom along the seam, and marked as ease points.
                    If udtStyle.FDartShape = eDartShape.Curved Then
                        Locate(SideTop, FArmDepth, 1, P0)
                        Locate(SideBottom, FSideWaist, 1, P1)
                        EaseCircleMarking(P0)
                        EaseCircleMarking(P1)
                    End If
                Case 2
                    AddLineBP(FArmDepth, SideTop)
                    Select Case udtStyle.WaistFit
                        Case eWaistFit.Taper, eWaistFit.Tapered
                            AddLineBP(SideBottom, FSideWaist)
                        Case eWaistFit.Fitted
                    End Select
                    SideTopLength = LineLength(FArmDepth, SideTop)
                    SideBottomLength = LineLength(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                    ' Same split seam as case 1, but without ease markings and always collapsing
                    ' to SideBottom for fitted waists.
                    If udtStyle.WaistFit = eWaistFit.Fitted Then
                        FSideWaist.X = SideBottom.X
                        FSideWaist.Y = SideBottom.Y
                    End If
                Case Else
                    Select Case udtStyle.WaistFit
                        Case eWaistFit.Taper, eWaistFit.Tapered
                            AddLineBP(FArmDepth, FSideWaist)
                        Case eWaistFit.Fitted
                    End Select

                    ' Measured before the fitted override, so it is the distance to the computed
                    ' waist point even when that line is not drawn.
                    gdFSideseamLength = LineLength(FArmDepth, FSideWaist)

                    ' A fitted waist with no side dart collapses the waist point onto the underarm
                    ' corner.
                    If udtStyle.WaistFit = eWaistFit.Fitted Then
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y
                    End If

            End Select
            ' Receives FSideWaist after any collapse above.
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            ' Pants get no skirt here and, below, no seam allowance.
            If giGarmentType <> eGarmentType.Pants Then
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If
            ' SeamAll of 0 or less leaves the front without seam allowances.
            If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' label front pattern piece
            dpP0.X = FArmDepth.X + 4
            ' Label placed 4 right of the underarm corner at its height.
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            ' The method name comes from reflection and the error is handed to GeneralError;
            ' nothing is rethrown, so the caller continues with whatever was drawn before the
            ' failure.
            Dim strProcName As String
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a front with a waist seam: the side dart is halved and its opening is folded into the
    ''' waist by rotating the side waist point about the bust point, the armhole gets no dart, and a
    ''' flared or straight skirt is added below.
    ''' </summary>
    Friend Sub SheathSideWaistFront()
        Try
            giFBodySide = 0
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Halved opening, e.g. 0.2 becomes 0.1; the half angle is used for the neckline, the
            ' waist rotation, the waist darts and the skirt.
            SideDartAngle = SideDartAngle / 2
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LineLength(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            DrawBustPt(BustAdj)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' Coinciding armhole points, so the armhole is drawn with no dart opening.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' Target waist point: the computed side waist for tapered fits, or the point straight
            ' below the underarm corner at waist height for a fitted waist.
            Select Case udtStyle.WaistFit
                Case eWaistFit.Taper, eWaistFit.Tapered
                    dpP1.X = FSideWaist.X
                    dpP1.Y = FSideWaist.Y
                Case eWaistFit.Fitted
                    dpP1.X = FArmDepth.X
                    dpP1.Y = 0.0#
            End Select
            ' LinePt receives the bust point, dpP1, this distance and the negated half angle, and
            ' writes FSideWaist, so the side waist is re-placed from FUDartPoint at the distance
            ' to dpP1.
            LegLength = LineLength(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

            AddLineBP(FArmDepth, SideTop)
            ' Same tapered test as a Select Case: only tapered fits draw the lower seam part.
            If udtStyle.WaistFit = eWaistFit.Taper Or udtStyle.WaistFit = eWaistFit.Tapered Then
                AddLineBP(SideBottom, FSideWaist)
            End If
            SideTopLength = LineLength(FArmDepth, SideTop)
            SideBottomLength = LineLength(SideBottom, FSideWaist)
            ' Sum of the two seam parts, excluding the dart gap; the back routines read it.
            gdFSideseamLength = SideTopLength + SideBottomLength
            If udtStyle.WaistFit = eWaistFit.Fitted Then
                FSideWaist.X = SideBottom.X
                FSideWaist.Y = SideBottom.Y
            End If

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            ' Waist darts take the same half angle used to rotate the side waist.
            SheathFrontDartsForWaist(SideDartAngle)
            ' Sweep value 2 selects the flared skirt; otherwise a straight skirt is added unless
            ' the garment is pants.
            If udtStyle.HemlineSweep = 2 Then
                SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist, FHip)
            Else
                '  add straight skirt
                If giGarmentType <> eGarmentType.Pants Then
                    SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
                End If
            End If
            If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' label front pattern piece
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the plain back: center back lies at X = -gdBodyWidth and side points are measured in
    ''' from it. It needs gdFSideseamLength and gdpFArmDepth from a front draft, and it has no Try
    ''' block, so an exception reaches the caller.
    ''' </summary>
    Friend Sub SheathBack()
        Dim dpP3 As Point2d
        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' Same two-thirds chest depth as the fronts, e.g. Cf 15 gives 10.
        Depth = (udtMeas.Cf / 3) * 2

        ' Side point BChest in from center back, e.g. gdBodyWidth 20 and BChest 9 give -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Side waist 0.75 short of BHip from center back, e.g. BHip 10 gives -(20 - 9.25) =
        ' -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        ' Layer 2 is requested after the neckline is drawn.
        GetLayer(iLayerNum, colLayerColor, 2)
        ' A fitted front with no dart copies the front arm-depth height; otherwise
        ' CalcBackArmDepth receives the front side seam length, so the front routine must have run
        ' first.
        If (udtStyle.WaistFit = eWaistFit.Fitted) And udtStyle.FDarts = eFrontTopDart.NoDart Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        End If
        ' Published to the global for other routines.
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y
        ' For a fitted waist the side waist is first set straight below the underarm corner at
        ' waist height.
        If udtStyle.WaistFit = eWaistFit.Fitted Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        End If
        dpP3.X = gdpBNeckPt.X
        dpP3.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        If giGarmentType = eGarmentType.DesignsOnPaper Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Chest Line"
            DrawSloperMarkings(dpP0, BArmDepth, dpP0.X + 2)
        End If
        DrawBackShoulderLine(dpP3, ShoulderPt)
        ' Mirror of the front construction: the control point moves left and BChestWidth is added
        ' rather than subtracted.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel
        DrawBackArmhole(dpP3, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        ' The shoulder point is written back to the global after drawing.
        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y
        Select Case udtStyle.WaistFit
            Case eWaistFit.Taper, eWaistFit.Tapered
                AddLineBP(BArmDepth, BSideWaist)
            ' Fitted waists collapse the side waist onto the underarm corner, so the skirt and
            ' darts start there.
            Case eWaistFit.Fitted
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        If giGarmentType <> eGarmentType.Pants Then
            DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If
        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' Label 3 in from center back and 2 above the chest line.
        dpP0.X = -(gdBodyWidth - 3) ' label back pattern piece
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' GetSeparatePiecesBackOffset fills dpP0, and layer 104 is moved by that offset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a front with no bust dart: the dart angle is zero, the chest line is lowered using
    ''' the back length, and the side seam is one straight line from underarm to waist.
    ''' </summary>
    Friend Sub SheathNoDartsFront()
        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            ' E.g. Cf 15 gives Depth 10 and Cb 16 gives CbWaist 10 + 1 - 8 = 3; Depth then becomes
            ' 10 - (3 - 0.375) = 7.375.
            Depth = (udtMeas.Cf / 3) * 2

            CbWaist = Depth + 1 - (udtMeas.Cb / 2)

            Depth = Depth - (CbWaist - (3 / 8))
            SideDartAngle = 0.0#
            ' dpP0 sits at chest width on the chest line and dpP1 at hip width at hem height;
            ' Locate uses Armdrop on that line to give FArmDepth.
            dpP0.X = -FChest
            dpP0.Y = Depth

            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            ' Fitted waists keep the side straight under the underarm corner; other fits set the
            ' side waist 0.75 inside the hip width.
            If udtStyle.WaistFit = eWaistFit.Fitted Then
                FSideWaist.X = FArmDepth.X
            Else
                FSideWaist.X = -(FHip - 0.75)
            End If


            ' Raised by 0.5 after the side waist X is chosen but before the seam is measured, so
            ' the stored length includes the lift.
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = 0.0#
            gdFSideseamLength = LineLength(FArmDepth, FSideWaist)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            ' Here the layer is requested after the neckline is drawn, unlike SheathFront.
            GetLayer(iLayerNum, colLayerColor, 1)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LineLength(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            ' No bust offset is applied to the bust point, although BustAdj was still passed to
            ' the neckline.
            DrawBustPt(0)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' A fitted waist draws no side seam and collapses the waist point onto the underarm
            ' corner.
            If udtStyle.WaistFit = eWaistFit.Fitted Then
                FSideWaist.X = FArmDepth.X
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            If giGarmentType <> eGarmentType.Pants Then
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If
            If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' Label 2 right of the shoulder and 4 above the lowered chest line.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a front whose side bust dart is folded fully into the waist: the whole dart angle
    ''' rotates the side waist about the bust point, the side seam is one line from underarm to the
    ''' rotated waist, and waist darts and a skirt follow.
    ''' </summary>
    Friend Sub SheathWaistFront()
        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Depth is only used here for the label height.
            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' Full dart angle, not halved as in SheathSideWaistFront.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LineLength(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel

            ' Coinciding armhole points: no armhole dart.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            DrawBustPt(BustAdj)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' Target waist point: 0.75 inside the hip width for tapered fits, or straight below
            ' the underarm corner for a fitted waist, both at waist height.
            Select Case udtStyle.WaistFit
                Case eWaistFit.Taper, eWaistFit.Tapered
                    dpP1.X = -(FHip - 0.75)
                    dpP1.Y = 0.0#
                Case eWaistFit.Fitted
                    dpP1.X = FArmDepth.X
                    dpP1.Y = 0.0#
            End Select
            ' The target is re-placed from FUDartPoint using its distance and the negated full
            ' dart angle.
            LegLength = LineLength(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

            AddLineBP(FArmDepth, FSideWaist)
            ' A full-length chemise always gets a straight skirt; other garments use sweep value 2
            ' for a flared skirt and otherwise a straight one.
            If giGarmentType = eGarmentType.Chemise And udtStyle.ULength = eULength.Full Then
                SheathFrontDartsForWaist(SideDartAngle)
                If giGarmentType <> eGarmentType.Pants Then
                    SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
                End If
            Else
                If udtStyle.HemlineSweep = 2 Then
                    SheathFrontDartsForWaist(SideDartAngle)
                    SheathFlaredSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist, FHip)
                Else
                    SheathFrontDartsForWaist(SideDartAngle)
                    If giGarmentType <> eGarmentType.Pants Then
                        SheathStraightSkirtForWaist(FUDartPoint, SideDartAngle, FSideWaist)
                    End If
                End If
            End If
            If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' Measured last, from the underarm corner to the rotated side waist.
            gdFSideseamLength = LineLength(FArmDepth, FSideWaist)

            ' label front pattern piece
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a gathered front with no waist seam: one side line runs from underarm to hem, flared
    ''' by the dart angle for a chemise or by HemFlare otherwise, and the hemline curve and its seam
    ''' and hem allowances are drawn here rather than by a skirt helper.
    ''' </summary>
    Friend Sub SheathGathersFront()
        Try
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = (udtMeas.Cf / 3) * 2
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Depth = (udtMeas.Cf / 3) * 2

            ' The underarm corner is raised by twice BustAdj after the dart geometry is computed.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            GetLayer(iLayerNum, colLayerColor, 1)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LineLength(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            DrawBustPt(BustAdj)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)
            ' A chemise flares by the dart angle; other garments convert HemFlare × 1.3 with
            ' INCHtoRAD over a vertical line of length Cf from the origin, e.g. HemFlare 2 passes
            ' 2.6.
            Select Case giGarmentType
                Case eGarmentType.Chemise
                    dAngle = SideDartAngle
                Case Else
                    dpP0.X = 0.0#
                    dpP0.Y = 0.0#
                    dpP1.X = 0.0#
                    dpP1.Y = udtMeas.Cf
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)
            End Select

            ' Reference point straight below the underarm corner at waist height; P0 is that point
            ' re-placed by the dart angle and is used only to measure the seam length.
            dpP1.X = FArmDepth.X
            dpP1.Y = 0.0#
            LegLength = LineLength(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)

            gdFSideseamLength = LineLength(FArmDepth, P0)
            ' The same reference is re-placed with the flare angle to set the seam direction in
            ' FSideWaist.
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
            ' The hem point goes along the flared line at the seam length minus FrontFinLength;
            ' with a negative FrontFinLength, e.g. 8 - (-20) = 28, it lies beyond the waist.
            Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideHem)
            AddLineBP(FArmDepth, FSideHem)
            ' Overwritten with the full underarm-to-hem length, which SheathGathersBack reuses for
            ' its side line.
            gdFSideseamLength = LineLength(FArmDepth, FSideHem)

            ' The hemline curve starts at center front, at hem height less CfExtension, with a
            ' control point 0.25 to the side.
            dpP0.X = 0.0#
            dpP0.Y = FrontFinLength - udtSetting.CfExtension
            dpP1.X = -0.25
            dpP1.Y = FrontFinLength - udtSetting.CfExtension
            DrawHemlineCurve(dpP0, dpP1, FSideHem)
            ' Arc length plus the extension held in gdFHemlineExt.
            gdFHemline = LENGTHOFARC(dpP0, dpP1, FSideHem) + gdFHemlineExt
            If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
                ' P0 and P1 lie SeamAll in from each seam end; LinePt then replaces FArmDepth and
                ' FSideHem with points offset by SeamAll at opposite signs of gdRAngle, so
                ' afterwards these fields no longer hold the seam-line corners.
                Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
                Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)
                LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
                LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)
                ' P0 is reused as the hem-allowance point, placed by Locate with the negated
                ' HemAllowance from the offset hem corner.
                Locate(FSideHem, FArmDepth, -HemAllowance, P0)
                DrawHemlineSeam(FSideHem, P0)
                dpP0.X = 0.0#
                ' Hem-allowance curve drawn HemAllowance below the hemline curve at center front.
                dpP0.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
                dpP1.X = -0.25
                dpP1.Y = FrontFinLength - HemAllowance - udtSetting.CfExtension
                DrawHemlineSeamCurve(dpP0, dpP1, P0)
                AddSeams(100, colUFront, True)
            End If
            ' label front pattern piece
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Drafts the gathered back as a mirror of SheathGathersFront: one flared side line whose
    ''' length is copied from gdFSideseamLength, so the front must be drafted first. It has no Try
    ''' block.
    ''' </summary>
    Friend Sub SheathGathersBack()
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Underarm corner lowered by Armdrop from the chest line.
        BArmDepth.Y = (Depth - udtSetting.Armdrop)

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        ' The side hem starts straight below the underarm corner at BackFinLength; the flare angle
        ' uses the same HemFlare × 1.3 conversion as the front, applied with the opposite sign.
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare * 1.3)
        LegLength = LineLength(BArmDepth, BSideHem)
        LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        ' The underarm corner is moved 1.5 along the flared line, and the hem point is then placed
        ' at the front seam length from it, e.g. a 28 front seam gives a 28 back side line.
        Locate(BArmDepth, BSideHem, 1.5, BArmDepth)
        Locate(BArmDepth, BSideHem, gdFSideseamLength, BSideHem)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) - 1 + udtSetting.BChestLevel - udtSetting.Armdrop
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)

        ' Neck point re-read after DrawNecklineBack.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' ArmscyeTop recomputed from the moved underarm corner before the armhole is drawn.
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        AddLineBP(BArmDepth, BSideHem)

        ' The back hemline starts at center back, at hem height less CbExtension, with a control
        ' point 0.25 toward the side.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = BackFinLength - udtSetting.CbExtension
        DrawHemlineCurve(dpP0, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + gdBHemlineExt

        ' label back pattern piece
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            ' Same seam and hem-allowance construction as the front, with gdRAngle signs swapped
            ' for the back, and it also overwrites BArmDepth and BSideHem.
            Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P0)
            Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P1)
            LinePt(BArmDepth, P0, udtSetting.SeamAll, gdRAngle, BArmDepth)
            LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, BSideHem)
            Locate(BSideHem, BArmDepth, -HemAllowance, P0)
            DrawHemlineSeam(BSideHem, P0)
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength - HemAllowance - udtSetting.CbExtension
            dpP1.X = -gdBodyWidth + 0.25
            dpP1.Y = BackFinLength - HemAllowance - udtSetting.CbExtension
            DrawHemlineSeamCurve(dpP0, dpP1, P0)
            AddSeams(104, colUBack, True)
        End If
        ' The piece is moved by five times HemFlare, e.g. HemFlare 2 gives -10, and the offset is
        ' kept in gdBackXOffset.
        dpP0.X = -(udtSetting.HemFlare * 5)
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a cowl front in two passes: the normal front half with giFBodySide 0, then a copy
    ''' mirrored across X = 0 with giFBodySide 1 whose neck point depends on the cowl neckline, plus
    ''' shoulder-facing arcs and a bias grainline.
    ''' </summary>
    Friend Sub SheathCowlFront()
        Dim Offset As Point2d
        Dim Spt As Point2d
        Try

            giFBodySide = 0
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Depth is set here and left in the field, where SheathCowlBack later reads it.
            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' WaistFit value 3 moves only the X of the side waist to the lower dart point.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = SideBottom.X
            End If
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            GetLayer(iLayerNum, colLayerColor, 1)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ' The shoulder is not re-placed by ShoulderLength in this routine.
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2)) + udtSetting.FChestLevel
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            ' Measured before the dart split; reused below as the radius of the facing lines and
            ' by SheathCowlBack.
            gdFShLth = LineLength(NeckPt, ShoulderPt)
            CalcCowlUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ArmscyeTop, ArmscyeBottom)
            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' The armhole is drawn in two parts that meet at ArmscyeBottom.
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LineLength(FArmDepth, FSideWaist)

            ' label front pattern piece
            dpP0.X = FArmDepth.X + 6
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            ' A full chemise or any non-pants garment gets the skirt; a shorter chemise, or pants
            ' at top length, gets a straight hem from center front at waist height; other pants
            ' lengths get neither.
            Select Case giGarmentType
                Case eGarmentType.Chemise
                    Select Case udtStyle.ULength
                        Case eULength.Full
                            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        Case Else
                            ' apply hemline
                            dpP0.X = 0.0#
                            dpP0.Y = FSideWaist.Y
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case eGarmentType.Pants
                    ' apply hemline if top length
                    ' otherwise, just show sleeve at hem
                    Select Case udtStyle.ULength
                        Case eULength.Top
                            dpP0.X = 0.0#
                            dpP0.Y = FSideWaist.Y
                            AddLineBP(dpP0, FSideWaist)
                    End Select


                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select

            giFBodySide = 1

            ' Draw the bias cowl
            If udtStyle.FNeckline = eNeckline.Cowl1 Then
                Offset.X = -NeckPt.X
                Offset.Y = NeckPt.Y
            ElseIf udtStyle.FNeckline = eNeckline.Cowl2 Then
                Offset.X = -NeckPt.X
                Offset.Y = NeckPt.Y - 3.0#
            End If
            Spt.X = -ShoulderPt.X
            Spt.Y = ShoulderPt.Y

            ' Each point the second half uses, including the waist-dart fields, is mirrored across
            ' X = 0 by negating X, while Y stays.
            ArmscyeBottom.X = -ArmscyeBottom.X
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X

            WaistRightDart.X = -WaistRightDart.X
            WaistLeftDart.X = -WaistLeftDart.X
            WaistDartPt.X = -WaistDartPt.X
            WaistDartCenter.X = -WaistDartCenter.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            ' Chests over 45 put the lower armhole control 0.25 outside the mirrored underarm
            ' corner; otherwise it sits 0.25 below ArmscyeBottom.
            If udtMeas.ChestCir > 45 Then
                LArmMid.X = FArmDepth.X - 0.25
                LArmMid.Y = FArmDepth.Y
            Else
                LArmMid.X = ArmscyeBottom.X
                LArmMid.Y = ArmscyeBottom.Y - 0.25
            End If
            DrawBustPt(BustAdj)
            ' Shoulder of the mirrored half runs from the cowl neck point to the mirrored shoulder
            ' point.
            DrawFrontShoulderLine(Offset, Spt, ShoulderRight, ShoulderLeft)
            ' Draw the front, armhole curve
            AddArcBP(Spt, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            Select Case giGarmentType
                Case eGarmentType.Chemise
                    Select Case udtStyle.ULength
                        Case eULength.Full
                            DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
                        Case Else
                            ' apply hemline
                            dpP0.X = 0.0#
                            dpP0.Y = FSideWaist.Y
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case eGarmentType.Pants
                    Select Case udtStyle.ULength
                        Case eULength.Top
                            dpP0.X = 0.0#
                            dpP0.Y = FSideWaist.Y
                            AddLineBP(dpP0, FSideWaist)
                    End Select
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End Select
            DrawMarkings(NeckPt, Offset)
            ' Shoulder length from the first pass is the radius; dpP1 lies that distance left of
            ' the neck point.
            LegLength = gdFShLth

            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y

            ' Angle at the neck point between the horizontal and the shoulder; LinePt with its
            ' negation gives P0 for the facing edge.
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)
            ' Facing arc ends at center front at twice FacingWidth above the neck, e.g.
            ' FacingWidth 1.5 gives 3, with its control point 0.25 to the side.
            dpP0.X = -0.25
            dpP0.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            dpP1.X = 0.0#
            dpP1.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)
            ' Same facing construction at the cowl neck point, using a horizontal to the right and
            ' a control point at +0.25.
            dpP1.X = Offset.X + LegLength
            dpP1.Y = Offset.Y
            dAngle = CalcAngle(Offset, dpP1, Spt)
            LinePt(Offset, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, Offset)
            dpP0.X = 0.25
            dpP0.Y = Offset.Y + udtSetting.FacingWidth * 2
            dpP1.X = 0.0#
            dpP1.Y = Offset.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)
            ' Draw the cowl grainline
            dpP0.X = -FChest
            dpP0.Y = 1.0#
            dpP1.X = FChest
            dpP1.Y = 1.0#
            DrawBiasGrainline(dpP0, dpP1, gd45Angle)

            If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim strProcName As String
            strProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the cowl back in two passes like SheathCowlFront, mirroring the second half about the
    ''' center back line at X = -gdBodyWidth. Depth, BackFinLength, HemAllowance and gdFShLth are
    ''' not set here, so SheathCowlFront must have run first; there is no Try block.
    ''' </summary>
    Friend Sub SheathCowlBack()
        Dim Offset As Point2d
        Dim Spt As Point2d
        giBBodySide = 0


        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Depth comes from the previous routine.
        BArmDepth.Y = Depth
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' CalcBackArmDepth receives the front side seam length from gdFSideseamLength.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        UarmMid.X = ShoulderPt.X - 0.125

        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth

        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel

        ' Adjust the side waist outward to simulate darts
        ' at side waist.
        If udtStyle.WaistFit = eWaistFit.Fitted Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
            BSideWaist.Y = 0.0#
        End If
        ' Angle at center back waist between the center back line, measured up to Cb/2, and the
        ' neck point, then halved, e.g. 0.3 becomes 0.15.
        dpP0.X = -gdBodyWidth
        dpP0.Y = udtMeas.Cb / 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = 0.0#
        dAngle = CalcAngle(dpP0, dpP1, NeckPt)
        dAngle = dAngle / 2
        DrawBackShoulderLine(NeckPt, ShoulderPt)
        ' Recomputed 0.25 inside the shoulder, unlike the 0.125 used above.
        UarmMid.X = ShoulderPt.X - 0.25

        UarmMid.Y = ShoulderPt.Y - 0.75
        ' ArmscyeTop and then BArmDepth are re-placed from BSideWaist at their own distances,
        ' turned by the half angle, so the armhole and side seam tilt together.
        LegLength = LineLength(BSideWaist, ArmscyeTop)
        LinePt(BSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        LegLength = LineLength(BSideWaist, BArmDepth)
        LinePt(BSideWaist, BArmDepth, LegLength, dAngle, BArmDepth)
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        Select Case giGarmentType
            Case eGarmentType.Chemise
                Select Case udtStyle.ULength
                    Case eULength.Full
                        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
                    Case Else
                        ' apply hemline
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case eGarmentType.Pants
                Select Case udtStyle.ULength
                    Case eULength.Top
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case Else
                DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)


        End Select
        ' Now complete the lower back piece.
        giBBodySide = 1

        ' Neckline values 8 and 9 choose the cowl neck height: 9 drops it by 3.
        If udtStyle.BNeckline = 8 Then
            ' |X| - 2·gdBodyWidth mirrors about the center back line, e.g. gdBodyWidth 20 and X
            ' -17 give 17 - 40 = -23.
            Offset.X = -(gdBodyWidth - System.Math.Abs(NeckPt.X) + gdBodyWidth)
            Offset.Y = NeckPt.Y
        ElseIf udtStyle.BNeckline = 9 Then
            Offset.X = -(gdBodyWidth - System.Math.Abs(NeckPt.X) + gdBodyWidth)
            Offset.Y = NeckPt.Y - 3.0#
        End If
        Spt.X = -(gdBodyWidth - System.Math.Abs(ShoulderPt.X) + gdBodyWidth)
        Spt.Y = ShoulderPt.Y

        ' The remaining points of the second half are mirrored about center back with the same
        ' formula.
        BSideWaist.X = -(gdBodyWidth - System.Math.Abs(BSideWaist.X) + gdBodyWidth)
        BArmDepth.X = -(gdBodyWidth - System.Math.Abs(BArmDepth.X) + gdBodyWidth)
        UarmMid.X = -(gdBodyWidth - System.Math.Abs(UarmMid.X) + gdBodyWidth)
        ArmscyeTop.X = -(gdBodyWidth - System.Math.Abs(ArmscyeTop.X) + gdBodyWidth)

        DrawBackShoulderLine(Offset, Spt)
        DrawUpperBackArmhole(Spt, UarmMid, ArmscyeTop)
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        AddLineBP(BArmDepth, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        Select Case giGarmentType
            Case eGarmentType.Chemise
                Select Case udtStyle.ULength
                    Case eULength.Full
                        DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
                    Case Else
                        ' apply hemline
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case eGarmentType.Pants
                Select Case udtStyle.ULength
                    Case eULength.Top
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BSideWaist.Y
                        AddLineBP(dpP0, BSideWaist)
                End Select
            Case Else
                DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End Select


        ' Line drawn between the original and the mirrored neck points.
        DrawHemline(NeckPt, Offset)

        ' Shoulder-length facing edge toward the front from the original neck point, turned by the
        ' angle to the shoulder.
        LegLength = gdFShLth
        dpP1.X = NeckPt.X + LegLength
        dpP1.Y = NeckPt.Y
        dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
        LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
        AddLineBP(P0, NeckPt)

        ' draw back facing and neck line
        dpP0.X = -gdBodyWidth
        dpP0.Y = NeckPt.Y
        DrawMarkings(NeckPt, dpP0)
        ' Facing arc ends on center back at twice FacingWidth above the neck, with a control point
        ' 0.25 toward the side.
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = NeckPt.Y + udtSetting.FacingWidth * 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = NeckPt.Y + udtSetting.FacingWidth * 2
        AddArcBP(P0, dpP0, dpP1)
        ' draw back cowl armhole curve

        dpP1.X = Offset.X - LegLength
        dpP1.Y = Offset.Y
        dAngle = CalcAngle(Offset, dpP1, Spt)
        LinePt(Offset, dpP1, LegLength, -dAngle, P0)
        AddLineBP(P0, Offset)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Offset.Y
        DrawMarkings(Offset, dpP0)
        dpP0.X = -(gdBodyWidth + 0.25)
        dpP0.Y = Offset.Y + udtSetting.FacingWidth * 2
        dpP1.X = -gdBodyWidth
        dpP1.Y = Offset.Y + udtSetting.FacingWidth * 2
        AddArcBP(P0, dpP0, dpP1)
        ' draw the cowl grainline
        dpP0.X = NeckPt.X
        dpP0.Y = 3.0#
        dpP1.X = Offset.X
        dpP1.Y = 3.0#
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' label back pattern piece
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        ' The back layer is moved by the offset from GetSeparatePiecesBackOffset, which is also
        ' kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X


    End Sub

    ''' <summary>
    ''' Drafts a one-piece chemise front/back with a train, a separate shoulder strap on layer 101
    ''' and a back binding, then the sleeve, and moves layers 101, 129 and 119 apart. It sets
    ''' FrontFinLength itself as the negated FinLength, so the hem lies below the waist at negative
    ''' Y.
    ''' </summary>
    Friend Sub ChemiseReine()
        Dim LowerLeftBack As Point2d
        Dim UpperLeftBack As Point2d
        Dim LowerRightBack As Point2d
        Dim UpperLeftFront As Point2d
        Dim UpperRightFront As Point2d
        Dim LowerRightFront As Point2d
        Dim LowerLeftFront As Point2d
        Dim Cb As Double
        Dim fWidth As Double
        Cb = udtMeas.Cb
        ' Width factor: the right edge sits at gdBodyWidth × 0.25 × 6, e.g. 20 gives 30, and the
        ' left edge the same distance past the underarm corner.
        fWidth = 6
        GetLayer(iLayerNum, colLayerColor, 1)
        GetChest(FChest, BChest)
        Depth = (udtMeas.Cf / 3) * 2
        FrontFinLength = -udtSetting.FinLength
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth - udtSetting.Armdrop
        LowerRightFront.X = gdBodyWidth * 0.25 * fWidth
        LowerRightFront.Y = udtMeas.Cf - udtSetting.FNeckDepth
        UpperRightFront.X = LowerRightFront.X
        UpperRightFront.Y = FrontFinLength
        LowerLeftFront.X = (FArmDepth.X - gdBodyWidth * 0.25 * fWidth)
        LowerLeftFront.Y = udtMeas.Cb - udtSetting.BNeckDepth
        UpperLeftFront.X = LowerLeftFront.X
        ' The train corner drops below the hem by TrainLength, e.g. FinLength 40 and TrainLength
        ' 10 give -50.
        UpperLeftFront.Y = FrontFinLength - udtSetting.TrainLength
        FSideHem.X = FArmDepth.X
        FSideHem.Y = UpperRightFront.Y

        CalcNeckline()

        ' BustAdj is not set in this routine; the value left by an earlier routine is passed.
        CalcNeckShoulderPoints(BustAdj)
        CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)


        ' Align the side points with the armscye top
        UpperLeftBack.Y = ArmscyeTop.Y
        LowerLeftFront.Y = UpperLeftBack.Y
        ' The right edge top is set 3 below the armhole top.
        LowerRightFront.Y = ArmscyeTop.Y - 3

        AddLineBP(LowerRightFront, UpperRightFront)
        DrawCB(LowerLeftFront, UpperLeftFront)
        ' With seam allowance, markings extend SeamAll above and below the center back ends.
        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            dpP0.X = LowerLeftFront.X
            dpP0.Y = LowerLeftFront.Y + udtSetting.SeamAll
            DrawMarkings(LowerLeftFront, dpP0)
            dpP0.X = UpperLeftFront.X
            dpP0.Y = UpperLeftFront.Y - udtSetting.SeamAll
            DrawMarkings(UpperLeftFront, dpP0)
        End If
        ' draw the armscye line from top rear to waistband
        dpP0.X = LowerRightFront.X - 0.25
        dpP0.Y = LowerRightFront.Y
        ' Curve from the right top to the armhole top with a control 0.25 inside; the strap width
        ' is then measured along it and marked.
        AddArcBP(LowerRightFront, dpP0, ArmscyeTop)
        LocatePtArc(ArmscyeTop, dpP0, LowerRightFront, udtSetting.StrapWidth, dpP0)
        FilledRectangleMarking(dpP0)

        ' draw the side line
        AddLineBP(LowerLeftFront, UpperLeftBack)

        ' draw the front strap marking
        dpP0.X = UpperLeftBack.X - udtSetting.StrapWidth
        dpP0.Y = UpperLeftBack.Y
        FilledCircleMarking(dpP0)

        ' draw the back strap line
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        RectangleMarking(ArmscyeTop)

        LArmMid.X = UpperLeftBack.X
        LArmMid.Y = UpperLeftBack.Y - 0.25

        ' draw side
        AddArcBP(UpperLeftBack, LArmMid, FArmDepth)
        CircleMarking(UpperLeftBack)
        AddLineBP(UpperRightFront, FSideHem)

        ' draw train curve
        LocateMid(FSideHem, UpperLeftFront, P0)
        dpP0.X = UpperLeftFront.X + 0.25
        dpP0.Y = UpperLeftFront.Y
        AddArcBP(UpperLeftFront, dpP0, P0)
        dpP0.X = FSideHem.X - 0.25
        dpP0.Y = FSideHem.Y
        AddArcBP(FSideHem, dpP0, P0)

        ' Horizontal markings across the piece at the waist (Y = 0) and at RaiseWaist height, plus
        ' a rectangle 2 below the waist.
        LowerRightBack.X = LowerRightFront.X
        LowerRightBack.Y = 0.0#
        LowerLeftBack.X = LowerLeftFront.X
        LowerLeftBack.Y = 0.0#
        DrawMarkings(LowerRightBack, LowerLeftBack)
        LowerRightBack.X = LowerRightFront.X
        LowerRightBack.Y = udtSetting.RaiseWaist
        LowerLeftBack.X = LowerLeftFront.X
        LowerLeftBack.Y = udtSetting.RaiseWaist
        DrawMarkings(LowerRightBack, LowerLeftBack)
        dpP0.X = LowerRightBack.X
        dpP0.Y = -2.0#
        RectangleMarking(dpP0)
        dpP0.X = FArmDepth.X + 2
        dpP0.Y = FArmDepth.Y
        gsPieceName = "Front/Back"
        DrawStyleText(dpP0, 100)

        ' Strap length is the two armhole tops plus 3, e.g. 8 + 9 + 3 = 20; its top edge dips 3/8
        ' at the middle.
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = (gdFArmTop + gdBArmTop) + 3
        dpP1.Y = 0.0#

        AddLineBP(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.StrapWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = (gdFArmTop + gdBArmTop) + 3
        dpP0.Y = 0.0#
        dpP1.X = (gdFArmTop + gdBArmTop) + 3
        dpP1.Y = udtSetting.StrapWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.StrapWidth
        dpP1.X = ((gdFArmTop + gdBArmTop) + 3) / 2
        dpP1.Y = udtSetting.StrapWidth - (3 / 8)

        dpP2.X = (gdFArmTop + gdBArmTop) + 3
        dpP2.Y = udtSetting.StrapWidth
        AddArcBP(dpP0, dpP1, dpP2)
        FilledRectangleMarking(dpP1)
        CircleMarking(dpP0)
        RectangleMarking(dpP2)
        dpP0.X = dpP1.X
        dpP0.Y = udtSetting.StrapWidth / 2
        gsPieceName = "Shoulder Strap"
        DrawText(dpP0, 101)

        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
        End If
        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            AddSeams(101, colUCFront, True)
        End If

        ' Draw the back binding
        gdFacingWidth = (BChest * 2)
        gdFacingLength = 1
        gsPieceName = "Back Binding"
        GeneralFacing(True, False)


        ChemiseSleeve()

        dpP0.X = 0.0#
        dpP0.Y = 20
        ' The strap and layer 129 are moved up by 20; layer 129 also moves left by 2.5 × BChest.
        SeparatePieces(101, dpP0)
        dpP0.X = -(BChest * 2.5)
        dpP0.Y = 20
        SeparatePieces(129, dpP0)

        ' Separate the brassiere sides
        dpP0.X = LowerRightFront.X + 10
        dpP0.Y = 0.0#
        SeparatePieces(119, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a back split into four layers (Back 104, Upper Side 106, Lower Side 105, Pleat Facing
    ''' 107) around an action pleat that starts on the waist and curves to the armhole and shoulder.
    ''' It needs gdFShLth and gdFSideseamLength from a front draft.
    ''' </summary>
    Friend Sub SheathActionPleatBack()
        Dim lptSL0 As Point2d
        Dim lptU1 As Point2d
        Dim lptSL30 As Point2d
        Dim lptU2 As Point2d
        Dim lptSR30 As Point2d
        Dim lptPleat As Point2d
        Dim lptPt3 As Point2d

        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        If (udtStyle.WaistFit = eWaistFit.Fitted) And udtStyle.FDarts = eFrontTopDart.NoDart Then
            BArmDepth.Y = gdpFArmDepth.Y
        Else
            CalcBackArmDepth(gdFSideseamLength, BSideWaist, ArmscyeTop, BArmDepth)
        End If
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        If udtStyle.WaistFit = eWaistFit.Fitted Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0.0#
        End If

        lptPt3.X = gdpBNeckPt.X
        lptPt3.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The shoulder is re-placed at the front shoulder length from the neck; ShoulderLeft is a
        ' quarter of it from the shoulder and ShoulderRight is midway to the neck, e.g. 5 gives
        ' 1.25 and then 1.875 further.
        Locate(lptPt3, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(ShoulderPt, lptPt3, gdFShLth / 4, ShoulderLeft)
        LocateMid(ShoulderLeft, lptPt3, ShoulderRight)

        'location of center pleat on back of side front
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        LegLength = LineLength(dpP0, BSideWaist)

        ' The pleat sits a third of the waist width from the side, e.g. a 9 waist gives 3.
        Locate(BSideWaist, dpP0, LegLength / 3, lptPleat)
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = (ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2)) + udtSetting.BChestLevel

        gdpBShldPt.X = ShoulderPt.X
        gdpBShldPt.Y = ShoulderPt.Y

        ' Lower armhole arc length gdBArmBot is added to gdBArmTop; lptU1 is the arc midpoint and
        ' lptSR30 and lptSL30 lie 0.25 either side, e.g. an arc of 4 gives 2.25 and 1.75.
        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        LocateMidArc(BArmDepth, LArmMid, ArmscyeTop, lptU1)
        LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2 + 0.25, lptSR30)
        LocatePtArc(BArmDepth, LArmMid, ArmscyeTop, gdBArmBot / 2 - 0.25, lptSL30)

        AddLineBP(lptPt3, ShoulderLeft)
        CircleMarking(ShoulderLeft)

        ' calculate pleat location on side back piece
        dpP0.X = lptPleat.X
        ' Pleat curve with a control 0.25 above the pleat point; lptU2 is a third of the way along
        ' it toward lptU1.
        dpP0.Y = lptPleat.Y + 0.25
        LegLength = LENGTHOFARC(lptPleat, dpP0, lptU1)
        LocatePtArc(lptPleat, dpP0, lptU1, LegLength / 3, lptU2)

        ' do the front pleat
        Locate(ShoulderLeft, lptPt3, 0.25, P0)
        ' P0 is set 0.25 along the shoulder and then turned by gdRAngle to bow the front pleat
        ' curve.
        LinePt(ShoulderLeft, P0, 0.25, gdRAngle, P0)
        AddArcBP(ShoulderLeft, P0, lptU2)

        ' do the rear pleat
        AddArcBP(lptPleat, dpP0, lptU2)

        ' Draw the rear panel pattern piece
        lptSL0.X = lptPleat.X
        lptSL0.Y = BackFinLength
        RectangleMarking(lptPleat)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        ' The waist line is drawn only at top length.
        If udtStyle.ULength = eULength.Top Then
            AddLineBP(lptPleat, dpP0)
        End If

        ' Calculate back waist length
        gdBWaistLength = LineLength(dpP0, lptPleat)

        ' Name and label the BACK piece
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        ' Draw the upper side back pattern piece
        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)
        AddLineBP(ShoulderPt, ShoulderRight)
        CircleMarking(ShoulderLeft)
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, lptSR30, lptU1)
        FilledCircleMarking(ArmscyeTop)
        dpP0.X = lptPleat.X
        dpP0.Y = lptPleat.Y + 0.25
        AddArcBP(lptPleat, dpP0, lptU1)
        Locate(ShoulderRight, lptPt3, 0.25, P1)
        LinePt(ShoulderRight, P1, 0.25, gdRAngle, P1)
        AddArcBP(ShoulderRight, P1, lptPleat)
        RectangleMarking(lptPleat)
        dpP0.X = ShoulderRight.X - 0.5
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Upper Side"
        DrawText(dpP0, 106)
        ' draw grain line for upper side back
        dpP0.X = ShoulderRight.X + 1
        dpP0.Y = ShoulderRight.Y - 1
        dpP1.X = dpP0.X
        dpP1.Y = lptPleat.Y + 3
        DrawGrainline(dpP0, dpP1)

        ' Draw the lower side back pattern piece
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddArcBP(lptU1, lptSL30, BArmDepth)
        dpP0.X = lptPleat.X
        dpP0.Y = lptPleat.Y + 0.25
        AddArcBP(lptPleat, dpP0, lptU1)
        RectangleMarking(lptPleat)
        Select Case udtStyle.WaistFit
            Case eWaistFit.Taper, eWaistFit.Tapered
                AddLineBP(BArmDepth, BSideWaist)
            Case eWaistFit.Fitted
                If udtStyle.ULength = eULength.Top Then
                    AddLineBP(BArmDepth, BSideWaist)
                End If

        End Select

        If udtStyle.ULength = eULength.Top Then
            AddLineBP(lptPleat, BSideWaist)
        End If

        gdBWaistLength = gdBWaistLength + LineLength(lptPleat, BSideWaist)
        gdBStWaistLen = gdBWaistLength
        dpP0.X = lptU2.X + 1
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Lower Side"
        DrawText(dpP0, 105)

        ' draw grain line for lower side back
        dpP0.X = lptU2.X + 2
        dpP0.Y = BArmDepth.Y - 3
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 1
        DrawGrainline(dpP0, dpP1)

        ' Draw the rear inside facing line
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)
        AddLineBP(ShoulderLeft, ShoulderRight)
        AddArcBP(ShoulderRight, P1, lptPleat)
        AddArcBP(ShoulderLeft, P0, lptU2)
        dpP0.X = lptPleat.X
        dpP0.Y = lptPleat.Y + 0.25
        AddArcBP(lptPleat, dpP0, lptU2)
        dpP0.X = ShoulderRight.X - 0.5
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Pleat Facing"
        DrawText(dpP0, 107)
        ' draw the grain line
        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = lptPleat.Y + 5
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Layer 104 is restored, and a fitted waist collapses onto the underarm corner before the
        ' waist darts.
        If udtStyle.WaistFit = eWaistFit.Fitted Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
        End If

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            AddSeams(107, colUCBack, True)
        End If
        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        If giGarmentType <> eGarmentType.Pants And udtSetting.SeamAll > 0 Then
            AddSeams(106, colUSSBack, True)
        End If
        ' Now we have to separate the side back patterns.

        dpP0.X = -(FHip + 14)
        dpP0.Y = 0.0#
        SeparatePieces(104, dpP0)
        dpP0.X = -(FHip + 8)
        dpP0.Y = 0.0#
        SeparatePieces(107, dpP0)
        dpP0.X = -(FHip + 3)
        dpP0.Y = 0.0#
        SeparatePieces(106, dpP0)

        dpP0.X = -FHip
        dpP0.Y = 0.0#
        ' The lower side panel moves by the hip width, or by five times HemFlare for a flared hem.
        Select Case udtStyle.HemlineSweep
            Case eHemlineSweep.Straight, eHemlineSweep.Curved
                dpP0.X = -FHip
                dpP0.Y = 0.0#
            Case eHemlineSweep.Flared
                dpP0.X = -(udtSetting.HemFlare * 5)
                dpP0.Y = 0.0#
        End Select
        SeparatePieces(105, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws a single wrap panel as straight lines and one curve from T-shirt chest and hip widths,
    ''' with length from FinLength, half of Cb and fixed allowances; it is labelled to cut two or
    ''' one on the fold.
    ''' </summary>
    Friend Sub ScarfWrapSheath()
        Dim Cp As Point2d
        Dim Cd As Point2d

        giFBodySide = 0
        GetTShirtChest(FChest, BChest, FHip, BHip)

        GetLayer(iLayerNum, colLayerColor, 1)
        Cp.X = 0.0#
        ' Top of the center line: FinLength + Cb/2 + 25, e.g. 40 + 8 + 25 = 73.
        Cp.Y = udtSetting.FinLength + (udtMeas.Cb / 2) + 25.0#

        ' The far corner sits at the full width 2·FHip + BHip, e.g. FHip 10 and BHip 9 give -29,
        ' and at a height that uses Armdrop in place of 25.
        Cd.X = -(FHip * 2 + BHip)
        Cd.Y = udtSetting.FinLength + (udtMeas.Cb / 2) + udtSetting.Armdrop

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        AddLineBP(dpP0, Cp)

        dpP1.X = -2.0#
        dpP1.Y = Cp.Y
        AddLineBP(Cp, dpP1)

        dpP1.X = Cd.X
        dpP1.Y = 0.0#
        AddLineBP(Cd, dpP1)
        ' Evaluates to -2·FHip, e.g. -20; the top edge stops there and a curve joins it to the top
        ' of the center line.
        dpP1.X = -(FHip * 2 + BHip - BHip)
        dpP1.Y = Cd.Y
        AddLineBP(Cd, dpP1)
        RectangleMarking(dpP1)
        dpP0.X = Cd.X
        dpP0.Y = udtSetting.FinLength
        dpP1.X = -(FHip * 2 + BHip - BHip)
        dpP1.Y = udtSetting.FinLength
        ' Marking across the panel at FinLength height.
        DrawMarkings(dpP0, dpP1)
        RectangleMarking(dpP1)
        dpP0.X = -(FHip * 2 + BHip - BHip)
        dpP0.Y = Cd.Y
        dpP1.X = -2.0#
        dpP1.Y = Cp.Y - 0.25

        dpP2.X = -2.0#
        dpP2.Y = Cp.Y

        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = -(FHip * 2 + BHip)
        dpP1.Y = 0.0#
        ' Bottom edge along Y = 0 across the full width.
        AddLineBP(dpP0, dpP1)
        dpP0.X = -10
        dpP0.Y = 10
        gsPieceName = "Front and Back - Cut 2 or Cut 1 on fold"
        DrawText(dpP0, 100)

        If udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
        End If
    End Sub

End Module
