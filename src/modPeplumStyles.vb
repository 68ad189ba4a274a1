' Drafts peplum tops as CAD geometry: front and back bodice pieces, the peplum pieces drawn from
' their waistlines, and optional belt or midriff bands. Each bodice routine fetches measurements
' through shared helpers, builds points in module fields, draws on one layer, stores waist and
' side-seam lengths in globals, then dispatches on udtStyleText.PeplumStyle. The back routines
' read gdFSideseamLength as left by a front routine so the two side seams match. The peplum and
' belt routines read the global waist lengths the bodice routines set. All routines reuse the same
' fields, so a field not assigned in a routine carries the value an earlier call left.
Option Strict Off
Option Explicit On

Imports System.Reflection

Module modPeplumStyles
    ''' <summary>
    ''' The fields below are shared by the routines of this module; each routine overwrites the ones
    ''' it uses, so a field read without being assigned earlier in the same routine holds whatever
    ''' an earlier call left in it.
    ''' </summary>
    Private CfWaistPt As Point2d
    Private BLDartPoint As Point2d
    Private BNeckPt As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private FSideHip1 As Point2d
    Private BSideHip1 As Point2d
    Private FLDartPoint As Point2d
    Private BUDartPoint As Point2d
    Private FArmDepth As Point2d
    Private BArmDepth As Point2d
    ''' <summary>
    ''' The bodice routines fill FrontFinLength and BackFinLength through GetDressWaistLength and
    ''' use them as the waistline Y. The peplum routines overwrite FrontFinLength with
    ''' -udtSetting.FinLength, making it the hem Y on the other side of the waist; FinLength 6 gives
    ''' -6.
    ''' </summary>
    Private FrontFinLength, BackFinLength As Double
    Private SideFrontFinLength, SideBackFinLength As Double
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private CbWaistPt As Point2d
    Private CfHem As Point2d
    Private CbHem As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private WaistDartPt As Point2d
    Private WaistDartCenter As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private BChest As Double
    ''' <summary>
    ''' dpP0 to dpP3 are scratch points. They are set just before each drawing call and reused for
    ''' labels and SeparatePieces offsets, so each use must assign them again first.
    ''' </summary>
    Private BSideWaist, dpP0, dpP1, dpP2 As Point2d
    Private dpP3 As Point2d
    Private FChest, Depth, FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private Int1, P0 As Point2d
    Private FWDart, FHip, BHip, dAngle As Double
    Private SideBottomLength, SideTopLength As Double
    ''' <summary>
    ''' FExtension and BExtension are filled by GetExtensions at the start of each peplum and belt
    ''' routine; BeltFront can triple FExtension in place.
    ''' </summary>
    Private BustAdj, BWaist, HemAllowance, FExtension, BExtension, BWDart As Double

    ''' <summary>
    ''' Drafts the front bodice with a side bust dart split between SideTop and SideBottom, then the
    ''' front peplum. The order of steps matters: CalcSheathSideBustDart must fill SideTop,
    ''' SideBottom and FArmDepth before SideDartAngle and the waist points are derived, and
    ''' DrawNecklineFront must run before gdpFNeckPt and gdpFShldPt are copied. Errors are caught
    ''' and passed to GeneralError with this method's name; anything already drawn stays in the
    ''' drawing.
    ''' </summary>
    Friend Sub PeplumFront()
        Try

            ' Layer and colour are set before any geometry is added, and AddSeams later receives
            ' the same layer number 100 and colour colUFront.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' Fills FrontFinLength and BackFinLength; here FrontFinLength becomes the Y of the
            ' front waistline that the side waist and dart legs are moved to below.
            GetDressWaistLength(FrontFinLength, BackFinLength)

            ' BustAdj is reset on every call, so only BodyType 0 gets a bust cup adjustment. It
            ' later shifts FArmDepth.Y by twice its value (0.25 adds 0.5) and is passed on to the
            ' neckline and bust-point drawing.
            BustAdj = 0
            If udtGlobal.BodyType = 0 Then
                BustCupAdjustment(BustAdj)
            End If

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll
            ' Depth is two thirds of the Cf measurement (Cf 15 gives 10); in this routine it only
            ' places the piece label at Depth + 2.
            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The side dart angle is measured at the bust point FUDartPoint between SideTop and
            ' SideBottom, and is handed on to DrawNecklineFront.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            ' FSideWaist restarts at X -(FHip - 3/4), e.g. FHip 10 gives -9.25, with Y 0. It is
            ' then passed to Locate with FArmDepth and FrontFinLength, and afterwards its Y is
            ' forced to FrontFinLength.
            FSideWaist.X = -(FHip - 3 / 4)
            FSideWaist.Y = 0

            FWDart = GetFrontDartWidth(FWaist, FHip)

            ' The waist dart legs sit half the dart width on either side of the bust point's X.
            ' With FUDartPoint.X at -3.5 and FWDart 1 they fall at -4 and -3, at Y 0 until they
            ' are moved.
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            ' For a belted front or either arch length, both legs go through Locate with the bust
            ' point and FrontFinLength. WaistDart is measured only afterwards, so it reflects the
            ' moved legs.
            If (udtStyle.BeltedFront = gYES) Or (udtStyle.ULength = cARCH_HIGH) Or (udtStyle.ULength = cARCH_LOW) Then

                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)

            End If

            ' WaistDart is the straight distance between the two legs. It is later multiplied by
            ' NumFTorsoDarts to take the dart take-up out of gdEmpireFWaistLength for belted
            ' fronts.
            Dim WaistDart As Double = LINELENGTH(WaistRightDart, WaistLeftDart)

            ' After Locate, FSideWaist.Y and both dart legs are forced to FrontFinLength, so the
            ' side waist and the legs end on one horizontal waistline.
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength

            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            ' Draws the neckline and sets gdpFNeckPt and gdpFShldPt, which are copied just after.
            ' The parentheses around SideDartAngle make VB pass a copy of it.
            DrawNecklineFront((SideDartAngle), FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' When ShoulderLength is positive, the shoulder point's Y is first shifted by +0.25.
            ' Locate then receives NeckPt and the negated ShoulderLength and writes into
            ' ShoulderPt, so it starts from the shifted point.
            If (udtSetting.ShoulderLength > 0) Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' UarmMid is offset from the shoulder point by +0.125 in X and -0.75 in Y. ArmscyeTop
            ' is then offset from UarmMid by 0.25 - FChestWidth in X.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + (0.25) - udtSetting.FChestWidth
            ' ArmscyeTop.Y is the midpoint between the shoulder and arm-depth heights plus
            ' FChestLevel: shoulder Y 15 and arm depth Y 8 give 11.5 before the level is added.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' ArmscyeTop is passed for both armhole points. This matches PeplumFrontDarts when no
            ' upper dart is chosen, where ArmscyeBottom is set equal to ArmscyeTop.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)

            ' The side seam is drawn in two parts with the side bust dart gap between them:
            ' FArmDepth to SideTop here, and SideBottom to FSideWaist below. gdFSideseamLength is
            ' the sum of the two lengths, so the gap is not counted.
            AddLineBP(FArmDepth, SideTop)
            SideTopLength = LINELENGTH(FArmDepth, SideTop)

            ' Both branches draw the same lower side line. The other branch first moves
            ' FSideWaist.X to SideBottom.X for crop styles, which makes that segment vertical. A
            ' belted front adds BeltWidth: top 4, bottom 3.5 and BeltWidth 1.5 give
            ' gdFSideseamLength 9.
            If udtStyle.FDarts = 2 Then

                AddLineBP(SideBottom, FSideWaist)
                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)

                If udtStyle.BeltedFront = True Then
                    SideBottomLength += udtSetting.BeltWidth
                End If
                ' The back routines read gdFSideseamLength to place the back side waist, so a
                ' front routine has to run first for the two side seams to match.
                gdFSideseamLength = SideTopLength + SideBottomLength
            Else
                Select Case udtStyle.StyleName
                    Case "Crop Top", "Cropped"
                        FSideWaist.X = SideBottom.X
                End Select

                AddLineBP(SideBottom, FSideWaist)
                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)

                If udtStyle.BeltedFront = True Then
                    SideBottomLength += udtSetting.BeltWidth
                End If
                gdFSideseamLength = SideTopLength + SideBottomLength
            End If

            ' Crop styles move FSideWaist.X again after the side seam is drawn: to FArmDepth.X
            ' with no front darts, otherwise to SideBottom.X. The upper darts, the waistline drawn
            ' next and the peplum all get this X.
            Select Case udtStyle.StyleName
                Case "Crop Top", "Cropped"
                    If (udtStyle.FDarts = 0) Then
                        FSideWaist.X = FArmDepth.X
                    Else
                        FSideWaist.X = SideBottom.X
                    End If
            End Select

            DrawFrontUpperDarts((NeckPt), FUDartPoint, SideTop, SideBottom, (ShoulderLeft), (ShoulderRight), (ArmscyeTop), (ArmscyeBottom), (SideDartCenter), (SideDartPt), FArmDepth, FSideWaist)

            ' The waistline runs from the centre front at X 0 to FSideWaist at the same Y. dpP0 is
            ' only a scratch point and is reused for the label below.
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y

            AddLineBP(dpP0, FSideWaist)

            ' Waist bookkeeping for the belt and peplum. With torso darts, gdFWaistLength is the
            ' FWaist measurement; only when belted is gdEmpireFWaistLength the drawn line less all
            ' dart take-up, e.g. 8 - 1 × 2 = 6, and unbelted it keeps its earlier value. Without
            ' darts the empire length is the drawn line, and gdFWaistLength is FWaist when belted,
            ' else the drawn line.
            If (udtStyle.NumFTorsoDarts > 0) Then

                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

                If udtStyle.BeltedFront Then
                    gdEmpireFWaistLength = (LINELENGTH(dpP0, FSideWaist) - WaistDart * udtStyle.NumFTorsoDarts)
                End If
                gdFWaistLength = FWaist
            Else
                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
                If (udtStyle.BeltedFront = gYES) Then
                    gdFWaistLength = FWaist
                Else
                    gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
                End If
            End If

            ' gdFStWaistLen copies the final front waist length after either branch has set it.
            gdFStWaistLen = gdFWaistLength

            ' The label goes 2 in X beyond the shoulder point, at Y Depth + 2. gsPieceName is
            ' assigned before each label call and is overwritten by every later piece.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seam allowance is added only when SeamAll is positive. It runs before BeltFront and
            ' the peplum routines switch to their own layers.
            If (udtSetting.SeamAll > 0) Then
                AddSeams(100, colUFront, True)
            End If

            If (udtStyle.BeltedFront = True) Then
                BeltFront()
            End If

            ' Dispatches on the peplum style text. Split reuses StraightPeplumFront, which checks
            ' the style itself. GatheredPeplum also draws the back, CircularPeplum and
            ' PeplumKnifePleatedSkirt draw combined front-and-back pieces, and the back routines
            ' list only Straight, Graduated, Split and Petal. A string that matches no case draws
            ' no peplum.
            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()
                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)
                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)
                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()
            End Select

        Catch ex As Exception

            ' The handler reports through GeneralError with the current method's name, read
            ' through MethodBase from the System.Reflection import.
            Dim strProcName As String = $"{MethodBase.GetCurrentMethod.Name}"
            GeneralError(strProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Same front draft as PeplumFront, except that the upper dart is chosen by udtStyle.FDarts
    ''' instead of the side bust dart being split, so the side seam is one straight line from
    ''' FArmDepth to FSideWaist. CalcSheathSideBustDart still supplies FArmDepth, FSideWaist,
    ''' SideTop, SideBottom and SideDartAngle, which the later steps use.
    ''' </summary>
    Friend Sub PeplumFrontDarts()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustAdj = 0
            If (udtGlobal.BodyType = 0) Then
                BustCupAdjustment(BustAdj)
            End If

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll
            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2
            FSideWaist.X = -(FHip - 3 / 4)
            FSideWaist.Y = 0

            FWDart = GetFrontDartWidth(FWaist, FHip)

            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0

            If (udtStyle.BeltedFront = gYES) Or (udtStyle.ULength = cARCH_HIGH) Or (udtStyle.ULength = cARCH_LOW) Then

                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)

            End If

            Dim WaistDart As Double = LINELENGTH(WaistRightDart, WaistLeftDart)

            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength

            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            DrawNecklineFront((SideDartAngle), FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If (udtSetting.ShoulderLength > 0) Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + (0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y
            ' gdFShLth stores the neck-to-shoulder length once ShoulderPt is final.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' FDarts 4 to 7 let CalcUpperFrontDarts set the shoulder and armhole dart points. For
            ' any other value ArmscyeBottom is made equal to ArmscyeTop, so DrawFrontArmhole gets
            ' one armhole point twice.
            Select Case udtStyle.FDarts
                Case 4, 6, 7, 5
                    CalcUpperFrontDarts((NeckPt), ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.X = ArmscyeTop.X
                    ArmscyeBottom.Y = ArmscyeTop.Y
            End Select

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' Crop styles move the side waist to the arm-depth X before the darts and side seam
            ' are drawn, so the side seam is vertical.
            Select Case udtStyle.StyleName
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select
            DrawFrontUpperDarts((NeckPt), FUDartPoint, SideTop, SideBottom, (ShoulderLeft), (ShoulderRight), (ArmscyeTop), (ArmscyeBottom), (SideDartCenter), (SideDartPt), FArmDepth, FSideWaist)

            ' gdFSideseamLength is the length of the single side line. A belted front adds
            ' BeltWidth + 0.25 (9 + 1.5 + 0.25 = 10.75), whereas PeplumFront adds BeltWidth alone.
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.BeltedFront = True Then gdFSideseamLength += (udtSetting.BeltWidth + 0.25)

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y

            AddLineBP(dpP0, FSideWaist)

            If (udtStyle.NumFTorsoDarts > 0) Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                If (udtStyle.BeltedFront) Then
                    gdEmpireFWaistLength = (LINELENGTH(dpP0, FSideWaist) - WaistDart * udtStyle.NumFTorsoDarts)
                End If
                gdFWaistLength = FWaist
            Else
                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
                If udtStyle.BeltedFront Then
                    gdFWaistLength = FWaist
                Else
                    gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
                End If
            End If

            gdFStWaistLen = gdFWaistLength
            ' Here seams are added before the label, and the label is placed at FArmDepth.Y rather
            ' than at Depth + 2.
            If (udtSetting.SeamAll > 0) Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If (udtStyle.BeltedFront = True) Then
                BeltFront()
            End If

            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()
            End Select

        Catch ex As Exception

            Dim strProcName As String = $"{MethodBase.GetCurrentMethod.Name}"
            GeneralError(strProcName, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Drafts a cowl front as a full piece. The right half, with empire darts, is drawn with
    ''' giFBodySide 0; the key points are then mirrored by negating X, and the left half is drawn
    ''' with giFBodySide 1. Cowl edges from both neck points and a bias grainline finish the piece,
    ''' and no peplum is dispatched. The negations act on module fields, so FArmDepth, FSideWaist,
    ''' the dart points, UarmMid and LArmMid stay mirrored after the call returns.
    ''' </summary>
    Friend Sub PeplumCowlFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustAdj = 0
            If (udtGlobal.BodyType = 0) Then
                BustCupAdjustment(BustAdj)
            End If

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' CalcEmpireFrontDarts works from copies of SideBottom and FUDartPoint.
            ' GetEmpireFinLength then replaces FrontFinLength and BackFinLength before the
            ' neckline is drawn with them.
            CalcEmpireFrontDarts((SideBottom), (FUDartPoint), FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront((SideDartAngle), FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth

            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' ArmscyeBottom starts equal to ArmscyeTop before CalcCowlUpperFrontDarts receives it.
            ' The armhole is then drawn as an upper and a lower part that meet at ArmscyeBottom.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            CalcCowlUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ArmscyeTop, ArmscyeBottom)
            Depth = (udtMeas.Cf / 3) * 2

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If (udtStyle.BeltedFront = True) Then
                gdFSideseamLength += (udtSetting.BeltWidth + 0.25)
            End If
            ' EmpireFrontWaistline is called once for each half, each time after that half's side
            ' seam is drawn.
            EmpireFrontWaistline()

            dpP0.X = FArmDepth.X + (6)
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' giFBodySide switches from 0 to 1 for the mirrored half, and the layer and colour are
            ' set again before it is drawn.
            giFBodySide = 1

            DrawBustPt(BustAdj)

            Dim NewNeckPt, NewShoulderPt As Point2d

            ' Only FNeckline 20 and 21 set NewNeckPt. 20 mirrors the neck point; 21 mirrors it and
            ' reduces Y by 3, so Y 14 becomes 11. For any other value NewNeckPt keeps its
            ' zero-initialised coordinates.
            Select Case udtStyle.FNeckline
                Case 20
                    NewNeckPt.X = -NeckPt.X
                    NewNeckPt.Y = NeckPt.Y
                Case 21
                    NewNeckPt.X = -NeckPt.X
                    NewNeckPt.Y = NeckPt.Y - 3
            End Select
            ' From here the right-half points are mirrored across X 0 by negating X with Y
            ' unchanged, so the left half is drawn with the same kinds of calls on these points.
            NewShoulderPt.X = -ShoulderPt.X
            NewShoulderPt.Y = ShoulderPt.Y
            ArmscyeBottom.X = -ArmscyeBottom.X
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            WaistRightDart.X = -WaistRightDart.X
            WaistLeftDart.X = -WaistLeftDart.X
            WaistDartPt.X = -WaistDartPt.X
            WaistDartCenter.X = -WaistDartCenter.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            DrawFrontShoulderLine(NewNeckPt, NewShoulderPt, ShoulderRight, ShoulderLeft)
            AddArcBP(NewShoulderPt, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            ' DrawMarkings joins the original neck point and the mirrored one.
            DrawMarkings(NeckPt, NewNeckPt)
            ' Cowl edge: LegLength is the shoulder length, dpP1 lies LegLength from NeckPt along
            ' X, and dAngle is taken at NeckPt between dpP1 and ShoulderPt. LinePt gets -dAngle
            ' and places P0. The line P0-NeckPt follows, then an arc through X -0.25 that ends on
            ' X 0 at NeckPt.Y + 2 × FacingWidth; FacingWidth 2 puts that end 4 from the neck
            ' point's Y.
            LegLength = gdFShLth
            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y

            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)
            dpP0.X = -(0.25)
            dpP0.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            dpP1.X = 0
            dpP1.Y = NeckPt.Y + udtSetting.FacingWidth * 2

            AddArcBP(P0, dpP0, dpP1)

            ' The mirrored side repeats this with dpP1 on the opposite side of NewNeckPt and the
            ' arc's middle point at X +0.25.
            dpP1.X = NewNeckPt.X + LegLength
            dpP1.Y = NewNeckPt.Y

            dAngle = CalcAngle(NewNeckPt, dpP1, NewShoulderPt)
            LinePt(NewNeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NewNeckPt)
            dpP0.X = 0.25
            dpP0.Y = NewNeckPt.Y + udtSetting.FacingWidth * 2
            dpP1.X = 0
            dpP1.Y = NewNeckPt.Y + udtSetting.FacingWidth * 2

            AddArcBP(P0, dpP0, dpP1)

            ' The bias grainline runs from X -(FChest - 2) to FChest + 2, at 1 past the side
            ' waist's Y, and is drawn at -gd45Angle; FChest 9 gives -7 to 11.
            dpP0.X = -(FChest - 2)
            dpP0.Y = FSideWaist.Y + 1
            dpP1.X = FChest + 2
            dpP1.Y = FSideWaist.Y + 1
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If (udtStyle.BeltedFront = True) Then
                BeltFront()
            End If
        Catch ex As Exception

            Dim strProcName As String = $"{MethodBase.GetCurrentMethod.Name}"
            GeneralError(strProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Drafts the back bodice with waist darts, then the back peplum. The back is laid out from the
    ''' centre back at X -gdBodyWidth, so widths are subtracted from gdBodyWidth. Its side seam is
    ''' fitted to gdFSideseamLength from an earlier front draft, and it sets gdBWaistLength,
    ''' gdEmpireBWaistLength and gdBackXOffset for BeltBack and the back peplum routines. There is
    ''' no Try block, so any exception goes to the caller.
    ''' </summary>
    Friend Sub PeplumBack()
        Const gCHECK_BELT As Boolean = 1
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = (udtMeas.Cf / 3) * 2

        ' The first side waist X is measured from the centre back: gdBodyWidth 20 and BHip 9 give
        ' -(20 - 8.25) = -11.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = BackFinLength

        BWDart = GetBackDartWidth(BWaist, BHip)
        ' The legs sit BWDart/2 on either side of BUDartPoint.X. For a belted back or an arch
        ' length they then move through Locate before WaistDart is measured.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        If (udtStyle.BeltedBack Or udtStyle.ULength = cARCH_HIGH Or udtStyle.ULength = cARCH_LOW) Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If
        ' This local BNeckPt hides the module field of the same name inside this routine.
        Dim BNeckPt As Point2d
        Dim WaistDart As Double = LINELENGTH(WaistRightDart, WaistLeftDart)

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' BArmDepth starts BChest in from the centre back at Y Depth. The Select then passes it to
        ' Locate with BSideWaist and gdFSideseamLength, less BeltWidth when belted, because the
        ' belted front routines add BeltWidth (or BeltWidth + 0.25) to that length. BeltedBack
        ' values other than gNO and gYES skip the Locate.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        Select Case udtStyle.BeltedBack
            Case gNO
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case gYES
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - (0.125)
        UarmMid.Y = ShoulderPt.Y - (0.75)

        ArmscyeTop.X = UarmMid.X - (0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        ' BSideWaist.Y is zeroed, passed to Locate with BArmDepth and BackFinLength, then forced
        ' to BackFinLength, the same pattern the front uses for FSideWaist.
        BSideWaist.Y = 0

        Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        BSideWaist.Y = BackFinLength

        ' The dart legs take the waist Y only now, after any Locate on them worked with Y 0.
        WaistRightDart.Y = BSideWaist.Y
        WaistLeftDart.Y = BSideWaist.Y

        ' Crop styles put the side waist directly under BArmDepth in X.
        Select Case udtStyle.StyleName
            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X
        End Select

        AddLineBP(BArmDepth, BSideWaist)

        ' The back waistline runs from the centre back at X -gdBodyWidth to BSideWaist.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y

        AddLineBP(dpP0, BSideWaist)

        ' Back bookkeeping mirrors the front. With torso darts, gdBWaistLength is BWaist, and only
        ' when belted is gdEmpireBWaistLength the drawn line less WaistDart × NumBTorsoDarts.
        ' Without darts the empire length is the drawn line.
        If (udtStyle.NumBTorsoDarts > 0) Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
            If (udtStyle.BeltedBack) Then
                gdEmpireBWaistLength = (LINELENGTH(dpP0, BSideWaist) - WaistDart * udtStyle.NumBTorsoDarts)

            End If
            gdBWaistLength = BWaist
        Else
            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)

            If (udtStyle.BeltedBack = gYES) Then
                gdBWaistLength = BWaist
            Else
                gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
            End If
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If (udtSetting.SeamAll > 0) Then
            AddSeams(104, colUBack, True)
        End If

        ' GetSeparatePiecesBackOffset fills dpP0, which SeparatePieces receives with layer 104.
        ' Its X is stored in gdBackXOffset before BeltBack runs, and BeltBack uses that value for
        ' midriffs that are neither gathered nor pleated.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedBack = True Then BeltBack()

        ' Only four peplum styles have a separate back piece here, and Petal uses the straight
        ' back. Any other style draws nothing in this Select.
        Select Case udtStyleText.PeplumStyle
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

    End Sub
    ''' <summary>
    ''' Drafts a dartless front. No dart point or side bust dart is computed, the arm depth is
    ''' placed from the chest and hip widths, and the side seam is a single line. The peplum
    ''' dispatch matches PeplumFront's.
    ''' </summary>
    Friend Sub PeplumNoDartsFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            BustAdj = 0
            If (udtGlobal.BodyType = 0) Then
                BustCupAdjustment(BustAdj)
            End If

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            HemAllowance = udtSetting.SeamAll
            ' Depth is set to two thirds of Cf and then reduced by (Depth + 1) - Cb/2 - 3/8, which
            ' leaves Cb/2 - 5/8 whatever Cf is; Cb 16 gives 7.375.
            Depth = (udtMeas.Cf / 3) * 2
            Depth -= ((Depth + 1) - udtMeas.Cb / 2 - 3 / 8)

            ' FArmDepth comes from Locate between the chest corner (-FChest, Depth) and the hip
            ' point (-FHip, FrontFinLength) using Armdrop, and is then shifted +0.5 in Y.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            DrawNecklineFront((SideDartAngle), FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If (udtSetting.ShoulderLength > 0) Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + (0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' DrawBustPt gets 0 rather than BustAdj, and the shoulder is a plain line with no dart
            ' points.
            DrawBustPt(0)
            AddLineBP(NeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawFrontArmhole(NeckPt, ShoulderPt, (FChest), FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            FSideWaist.X = -(FHip - 3 / 4)
            FSideWaist.Y = 0

            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)

            ' gdpMidFSideWaist records the side waist before the crop adjustment, so for crop
            ' styles it keeps the uncropped point.
            gdpMidFSideWaist.X = FSideWaist.X
            gdpMidFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.StyleName
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
            End Select

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.BeltedFront = True Then gdFSideseamLength += (udtSetting.BeltWidth + 0.25)

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y

            AddLineBP(dpP0, FSideWaist)

            gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)

            ' When belted, gdFWaistLength is the distance from the centre front to X -(FHip -
            ' 3/4), which is FHip - 0.75 (FHip 10 gives 9.25). gdEmpireFWaistLength keeps the
            ' drawn line.
            If udtStyle.BeltedFront Then

                dpP1.X = -(FHip - 3 / 4)
                dpP1.Y = FSideWaist.Y
                gdFWaistLength = LINELENGTH(dpP0, dpP1)

            Else
                gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            End If

            gdFStWaistLen = gdFWaistLength

            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If (udtSetting.SeamAll > 0) Then
                AddSeams(100, colUFront, True)
            End If

            If udtStyle.BeltedFront Then BeltFront()

            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()
            End Select

        Catch ex As Exception

            Dim strProcName As String = $"{MethodBase.GetCurrentMethod.Name}"
            GeneralError(strProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Dartless back counterpart. The side waist comes from udtStyle.WaistFit and is fitted to
    ''' gdFSideseamLength, and waist darts are drawn only when NumBTorsoDarts is positive. Unlike
    ''' PeplumBack, it offsets the pieces by (-FHip, 0) instead of using
    ''' GetSeparatePiecesBackOffset, and it records gdpMidBSideWaist. There is no Try block.
    ''' </summary>
    Friend Sub PeplumNoDartsBack()
        Const gCHECK_BELT As Boolean = 1
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = (udtMeas.Cf / 3) * 2

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' WaistFit 1 uses the hip-based X, and WaistFit 3 puts the side waist under BArmDepth. Any
        ' other value leaves BSideWaist as an earlier call left it before Locate uses it.
        Select Case udtStyle.WaistFit
            Case 1
                BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
                BSideWaist.Y = BackFinLength
            Case 3
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BackFinLength
        End Select

        Select Case udtStyle.BeltedBack
            Case gNO
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case gYES
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        If (udtStyle.BeltedBack Or udtStyle.ULength = cARCH_HIGH Or udtStyle.ULength = cARCH_LOW) Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)

            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If
        Dim WaistDart As Double = LINELENGTH(WaistRightDart, WaistLeftDart)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - (0.125)
        UarmMid.Y = ShoulderPt.Y - (0.75)

        ArmscyeTop.X = UarmMid.X - (0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        Select Case udtStyle.StyleName
            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X
        End Select
        ' When BackFinLength is 0 the Locate and the Y reset are skipped, and BSideWaist keeps its
        ' earlier Y.
        If Not (BackFinLength = 0) Then
            Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
            BSideWaist.Y = BackFinLength
        End If
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength

        AddLineBP(dpP0, BSideWaist)
        gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)

        If (udtStyle.NumBTorsoDarts > 0) Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
            If (udtStyle.BeltedBack) Then
                gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - WaistDart * udtStyle.NumBTorsoDarts
            End If
            gdBWaistLength = BWaist
        Else
            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
            If (udtStyle.BeltedBack) Then
                gdBWaistLength = BWaist
            Else
                gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
            End If
        End If

        gdpMidBSideWaist.X = BSideWaist.X
        gdpMidBSideWaist.Y = BSideWaist.Y

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The back pieces are offset by X -FHip and Y 0. gdBackXOffset takes dpP0.X after
        ' SeparatePieces, and BeltBack reads it.
        dpP0.X = -FHip
        dpP0.Y = 0

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

        If udtStyle.BeltedBack = True Then BeltBack()

        Select Case udtStyleText.PeplumStyle
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

    End Sub
    ''' <summary>
    ''' Front for a gathered style. The bodice side is flared by an angle based on HemFlare, its hem
    ''' is a curve from the centre front to the side hem point, and no waist darts are drawn. Here
    ''' the peplum is dispatched before the seams and the label are added, the reverse of
    ''' PeplumFront's order.
    ''' </summary>
    Friend Sub PeplumGathersFront()
        Const gCHECK_BELT As Boolean = 1
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustAdj = 0
            If (udtGlobal.BodyType = 0) Then
                BustCupAdjustment(BustAdj)
            End If

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll
            Depth = (udtMeas.Cf / 3) * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FSideWaist.X = -(FHip - 3 / 4)
            FSideWaist.Y = FrontFinLength
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            Dim WaistDart As Double
            If (udtStyle.BeltedFront = gYES) Or (udtStyle.ULength = cARCH_HIGH) Or (udtStyle.ULength = cARCH_LOW) Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
                WaistDart = LINELENGTH(WaistRightDart, WaistLeftDart)
            End If

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            DrawNecklineFront((SideDartAngle), FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + (0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = (udtMeas.Cf)

            ' dAngle comes from INCHtoRAD along a vertical reference of length Cf, with HemFlare ×
            ' 1.3 as the amount; HemFlare 2 gives 2.6.
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)

            dpP1.X = FArmDepth.X
            dpP1.Y = 0

            ' LegLength is the distance from the bust point to dpP1 (arm-depth X at Y 0). LinePt
            ' builds P0 from these with -SideDartAngle, and FSideHem with -dAngle. The distance
            ' FArmDepth-P0 gives a first gdFSideseamLength, and FSideHem then goes through Locate
            ' with FArmDepth and that length less FrontFinLength.
            LegLength = LINELENGTH(dpP1, FUDartPoint)

            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)

            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideHem)
            Locate(FArmDepth, FSideHem, gdFSideseamLength - FrontFinLength, FSideHem)

            AddLineBP(FArmDepth, FSideHem)

            ' The final side seam length is the drawn FArmDepth-FSideHem line plus BeltWidth when
            ' belted. Garment types 3 and 5 with ULength cARCH_LOW never add the belt.
            Select Case giGarmentType
                Case 3, 5
                    If (udtStyle.ULength = cARCH_LOW) Then
                        gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
                    Else
                        Select Case udtStyle.BeltedFront
                            Case gNO
                                gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
                            Case gYES
                                gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem) + udtSetting.BeltWidth
                        End Select
                    End If
                Case Else

                    Select Case udtStyle.BeltedFront
                        Case gNO
                            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
                        Case gYES
                            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem) + udtSetting.BeltWidth
                    End Select

            End Select


            dpP0.X = 0
            dpP0.Y = FrontFinLength
            dpP1.X = -0.25
            dpP1.Y = FrontFinLength

            ' The hem curve starts at the centre front (0, FrontFinLength), passes through (-0.25,
            ' FrontFinLength) and ends at FSideHem, so it leaves the centre front almost level.
            AddArcBP(dpP0, dpP1, FSideHem)

            ' gdEmpireFWaistLength uses the hip-based FSideWaist set at the start, not the flared
            ' side hem.
            gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)

            If udtStyle.BeltedFront Then
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = -(FHip - 3 / 4)
                dpP1.Y = FSideWaist.Y
                gdFWaistLength = LINELENGTH(dpP0, dpP1)
                gdFWaistLength = FWaist
            Else
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            End If


            If (udtStyle.BeltedFront = gYES) Then
                BeltFront()
            End If



            Select Case udtStyleText.PeplumStyle
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()
            End Select
            If (udtSetting.SeamAll > 0) Then
                AddSeams(100, colUFront, True)
            End If
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception

            Dim strProcName As String = $"{MethodBase.GetCurrentMethod.Name}"
            GeneralError(strProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Back for the gathered style. BSideWaist is swung by a 4-unit angle from BArmDepth, BArmDepth
    ''' is moved 1.5 along that line, and the side hem is placed from gdFSideseamLength so that it
    ''' matches the front. The hem curves from the centre back to BSideHem. The peplum, seams, label
    ''' and piece separation follow in that order, and there is no Try block.
    ''' </summary>
    Friend Sub PeplumGathersBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        Depth = (udtMeas.Cf / 3) * 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Here BArmDepth.Y is Depth less Armdrop, unlike in PeplumBack.
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength

        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

        ' dAngle is INCHtoRAD of 4 along BArmDepth-BSideWaist. LinePt writes the swung point back
        ' into BSideWaist, and Locate then receives BArmDepth, BSideWaist and 1.5 and writes into
        ' BArmDepth.
        dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)

        LegLength = LINELENGTH(BArmDepth, BSideWaist)

        LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)

        Locate(BArmDepth, BSideWaist, 1.5, BArmDepth)

        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideHem)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - (0.125)
        UarmMid.Y = ShoulderPt.Y - (0.75)

        ArmscyeTop.X = UarmMid.X - (0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 - 1 + udtSetting.BChestLevel - udtSetting.Armdrop

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - (0.125)
        UarmMid.Y = ShoulderPt.Y - (0.75)

        ArmscyeTop.X = UarmMid.X - (0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        ' The side hem distance from BArmDepth is gdFSideseamLength less BackFinLength, except for
        ' garment types 3 and 5 with ULength cARCH_LOW, which use the full length.
        Select Case giGarmentType
            Case 3, 5
                If (udtStyle.ULength = cARCH_LOW) Then
                    Locate(BArmDepth, BSideHem, gdFSideseamLength, BSideHem)
                Else
                    Locate(BArmDepth, BSideHem, gdFSideseamLength - (BackFinLength), BSideHem)
                End If

            Case Else
                Locate(BArmDepth, BSideHem, gdFSideseamLength - (BackFinLength), BSideHem)
        End Select
        AddLineBP(BArmDepth, BSideHem)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = BackFinLength

        AddArcBP(dpP0, dpP1, BSideHem)

        ' BSideWaist is reset to the hip-based X at BackFinLength, so the waist lengths and the
        ' back peplum use this point rather than the swung one.
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = BackFinLength

        gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)

        If udtStyle.BeltedBack Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength
            dpP1.X = -(gdBodyWidth - (BHip - 3 / 4))
            dpP1.Y = BSideWaist.Y
            gdBWaistLength = LINELENGTH(dpP0, dpP1)
            gdBWaistLength = BWaist
        Else
            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength
            gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
        End If

        If udtStyle.BeltedBack Then

            BeltBack()
        End If

        Select Case udtStyleText.PeplumStyle
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)
            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)
            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)
        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If (udtSetting.SeamAll > 0) Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the straight or split front peplum on layer 131, from the waist at RaiseWaist to the
    ''' hem at -FinLength. Both parameters are ByVal, so changes to FSideWaist and FHip stay local.
    ''' FrontFinLength, HemAllowance, FExtension and the dp points are module fields and are
    ''' overwritten. The piece is then seamed, labelled and passed to SeparatePieces.
    ''' </summary>
    Friend Sub StraightPeplumFront(ByVal FSideWaist As Point2d, ByVal FHip As Double)
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)

        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        ' SaveWaist is the centre-front waist Y. FSideWaist keeps the Y passed in (less BeltWidth
        ' when belted), and only its X is replaced, by -gdFWaistLength, so the waistline runs
        ' between these two Y values.
        Dim SaveWaist As Double = udtSetting.RaiseWaist

        If (udtStyle.BeltedFront = gYES) Then
            FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth
        End If

        ' PeplumFrontExtension is called before the Split adjustment, so it still gets -FinLength.
        ' With FinLength 6 the split edge runs from (0, RaiseWaist) to (-2, -6), while
        ' FrontFinLength becomes -4 for the side hem.
        PeplumFrontExtension(FrontFinLength, FExtension)

        If udtStyleText.PeplumStyle = "Split" Then FrontFinLength += 2
        FSideWaist.X = -(gdFWaistLength)
        FSideHip.X = -(FHip)
        FSideHip.Y = -(udtSetting.HipDepth)
        FSideHip1.X = FSideHip.X
        ' FSideHip1 is at the hip X, 0.25 in Y from the hem, and is the middle point of the curved
        ' side seam; FSideHip sits at hip depth.
        FSideHip1.Y = FrontFinLength + 0.25
        FSideHem.X = -(FHip)
        FSideHem.Y = FrontFinLength


        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        CfWaistPt.X = 0
        CfWaistPt.Y = SaveWaist
        AddLineBP(CfWaistPt, FSideWaist)

        ' A peplum ending at least 1 above hip depth is handled here. A waist wider than the hem
        ' goes straight to FSideHem; otherwise the seam curves through a point 0.25 above the hem.
        If udtSetting.FinLength <= (udtSetting.HipDepth - 1) Then
            If FSideWaist.X < FSideHem.X Then
                AddLineBP(FSideWaist, FSideHem)
            ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                AddLineBP(FSideWaist, FSideHem)
            Else : AddArcBP(FSideWaist, FSideHip1, FSideHem)
            End If
        ElseIf udtSetting.FinLength = udtSetting.HipDepth Then
            ' Exactly at hip depth, the side always curves through FSideHip1.
            AddArcBP(FSideWaist, FSideHip1, FSideHem)
        Else
            ' A peplum longer than hip depth curves from the waist to the hip point through a
            ' point 0.25 in Y from it, then runs straight to the hem.
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP0, FSideHip)
            AddLineBP(FSideHip, FSideHem)
        End If


        ' The split hem starts 2 in X from the centre front at FrontFinLength - 2, which is back
        ' at -FinLength, and meets the slanted edge drawn by PeplumFrontExtension.
        If udtStyleText.PeplumStyle = "Split" Then
            dpP0.X = (-2)
            dpP0.Y = FrontFinLength - 2
            AddLineBP(dpP0, FSideHem)
        Else
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, FSideHem)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If

        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Peplum Front"
        DrawText(dpP0, 131)

        ' Cummerbund midriffs get a larger Y offset for the separated piece (-8 against -4); the
        ' same choice appears in the other peplum routines.
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8
            Case Else
                dpP0.X = 0
                dpP0.Y = -4
        End Select

        SeparatePieces(131, dpP0)

    End Sub
    ''' <summary>
    ''' Back counterpart, drawn from the centre back at X -gdBodyWidth on layer 132. Unlike the
    ''' front, the Split shift of 2 is applied before PeplumBackExtension, so the centre-back edge
    ''' and the hem use the shifted length and no slanted split edge is drawn. BSideWaist is ByVal,
    ''' and only its X is replaced.
    ''' </summary>
    Friend Sub StraightPeplumBack(ByVal BSideWaist As Point2d, ByVal BHip As Double)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        ' BackFinLength is the negated FinLength, kept exact as on the front. Every back Y below
        ' uses this value.
        Dim BackFinLength As Double = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        If (udtStyleText.PeplumStyle = "Split") Then BackFinLength += 2

        If (udtStyle.BeltedBack = gYES) Then
            BSideWaist.Y = BSideWaist.Y - udtSetting.BeltWidth
        End If

        'CB and separates 
        PeplumBackExtension(BackFinLength, BExtension, HemAllowance)

        ' gdBodyWidth 20 and gdBWaistLength 7 put the side waist at X -13; BHip 9 puts the hip and
        ' hem at -11.
        BSideWaist.X = -(gdBodyWidth - gdBWaistLength)
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -(udtSetting.HipDepth)
        BSideHip1.X = BSideHip.X
        BSideHip1.Y = BackFinLength + 0.25
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        dpP0.X = -(gdBodyWidth)
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)

        If (udtSetting.FinLength <= (udtSetting.HipDepth - 1)) Then
            ' On the back, X grows as the piece widens, so a waist X greater than the hip point's
            ' means the waist is wider and the side goes straight to the hem. There is no 0.1
            ' tolerance case as on the front.
            If BSideWaist.X > BSideHip1.X Then
                AddLineBP(BSideWaist, BSideHem)
            Else : AddArcBP(BSideWaist, BSideHip1, BSideHem)
            End If
        ElseIf (udtSetting.FinLength = (udtSetting.HipDepth)) Then
            AddArcBP(BSideWaist, BSideHip1, BSideHem)
        Else
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP0, BSideHip)
            AddLineBP(BSideHip, BSideHem)
        End If

        dpP0.X = -(gdBodyWidth)
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -(2)
        gsPieceName = "Peplum Back"
        DrawText(dpP0, 132)

        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = -(BHip)
                dpP0.Y = -8
            Case Else
                dpP0.X = -(BHip)
                dpP0.Y = -4
        End Select

        SeparatePieces(132, dpP0)

    End Sub
    ''' <summary>
    ''' Draws two rectangles for a gathered peplum: the front on layer 131 and the back on layer
    ''' 132. Each is NewWaistPt wide and spans from RaiseWaist to FrontFinLength. NewWaistPt is a
    ''' quarter of the eased waist times RuffleGathers: 1.5 × (28 + 1) / 4 = 10.875. Only the front
    ''' gets a closure extension.
    ''' </summary>
    Friend Sub GatheredPeplum()

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)

        Dim NewWaistPt As Double
        NewWaistPt = udtSetting.RuffleGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4

        HemAllowance = udtSetting.SeamAll

        ' Garment type 8 puts the hem at -HipDepth; every other type puts it at -FinLength.
        Select Case giGarmentType
            Case 8
                FrontFinLength = -(udtSetting.HipDepth)
            Case Else
                FrontFinLength = -udtSetting.FinLength
        End Select

        ' Closures 1, 2, 7 and 13 add an extension FExtension wide to the right of the centre
        ' front, with its own hemline and, when SeamAll is positive, two hem seam lines
        ' HemAllowance deep. Other closures draw a plain centre-front line.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                DrawCF(dpP0, dpP1)

                dpP0.X = FExtension
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = FExtension
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = FExtension
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = FExtension
                dpP1.Y = FrontFinLength
                DrawHemline(dpP0, dpP1)

                If (udtSetting.SeamAll > 0) Then
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Case Else
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = (-NewWaistPt)
        dpP1.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, dpP1)
        dpP0.X = (-NewWaistPt)
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = (-NewWaistPt)
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = (-NewWaistPt)
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        ' AddSeams is called with False here and for the back, whereas the shaped peplum pieces
        ' pass True.
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, False)
        End If
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8
            Case Else
                dpP0.X = 0
                dpP0.Y = -4
        End Select

        SeparatePieces(131, dpP0)

        'back
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        dpP0.X = (-NewWaistPt)
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = (-NewWaistPt)
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = (-NewWaistPt)
        dpP1.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = (-NewWaistPt)
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, False)
        End If

        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                ' The back is offset 1.5 × NewWaistPt to negative X, e.g. -16.3125 for 10.875.
                dpP0.X = ((-(NewWaistPt)) * 1.5)
                dpP0.Y = -8
            Case Else
                dpP0.X = ((-(NewWaistPt)) * 1.5)
                dpP0.Y = -4
        End Select
        SeparatePieces(132, dpP0)
    End Sub
    ''' <summary>
    ''' Draws one half-circle flounce for front and back together on layer 131. The inner arc is a
    ''' semicircle whose length equals gdFWaistLength + gdBWaistLength. The outer arc adds FinLength
    ''' + RaiseWaist to the radius, and straight ends at Y MyFinLength join the two arcs, with
    ''' extensions chosen by the front and back closures. It also resets gdFWaistLength and
    ''' gdBWaistLength to equal quarters of the doubled waist.
    ''' </summary>
    Friend Sub CircularPeplum()

        Dim LargeArcRad As Double
        Dim SmallArcRad As Double
        Dim MyFinLength As Integer

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)

        ' MyFinLength is an Integer, so FinLength is rounded on assignment and the arc centre
        ' (MyFinLength, MyFinLength) falls on whole units. The band depth below still uses the
        ' unrounded FinLength.
        MyFinLength = udtSetting.FinLength

        ' SmallArcRad is twice the half-pattern waist, and dividing it by 2π gives the inner
        ' radius. Front 7 and back 7 give 28 and 4.456, and the semicircle π × 4.456 is 14, the
        ' half waist.
        SmallArcRad = (gdFWaistLength + gdBWaistLength) * 2
        LargeArcRad = SmallArcRad / 6.28318530717958

        ' Both waist lengths become a quarter of the doubled waist (7 and 7 in that example),
        ' which evens out a front and back that differed; any later reader of these globals sees
        ' the new values.
        gdFWaistLength = SmallArcRad / 4
        gdBWaistLength = SmallArcRad / 4

        dpP0.X = (MyFinLength - LargeArcRad)
        dpP0.Y = MyFinLength
        dpP1.X = MyFinLength
        dpP1.Y = (MyFinLength - LargeArcRad)
        dpP2.X = (MyFinLength + LargeArcRad)
        dpP2.Y = MyFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' The end at positive X carries the front closure. Closures 1, 2, 7 and 13 get a DrawCF
        ' line and an FExtension strip; 8 gets a strip FExtension + 1 deep plus a second DrawCF
        ' line at FExtension; other closures get a plain line.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 13
                dpP0.X = (MyFinLength + LargeArcRad)
                dpP0.Y = MyFinLength
                dpP1.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength
                DrawCF(dpP0, dpP1)

                dpP0.X = (MyFinLength + LargeArcRad)
                dpP0.Y = MyFinLength + FExtension
                dpP1.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength + FExtension
                AddLineBP(dpP0, dpP1)
                dpP0.X = (MyFinLength + LargeArcRad)
                dpP0.Y = MyFinLength + FExtension
                dpP1.X = (MyFinLength + LargeArcRad)
                dpP1.Y = MyFinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP0.Y = MyFinLength + FExtension
                dpP1.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength
                AddLineBP(dpP0, dpP1)

            Case 8      'v8
                dpP0.X = (MyFinLength + LargeArcRad)
                dpP0.Y = MyFinLength
                dpP1.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength
                DrawCF(dpP0, dpP1)

                dpP0.X = (MyFinLength + LargeArcRad)
                dpP0.Y = MyFinLength + FExtension + 1
                dpP1.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength + FExtension + 1
                AddLineBP(dpP0, dpP1)
                dpP0.X = (MyFinLength + LargeArcRad)
                dpP0.Y = MyFinLength + FExtension + 1
                dpP1.X = (MyFinLength + LargeArcRad)
                dpP1.Y = MyFinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP0.Y = MyFinLength + FExtension + 1
                dpP1.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = (MyFinLength + LargeArcRad)
                dpP0.Y = MyFinLength + FExtension
                dpP1.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength + FExtension

                DrawCF(dpP0, dpP1)

            Case Else
                dpP0.X = (MyFinLength + LargeArcRad)
                dpP0.Y = MyFinLength
                dpP1.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength
                AddLineBP(dpP0, dpP1)


        End Select

        ' The end at negative X mirrors this for the back: BClosure 3 and 4 get a DrawCF line and
        ' a BExtension strip, and other values a plain line.
        Select Case udtStyle.BClosure
            Case 3, 4
                dpP0.X = (MyFinLength - LargeArcRad)
                dpP0.Y = MyFinLength
                dpP1.X = (MyFinLength - LargeArcRad - udtSetting.FinLength - udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength
                DrawCF(dpP0, dpP1)

                dpP0.X = (MyFinLength - LargeArcRad)
                dpP0.Y = MyFinLength + BExtension
                dpP1.X = (MyFinLength - (LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist))
                dpP1.Y = MyFinLength + BExtension
                AddLineBP(dpP0, dpP1)
                dpP0.X = (MyFinLength - LargeArcRad)
                dpP0.Y = MyFinLength + BExtension
                dpP1.X = (MyFinLength - LargeArcRad)
                dpP1.Y = MyFinLength
                AddLineBP(dpP0, dpP1)
                dpP0.X = (MyFinLength - (LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist))
                dpP0.Y = MyFinLength + BExtension
                dpP1.X = (MyFinLength - (LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist))
                dpP1.Y = MyFinLength
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = (MyFinLength - LargeArcRad)
                dpP0.Y = MyFinLength
                dpP1.X = (MyFinLength - LargeArcRad - udtSetting.FinLength - udtSetting.RaiseWaist)
                dpP1.Y = MyFinLength
                AddLineBP(dpP0, dpP1)
        End Select
        ' The outer arc has radius LargeArcRad + FinLength + RaiseWaist about the same centre,
        ' e.g. 4.456 + 6 + 1 = 11.456.
        dpP0.X = (MyFinLength - LargeArcRad - udtSetting.FinLength - udtSetting.RaiseWaist)
        dpP0.Y = MyFinLength
        dpP1.X = MyFinLength
        dpP1.Y = (MyFinLength - LargeArcRad - udtSetting.FinLength - udtSetting.RaiseWaist)
        dpP2.X = (MyFinLength + LargeArcRad + udtSetting.FinLength + udtSetting.RaiseWaist)
        dpP2.Y = MyFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = (MyFinLength + 5)
        dpP0.Y = (MyFinLength - 5)
        gsPieceName = "Peplum Front and Back"
        DrawText(dpP0, 131)

        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If

        ' The piece is offset by twice the hip and twice the FinLength, both negated.
        dpP0.X = (-(FHip * 2))
        dpP0.Y = -(udtSetting.FinLength * 2)

        SeparatePieces(131, dpP0)
    End Sub

    ''' <summary>
    ''' Petal front: the centre-front edge is replaced by one arc from the waist at the extension to
    ''' the side hem, so the front curves instead of having a separate hemline. FHip and BHip are
    ''' fetched again. FSideWaist here is the module field, so its X is overwritten with
    ''' -gdFWaistLength and stays that way after the call.
    ''' </summary>
    Friend Sub PetalPeplumFront()
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)

        GetHip(FHip, BHip)

        ' Closures 11 and 12 get no extension, so the waistline and the petal arc start on the
        ' centre front.
        If (udtStyle.UClosure = 12 Or udtStyle.UClosure = 11) Then FExtension = 0

        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        FWDart = FHip - 3 / 4 - FWaist

        If (udtStyle.BeltedFront = gYES) Then
            FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth
        End If

        FSideWaist.X = -gdFWaistLength
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideHip1.X = FSideHip.X
        FSideHip1.Y = FrontFinLength + 0.25
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength

        dpP0.X = FExtension
        dpP0.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, FSideWaist)

        If udtSetting.FinLength <= (udtSetting.HipDepth - 1) Then
            If FSideWaist.X < FSideHem.X Then
                AddLineBP(FSideWaist, FSideHip)
            ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                AddLineBP(FSideWaist, FSideHip)
            Else : AddArcBP(FSideWaist, FSideHip1, FSideHem)
            End If
        ElseIf udtSetting.FinLength = udtSetting.HipDepth Then
            AddArcBP(FSideWaist, FSideHip1, FSideHem)
        Else
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP0, FSideHip)
            AddLineBP(FSideHip, FSideHem)
        End If


        dpP0.X = FExtension
        dpP0.Y = udtSetting.RaiseWaist
        ' The petal arc's middle point is at Y -0.25, moved 0.1 toward negative X when the peplum
        ' is no longer than hip depth; with FExtension 1 that point is (0.9, -0.25).
        If (udtSetting.FinLength <= udtSetting.HipDepth) Then
            dpP1.X = FExtension - 0.1
            dpP1.Y = -0.25
        Else
            dpP1.X = FExtension
            dpP1.Y = -0.25
        End If

        AddArcBP(dpP0, dpP1, FSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If
        dpP0.X = (-4)
        dpP0.Y = -2
        gsPieceName = "Peplum Front"
        DrawText(dpP0, 131)


        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8
            Case Else
                dpP0.X = 0
                dpP0.Y = -4
        End Select

        SeparatePieces(131, dpP0)
    End Sub

    ''' <summary>
    ''' Graduated front: the hem is at least 1 beyond hip depth, and the side hem is 2.5 lower in Y
    ''' than the centre front, joined by a curved hem. HipDepth 8 and FinLength 6 give a
    ''' centre-front hem at -9 and a side hem at -11.5. Longer peplums take their lengths from
    ''' GetSkirtFinLength.
    ''' </summary>
    Friend Sub GraduatedPeplumFront(ByVal FSideWaist As Point2d, ByVal FHip As Double)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)

        If (udtSetting.FinLength < (udtSetting.HipDepth + 1)) Then
            FrontFinLength = -(udtSetting.HipDepth + 1)
        Else
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        End If

        If (udtStyle.BeltedFront = gYES) Then
            FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth
        End If

        HemAllowance = udtSetting.SeamAll

        FUDartPoint.X = 0
        FSideWaist.X = -(gdFWaistLength)
        ' FSideWaist.Y is set to RaiseWaist, so the waistline here is level at the centre-front
        ' height.
        FSideWaist.Y = udtSetting.RaiseWaist
        FSideHip.X = -(FHip)
        FSideHip.Y = -(udtSetting.HipDepth)
        FSideHip1.X = -(FHip)
        FSideHip1.Y = -(udtSetting.HipDepth - 0.25)
        FSideHem.X = -(FHip)
        FSideHem.Y = FrontFinLength - (2.5)

        PeplumFrontExtension(FrontFinLength, FExtension)

        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, FSideWaist)
        ' The side runs straight to the hip point if the waist is at least as wide as the hip
        ' (within 0.1); otherwise it curves through FSideHip1, 0.25 nearer the waist. It then runs
        ' straight to the side hem.
        If FSideWaist.X < FSideHem.X Then
            AddLineBP(FSideWaist, FSideHip)
        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
            AddLineBP(FSideWaist, FSideHip)
        Else : AddArcBP(FSideWaist, FSideHip1, FSideHip)
        End If

        AddLineBP(FSideHip, FSideHem)

        ' The hem curve leaves the centre front through (-0.25, FrontFinLength) and ends at the
        ' lower side hem.
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = -(0.25)
        dpP1.Y = FrontFinLength

        AddArcBP(dpP0, dpP1, FSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If
        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Peplum Front"
        DrawText(dpP0, 131)
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8
            Case Else
                dpP0.X = 0
                dpP0.Y = -4
        End Select
        SeparatePieces(131, dpP0)
    End Sub
    ''' <summary>
    ''' Back for the graduated peplum. The centre-back hem is 2.5 lower in Y than the side hem, and
    ''' a strip 6 wide beyond the centre back is marked every 2 and ends at the DrawCB line. Its
    ''' lengths come from FrontFinLength, so HipDepth 8 and FinLength 6 put the side hem at -11.5
    ''' and the centre-back hem at -14.
    ''' </summary>
    Friend Sub GraduatedPeplumBack(ByVal BSideWaist As Point2d, ByVal BHip As Double)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        ' FrontFinLength is set here the same way as in the front routine, so this value does not
        ' depend on the front having run first.
        If (udtSetting.FinLength < (udtSetting.HipDepth + 1)) Then
            FrontFinLength = -(udtSetting.HipDepth + 1)
        Else
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        End If

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        HemAllowance = udtSetting.SeamAll

        If (udtStyle.BeltedBack = gYES) Then
            BSideWaist.Y = BSideWaist.Y - udtSetting.BeltWidth
        End If

        BWDart = BHip - 3 / 4 - BWaist
        BSideWaist.X = -(gdBodyWidth - gdBWaistLength)
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -(udtSetting.HipDepth)
        BSideHip1.X = BSideHip.X
        BSideHip1.Y = BSideHip.Y + 0.25
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength - (2.5)

        ' Three DrawMarkings lines run from the waist to the centre-back hem, at X -gdBodyWidth,
        ' -(gdBodyWidth + 2) and -(gdBodyWidth + 4). The DrawCB line at -(gdBodyWidth + 6) reaches
        ' SeamAll past both ends.
        dpP0.X = -gdBodyWidth
        dpP0.Y = udtSetting.RaiseWaist

        dpP1.X = -gdBodyWidth
        dpP1.Y = FrontFinLength - 5
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + 2)
        dpP0.Y = udtSetting.RaiseWaist

        dpP1.X = -(gdBodyWidth + 2)
        dpP1.Y = FrontFinLength - 5
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + 4)
        dpP0.Y = udtSetting.RaiseWaist

        dpP1.X = -(gdBodyWidth + 4)
        dpP1.Y = FrontFinLength - 5

        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + 6)
        dpP0.Y = udtSetting.RaiseWaist + udtSetting.SeamAll
        dpP1.X = -(gdBodyWidth + 6)
        dpP1.Y = FrontFinLength - 5 - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        ' Last is read straight after DrawCB, so the handle given to SetMirrorLineXData is the
        ' entity DrawCB just added; drawing anything in between would pick up a different one.
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        ' Lines at the hem and waist close the 6-wide strip between the centre back and X
        ' -(gdBodyWidth + 6).
        dpP0.X = -(gdBodyWidth + 6)
        dpP0.Y = FrontFinLength - 5
        dpP1.X = -gdBodyWidth
        dpP1.Y = FrontFinLength - 5
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -(gdBodyWidth + 6)
        dpP1.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, BSideWaist)

        ' Width grows with X here too: a waist X beyond BSideHip1 goes straight to the hip point,
        ' otherwise the side curves through BSideHip1, 0.25 nearer the waist.
        If BSideWaist.X > BSideHip1.X Then
            AddLineBP(BSideWaist, BSideHip)
        Else : AddArcBP(BSideWaist, BSideHip1, BSideHip)
        End If

        AddLineBP(BSideHip, BSideHem)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FrontFinLength - 5
        dpP1.X = (-(gdBodyWidth - (0.25)))
        dpP1.Y = FrontFinLength - 5

        AddArcBP(dpP0, dpP1, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -2
        gsPieceName = "Peplum Back"
        DrawText(dpP0, 132)
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = -BHip
                dpP0.Y = -8
            Case Else
                dpP0.X = -BHip
                dpP0.Y = -4
        End Select

        SeparatePieces(132, dpP0)
    End Sub
    ''' <summary>
    ''' Draws one rectangular knife-pleated band for front and back on layer 108, labelled
    ''' Front/Back and Cut 2. Its width is the half-pattern waist plus one PleatWidth per pleat
    ''' section, less 1, and it spans Y 0 to FinLength + RaiseWaist. Pleat legs are drawn
    ''' PleatWidth/2 on either side of each pleat centre.
    ''' </summary>
    Friend Sub PeplumKnifePleatedSkirt()
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        GetExtensions(FExtension, BExtension)

        Dim WaistCir, FinLength As Double
        WaistCir = gdFWaistLength + gdBWaistLength
        FinLength = udtSetting.FinLength + udtSetting.RaiseWaist

        Dim NumPleats As Integer
        Dim PleatWidth, SpaceBetween As Double
        ' NumPleats is half the style's pleat count less one, rounded to Integer, so 8 pleats give
        ' 3.
        NumPleats = udtStyle.NumPleats / 2 - 1
        PleatWidth = udtSetting.PleatWidth
        SpaceBetween = WaistCir / (NumPleats + 1)

        Dim Width As Double

        ' Width is WaistCir + (NumPleats + 1) × PleatWidth - 1, e.g. 14 + 4 × 1.5 - 1 = 19.
        Width = WaistCir + ((NumPleats + 1) * PleatWidth) - 1

        Dim iCtr As Integer

        ' Closures 1, 2 and 7 add an FExtension strip to the right of X Width with a DrawCF line
        ' at Width; 3 and 15 draw a plain right edge; 4, 5, 6 and any other value draw no right
        ' edge here.
        Select Case udtStyle.UClosure
            Case 1, 2, 7
                dpP0.X = Width
                dpP0.Y = FinLength
                dpP1.X = Width + FExtension
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = Width + FExtension
                dpP0.Y = 0
                dpP1.X = Width + FExtension
                dpP1.Y = FinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = Width
                dpP0.Y = 0
                dpP1.X = Width + FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = Width
                dpP0.Y = FinLength
                dpP1.X = Width
                dpP1.Y = 0
                DrawCF(dpP0, dpP1)

            Case 3, 15
                dpP0.X = Width
                dpP0.Y = FinLength
                dpP1.X = Width
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
            Case 4      'v8
                'do nothing
            Case 5      'v8
                'do nothing
            Case 6      'v8
                'do nothing
        End Select

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = Width
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = Width
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'First Pleat
        dpP0.X = udtSetting.PleatWidth / 2
        dpP0.Y = 0
        dpP1.X = udtSetting.PleatWidth / 2
        dpP1.Y = FinLength
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = Width - udtSetting.PleatWidth / 2
        dpP0.Y = FinLength
        dpP1.X = Width - udtSetting.PleatWidth / 2
        dpP1.Y = 0

        Dim Spacing As Point2d

        ' Pleat centres start at Width / (NumPleats + 1) and step by the same amount. With Width
        ' 19 and 3 pleats they fall at 4.75, 9.5 and 14.25. When NumPleats is 0 the loop body
        ' never runs.
        Spacing.X = (Width / (NumPleats + 1))
        Spacing.Y = FinLength

        Dim SpaceTotal As Double

        ' Each pass draws a centre line and two legs at ±PleatWidth/2; with PleatWidth 1.5 the
        ' first pleat's legs are at 4 and 5.5 around its centre at 4.75.
        For iCtr = 1 To NumPleats
            dpP0.X = Spacing.X + SpaceTotal
            dpP0.Y = FinLength
            dpP1.X = Spacing.X + SpaceTotal
            dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = Spacing.X - udtSetting.PleatWidth / 2 + SpaceTotal
            dpP0.Y = FinLength
            dpP1.X = Spacing.X - udtSetting.PleatWidth / 2 + SpaceTotal
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)

            dpP0.X = Spacing.X + udtSetting.PleatWidth / 2 + SpaceTotal
            dpP0.Y = FinLength
            dpP1.X = Spacing.X + udtSetting.PleatWidth / 2 + SpaceTotal
            dpP1.Y = 0

            DrawDartLeg(dpP0, dpP1)

            SpaceTotal += Width / (NumPleats + 1)
        Next iCtr
        AddSeams(108, colLFront, False)

        dpP0.X = 10
        dpP0.Y = FinLength - 2
        gsPieceName = "Front/Back"
        DrawStyleText(dpP0, 108)

        ' The second label is 3 lower in Y than the first and is drawn at angle 0.
        dpP0.Y = dpP0.Y - 3
        gsPieceName = "Cut 2"
        DrawTextToAngle(dpP0, 0)
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = -(Width)
                dpP0.Y = -(FinLength + 8)
            Case Else
                dpP0.X = -(Width)
                dpP0.Y = -(FinLength + 5)
        End Select
        SeparatePieces(108, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the centre-front edge of a front peplum from RaiseWaist to FrontFinLength, according
    ''' to style and closure. Both arguments are ByVal copies, and the routine writes only the
    ''' module's dp points and CAD geometry. Split styles get a slanted edge to X -2 at
    ''' FrontFinLength; other styles branch on UClosure, and closure values not listed draw nothing.
    ''' </summary>
    Friend Sub PeplumFrontExtension(ByVal FrontFinLength As Double, ByVal FExtension As Double)
        Select Case (udtStyleText.PeplumStyle)
            Case "Split"
                dpP0.X = (-2)
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)
            Case Else
                Select Case (udtStyle.UClosure)
                    ' Closures 0 and 5 get only a DrawCF line that reaches SeamAll past both the
                    ' hem and the waist.
                    Case 0, 5
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - udtSetting.SeamAll
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist + udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)
                    ' Closure 8 gets an extension three times FExtension wide (1 gives 3),
                    ' matching the tripled FExtension that BeltFront uses for this closure.
                    Case 8
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist
                        DrawCF(dpP0, dpP1)

                        dpP0.X = FExtension * 3
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension * 3
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension * 3
                        dpP1.Y = udtSetting.RaiseWaist
                        AddLineBP(dpP0, dpP1)


                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension * 3
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)

                    ' Closures 1, 2, 7, 13 and 14 get a DrawCF line and a closed strip FExtension
                    ' wide.
                    Case 1, 2, 7, 13, 14
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist
                        DrawCF(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.RaiseWaist
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension
                        dpP1.Y = FrontFinLength

                        AddLineBP(dpP0, dpP1)


                    Case 3, 11, 12, 15
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist
                        AddLineBP(dpP0, dpP1)

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart at X -gdBodyWidth. BClosure 1 and 2 draw a plain edge; 3 and 4 draw a
    ''' DrawCF line with a BExtension strip, a hemline and hem seam lines; any other value draws a
    ''' DrawCB line SeamAll past both ends and marks it with mirror-line data.
    ''' </summary>
    Friend Sub PeplumBackExtension(ByVal BackFinLength As Double, ByVal BExtension As Double, ByVal HemAllowance As Double)
        Select Case (udtStyle.BClosure)
            Case 1, 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)
            Case 3, 4
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist
                DrawCF(dpP0, dpP1)

                dpP0.X = (-(gdBodyWidth + BExtension))
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = (-(gdBodyWidth + BExtension))
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = (-(gdBodyWidth + BExtension))
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = (-(gdBodyWidth + BExtension))
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)

                If (udtSetting.SeamAll > 0) Then
                    ' The hem seam lines sit HemAllowance from the hem in Y and reach SeamAll
                    ' beyond the extension edge; BExtension 1 and SeamAll 0.625 put the outer
                    ' corner 1.625 past the centre back.
                    dpP0.X = (-(gdBodyWidth + BExtension + udtSetting.SeamAll))
                    dpP0.Y = BackFinLength - HemAllowance
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = BackFinLength - HemAllowance

                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = (-(gdBodyWidth + BExtension + udtSetting.SeamAll))
                    dpP0.Y = BackFinLength
                    dpP1.X = (-(gdBodyWidth + BExtension + udtSetting.SeamAll))
                    dpP1.Y = BackFinLength - HemAllowance

                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength - udtSetting.SeamAll
                dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)

        End Select

    End Sub

    ''' <summary>
    ''' Draws the front belt or midriff on layer 144 as a four-sided shape: a top edge from the
    ''' centre front to X -BeltWidth at BeltHeight, a slanted side to X -dpWaistLine at Y 0, and a
    ''' waist edge back to the centre front. Widths start from gdEmpireFWaistLength and
    ''' gdFWaistLength. Gathered and pleated midriffs widen both edges for four pleats, and a
    ''' cummerbund adds height for horizontal pleats.
    ''' </summary>
    Friend Sub BeltFront()
        gActiveCAD.SetLayer(-1, 144)
        gActiveCAD.SetColor(-1, colFBelt)

        Dim BeltHeight, dpWidth As Double
        Dim TotalPleats As Integer
        GetExtensions(FExtension, BExtension)
        ' Garment types 3 and 5 use RaiseWaist for the height; all other types use BeltWidth.
        Select Case giGarmentType
            Case 3, 5
                BeltHeight = udtSetting.RaiseWaist
            Case Else
                BeltHeight = udtSetting.BeltWidth
        End Select

        Dim BeltWidth As Double = gdEmpireFWaistLength
        Dim dpWaistLine As Double

        ' WaistFit 3 makes the waist edge equal to the top edge, giving a rectangle. Otherwise the
        ' waist edge is gdFWaistLength, and the side slants when the two lengths differ.
        If (udtStyle.WaistFit = 3) Then
            dpWaistLine = BeltWidth
        Else
            dpWaistLine = gdFWaistLength
        End If

        Dim P2, P3 As Point2d
        Dim Spacing, P5 As Point2d
        Dim SpaceTotal As Double
        Dim iCtr As Integer

        ' Gathered and Pleated each add 4 × PleatWidth. The waist edge adds it to its own value,
        ' while the top edge is rebuilt from gdFWaistLength; gdFWaistLength 7 and PleatWidth 1
        ' give a top edge of 11.
        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                TotalPleats = 4

                dpWidth = udtSetting.PleatWidth

                dpWaistLine += TotalPleats * udtSetting.PleatWidth

                BeltWidth = gdFWaistLength + TotalPleats * udtSetting.PleatWidth

            Case "Pleated"

                TotalPleats = 4

                dpWidth = udtSetting.PleatWidth

                dpWaistLine += (TotalPleats) * udtSetting.PleatWidth

                BeltWidth = gdFWaistLength + (TotalPleats) * udtSetting.PleatWidth

            Case "Cummerbund"

                ' For a cummerbund, the pleat count is BeltHeight rounded to Integer, and each
                ' pleat adds PleatWidth of height: BeltHeight 3 and PleatWidth 0.5 give 3 pleats
                ' and a height of 4.5.
                TotalPleats = BeltHeight

                dpWidth = udtSetting.PleatWidth

                BeltHeight += (udtSetting.PleatWidth) * TotalPleats

        End Select

        ' FExtension is a module field, so the tripled value for closure 8 lasts until the next
        ' GetExtensions call.
        If udtStyle.UClosure = 8 Then FExtension = FExtension * 3

        dpP0.X = 0
        dpP0.Y = 0

        P1.X = 0
        P1.Y = BeltHeight

        ' Closures 1, 2, 7, 8, 13 and 14 close an FExtension strip, and 3 and 15 draw a plain
        ' edge. Other closures draw a plain edge for garment type 5, or else a DrawCF line with
        ' mirror data, plus a second DrawCF line SeamAll past both ends when SeamAll is positive.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 8, 13, 14
                DrawCF(dpP0, P1)


                dpP0.X = FExtension
                dpP0.Y = P1.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = P1.Y
                dpP1.X = FExtension
                dpP1.Y = P1.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

            Case 3, 15
                AddLineBP(dpP0, P1)
            Case Else
                If giGarmentType = 5 Then
                    AddLineBP(dpP0, P1)
                Else
                    DrawCF(dpP0, P1)

                    gActiveCAD.Last(glEHandle0)
                    SetMirrorLineXData(glEHandle0)
                End If

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = P1.X
                    dpP0.Y = P1.Y + udtSetting.SeamAll
                    dpP1.X = P1.X
                    dpP1.Y = -(udtSetting.SeamAll)
                    DrawCF(dpP0, dpP1)
                End If
        End Select


        dpP1.X = (-BeltWidth)
        dpP1.Y = BeltHeight
        AddLineBP(P1, dpP1)

        dpP0.X = (-BeltWidth)
        dpP0.Y = BeltHeight
        dpP1.X = (-dpWaistLine)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (-dpWaistLine)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If (udtStyleText.MidriffStyle = "Cummerbund") Then

            P2.X = (-BeltWidth)
            P2.Y = BeltHeight
            P3.X = (-dpWaistLine)
            P3.Y = 0

            ' Cummerbund pleats are horizontal and spaced BeltHeight / (TotalPleats + 1): height
            ' 4.5 with 3 pleats gives centres at 1.125, 2.25 and 3.375. Each line runs from X
            ' FExtension to the point FindInt computes against the slanted side P2-P3.
            Spacing.X = BeltHeight / (TotalPleats + 1)
            Spacing.Y = BeltHeight / (TotalPleats + 1)

            For iCtr = 1 To TotalPleats
                dpP0.X = FExtension
                dpP0.Y = (Spacing.Y + SpaceTotal)
                dpP1.X = (-BeltWidth)
                dpP1.Y = (Spacing.Y + SpaceTotal)
                FindInt(dpP0, dpP1, P2, P3, Int1)
                DrawPleatCenter(dpP0, Int1)

                dpP0.X = FExtension
                dpP0.Y = (Spacing.Y - udtSetting.PleatWidth / 2 + SpaceTotal)
                dpP1.X = (-BeltWidth)
                dpP1.Y = (Spacing.Y - udtSetting.PleatWidth / 2 + SpaceTotal)
                FindInt(dpP0, dpP1, P2, P3, Int1)
                DrawDartLeg(dpP0, Int1)

                dpP0.X = FExtension
                dpP0.Y = (Spacing.Y + udtSetting.PleatWidth / 2 + SpaceTotal)
                dpP1.X = (-BeltWidth)
                dpP1.Y = (Spacing.Y + udtSetting.PleatWidth / 2 + SpaceTotal)
                FindInt(dpP0, dpP1, P2, P3, Int1)
                DrawDartLeg(dpP0, Int1)

                SpaceTotal += (BeltHeight) / (TotalPleats + 1)
            Next iCtr
        ElseIf (udtStyleText.MidriffStyle = "Pleated") Then
            ' Pleated midriffs get vertical pleats that start 1.5 × PleatWidth left of the centre
            ' front and step BeltWidth / 5 toward negative X: BeltWidth 16 and PleatWidth 1 give
            ' centres at -1.5, -4.7, -7.9 and -11.1.
            P5.X = -(dpWidth * 3 / 2)
            P5.Y = BeltHeight

            For iCtr = 1 To TotalPleats
                dpP0.X = P5.X - SpaceTotal
                dpP0.Y = BeltHeight
                dpP1.X = P5.X - SpaceTotal
                dpP1.Y = 0
                DrawPleatCenter(dpP0, dpP1)

                dpP0.X = P5.X - (dpWidth) / 2 - SpaceTotal
                dpP0.Y = BeltHeight
                dpP1.X = P5.X - (dpWidth) / 2 - SpaceTotal
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)

                dpP0.X = P5.X + (dpWidth) / 2 - SpaceTotal
                dpP0.Y = BeltHeight
                dpP1.X = P5.X + (dpWidth) / 2 - SpaceTotal
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)

                SpaceTotal += BeltWidth / (TotalPleats + 1)
            Next iCtr
        End If

        Select Case giGarmentType
            Case 3, 5
                gsPieceName = "Midriff Front"
            Case Else
                gsPieceName = "Belt Front"
        End Select
        dpP0.X = ((BeltWidth) / 2)
        dpP0.Y = ((BeltHeight) / 2)
        DrawText(dpP0, 144)

        If (udtSetting.SeamAll > 0) Then
            AddSeams(144, colFBelt, True)
        End If

        ' The belt is passed to SeparatePieces with offset (0, -BeltHeight).
        dpP0.X = 0
        dpP0.Y = (-BeltHeight)
        SeparatePieces(144, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the back belt or midriff on layer 145, mirroring BeltFront from the centre back at X
    ''' -gdBodyWidth, with the edges running toward positive X. Widths come from
    ''' gdEmpireBWaistLength and gdBWaistLength. The separation offset uses BWaist for gathered and
    ''' pleated midriffs and otherwise gdBackXOffset, which the back bodice routines set.
    ''' </summary>
    Friend Sub BeltBack()
        gActiveCAD.SetLayer(-1, 145)
        gActiveCAD.SetColor(-1, colBPeplum)


        Dim BeltHeight, dpWidth As Double
        Dim TotalPleats As Integer
        GetExtensions(FExtension, BExtension)
        ' Garment types 3 and 5 use RaiseWaist as the height only with ULength cARCH_LOW; all
        ' other types use BeltWidth.
        Select Case giGarmentType
            Case 3, 5
                If (udtStyle.ULength = cARCH_LOW) Then
                    BeltHeight = udtSetting.RaiseWaist
                End If
            Case Else
                BeltHeight = udtSetting.BeltWidth
        End Select

        Dim BeltWidth As Double = gdEmpireBWaistLength

        Dim dpWaistLine As Double
        If (udtStyle.WaistFit = 3) Then
            dpWaistLine = BeltWidth
        Else
            dpWaistLine = gdBWaistLength
        End If

        Dim P2, P3 As Point2d
        Dim Spacing As Point2d
        Dim SpaceTotal As Double
        Dim iCtr As Integer

        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                TotalPleats = 4
                dpWidth = udtSetting.PleatWidth

                dpWaistLine += TotalPleats * udtSetting.PleatWidth

                BeltWidth = gdBWaistLength + TotalPleats * udtSetting.PleatWidth


            Case "Pleated"
                TotalPleats = 4
                dpWidth = udtSetting.PleatWidth

                dpWaistLine += (TotalPleats) * udtSetting.PleatWidth

                BeltWidth = gdBWaistLength + (TotalPleats) * udtSetting.PleatWidth

            Case "Cummerbund"

                TotalPleats = BeltHeight

                dpWidth = udtSetting.PleatWidth

                BeltHeight += (udtSetting.PleatWidth) * TotalPleats

        End Select


        ' BClosure 1 and 2 draw a plain edge. 3 and 15 draw a DrawCB line SeamAll past both ends
        ' plus a BExtension strip toward negative X. Other values draw a plain edge for garment
        ' type 5, or else the DrawCB line with mirror data.
        Select Case udtStyle.BClosure
            Case 1, 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = 0
                dpP1.X = -gdBodyWidth
                dpP1.Y = BeltHeight
                AddLineBP(dpP0, dpP1)
            Case 3, 15
                dpP0.X = (-(gdBodyWidth))
                dpP0.Y = (-(udtSetting.SeamAll))
                dpP1.X = (-gdBodyWidth)
                dpP1.Y = BeltHeight + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)

                dpP0.X = (-(gdBodyWidth + BExtension))
                dpP0.Y = BeltHeight
                dpP1.X = (-(gdBodyWidth + BExtension))
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = (-(gdBodyWidth))
                dpP0.Y = BeltHeight
                dpP1.X = (-(gdBodyWidth + BExtension))
                dpP1.Y = BeltHeight
                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = 0
                dpP1.X = (-(gdBodyWidth + BExtension))
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
            Case Else
                If (giGarmentType = 5) Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = BeltHeight
                    AddLineBP(dpP0, dpP1)
                Else
                    dpP0.X = (-(gdBodyWidth))
                    dpP0.Y = (-(udtSetting.SeamAll))
                    dpP1.X = (-gdBodyWidth)
                    dpP1.Y = BeltHeight + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                    gActiveCAD.Last(glEHandle0)
                    SetMirrorLineXData(glEHandle0)
                End If
        End Select

        dpP0.X = (-gdBodyWidth)
        dpP0.Y = BeltHeight
        dpP1.X = (-(gdBodyWidth - BeltWidth))
        dpP1.Y = BeltHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = (-(gdBodyWidth - BeltWidth))
        dpP0.Y = BeltHeight
        dpP1.X = (-(gdBodyWidth - dpWaistLine))
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = (-gdBodyWidth)
        dpP0.Y = 0
        dpP1.X = (-(gdBodyWidth - dpWaistLine))
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If (udtStyleText.MidriffStyle = "Cummerbund") Then

            P2.X = (-(gdBodyWidth - BeltWidth))
            P2.Y = BeltHeight
            P3.X = (-(gdBodyWidth - dpWaistLine))
            P3.Y = 0

            ' Horizontal cummerbund pleats are spaced as in BeltFront, with each line starting
            ' from the extension edge at -(gdBodyWidth + BExtension).
            Spacing.X = BeltHeight / (TotalPleats + 1)
            Spacing.Y = BeltHeight / (TotalPleats + 1)

            For iCtr = 1 To TotalPleats
                dpP0.X = (-(gdBodyWidth + BExtension))
                dpP0.Y = (Spacing.Y + SpaceTotal)
                dpP1.X = (-(gdBodyWidth - BeltWidth))
                dpP1.Y = (Spacing.Y + SpaceTotal)
                FindInt(dpP0, dpP1, P2, P3, Int1)
                DrawPleatCenter(dpP0, Int1)

                dpP0.X = (-(gdBodyWidth + BExtension))
                dpP0.Y = (Spacing.Y - udtSetting.PleatWidth / 2 + SpaceTotal)
                dpP1.X = (-(gdBodyWidth - BeltWidth))
                dpP1.Y = (Spacing.Y - udtSetting.PleatWidth / 2 + SpaceTotal)
                FindInt(dpP0, dpP1, P2, P3, Int1)
                DrawDartLeg(dpP0, Int1)

                dpP0.X = (-(gdBodyWidth + BExtension))
                dpP0.Y = (Spacing.Y + udtSetting.PleatWidth / 2 + SpaceTotal)
                dpP1.X = (-(gdBodyWidth - BeltWidth))
                dpP1.Y = (Spacing.Y + udtSetting.PleatWidth / 2 + SpaceTotal)
                FindInt(dpP0, dpP1, P2, P3, Int1)
                DrawDartLeg(dpP0, Int1)

                SpaceTotal += BeltHeight / (TotalPleats + 1)
            Next iCtr
        ElseIf (udtStyleText.MidriffStyle = "Pleated") Then
            ' Pleated: the centres start 1.5 × PleatWidth toward positive X from the centre back
            ' and step BeltWidth / 5 the same way, mirroring BeltFront.
            P3.X = (-(gdBodyWidth - (dpWidth * 3 / 2)))
            P3.Y = BeltHeight

            For iCtr = 1 To TotalPleats
                dpP0.X = P3.X + SpaceTotal
                dpP0.Y = BeltHeight
                dpP1.X = P3.X + SpaceTotal
                dpP1.Y = 0
                DrawPleatCenter(dpP0, dpP1)

                dpP0.X = P3.X - (dpWidth / 2) + SpaceTotal
                dpP0.Y = BeltHeight
                dpP1.X = P3.X - (dpWidth / 2) + SpaceTotal
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)

                dpP0.X = P3.X + (dpWidth / 2) + SpaceTotal
                dpP0.Y = BeltHeight
                dpP1.X = P3.X + (dpWidth / 2) + SpaceTotal
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)

                SpaceTotal += BeltWidth / (TotalPleats + 1)
            Next iCtr
        End If

        Select Case giGarmentType
            Case 3, 5
                gsPieceName = "Midriff Back"
            Case Else
                gsPieceName = "Belt Back"
        End Select

        dpP0.X = (-gdBodyWidth - 3)
        dpP0.Y = ((BeltHeight) / 2)
        DrawText(dpP0, 145)

        If (udtSetting.SeamAll > 0) Then
            AddSeams(145, colBPeplum, True)
        End If

        ' Gathered and pleated midriffs are offset by -(BWaist + 2) in X; all others reuse
        ' gdBackXOffset. Every case uses Y -BeltHeight.
        Select Case udtStyleText.MidriffStyle
            Case "Gathered", "Pleated"
                dpP0.X = (-(BWaist + 2))
                dpP0.Y = (-(BeltHeight))
                SeparatePieces(145, dpP0)
            Case Else
                dpP0.X = gdBackXOffset
                dpP0.Y = (-(BeltHeight))
                SeparatePieces(145, dpP0)
        End Select

    End Sub 'close belt back
    ''' <summary>
    ''' Draws one tail piece on layer 131 that joins front and back. It has a front waist from
    ''' CfWaistPt to the front side waist, a back waist from the side to the centre back, a pleat
    ''' strip 2 × PleatWidth beyond the centre back, a side dart between the two side waist points,
    ''' and a hem curving from the back hem to the front waist. Side positions come from
    ''' gdFrontWaist and gdBackWaist, and both lengths are -FinLength.
    ''' </summary>
    Friend Sub TailCoatPeplum()
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)

        ' FNeckline 13 removes the front extension, so the front waist starts on the centre front.
        If (udtStyle.FNeckline = 13) Then FExtension = 0

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        FrontFinLength = -udtSetting.FinLength
        BackFinLength = -udtSetting.FinLength

        HemAllowance = udtSetting.SeamAll

        Dim SaveWaist As Double = udtSetting.RaiseWaist

        FSideWaist.X = -(gdFrontWaist)
        FSideWaist.Y = SaveWaist
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength

        BSideWaist.X = -(gdBodyWidth - gdBackWaist)
        BSideWaist.Y = SaveWaist
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        CfWaistPt.X = FExtension
        CfWaistPt.Y = FSideWaist.Y
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BSideWaist.Y
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        AddLineBP(CfWaistPt, FSideWaist)

        DrawCB(CbWaistPt, CbHem)

        ' The back pleat adds a strip 2 × PleatWidth toward negative X from the centre back, with
        ' the pleat centre halfway across; PleatWidth 1.5 puts the edge 3 out and the centre 1.5
        ' out.
        dpP0.X = CbWaistPt.X - udtSetting.PleatWidth * 2
        dpP0.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP0)

        dpP1.X = CbHem.X - udtSetting.PleatWidth * 2
        dpP1.Y = CbHem.Y
        AddLineBP(dpP0, dpP1)
        AddLineBP(CbHem, dpP1)

        dpP0.X = CbWaistPt.X - udtSetting.PleatWidth
        dpP0.Y = CbWaistPt.Y
        dpP1.X = CbHem.X - udtSetting.PleatWidth
        dpP1.Y = CbHem.Y
        DrawPleatCenter(dpP0, dpP1)

        ' The side dart apex is the midpoint of the two side waist points, moved LBDartLength in
        ' -Y. Both legs meet there, and a line then closes the waist between the two side points.
        LocateMid(FSideWaist, BSideWaist, P0)

        dpP0.X = P0.X
        dpP0.Y = P0.Y - udtSetting.LBDartLength

        DrawDartLeg(FSideWaist, dpP0)
        DrawDartLeg(BSideWaist, dpP0)

        AddLineBP(FSideWaist, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)

        ' The hem runs straight from the centre-back hem to P0, a third of the way toward the back
        ' side hem, then arcs to P1, which is a third back from the side hem and shifted +1 in Y.
        ' A back hem 9 long puts P0 3 from the centre back. The arc's middle point is 0.25 in X
        ' past P0 on the hem line.
        LegLength = LINELENGTH(CbHem, BSideHem)

        Locate(CbHem, BSideHem, (LegLength / 3), P0)
        Locate(BSideHem, CbHem, (LegLength / 3), P1)

        P1.Y = BSideHem.Y + 1

        dpP0.X = P0.X + 0.25
        dpP0.Y = CbHem.Y
        LocatePtArc(P1, dpP0, P0, -0.25, P2)

        ' P2 is placed 0.05 toward negative X and 1 less in Y than CfWaistPt, and is the middle
        ' point of the arc from the front waist to P1.
        P2.X = CfWaistPt.X - 0.05
        P2.Y = CfWaistPt.Y - 1
        AddLineBP(CbHem, P0)
        AddArcBP(P0, dpP0, P1)
        AddArcBP(CfWaistPt, P2, P1)

        If (udtSetting.SeamAll > 0) Then
            AddSeams(131, colYFront, True)
        End If

        dpP0.X = -(FHip)
        dpP0.Y = -(4)
        SeparatePieces(132, dpP0)

        dpP0.X = (-4)
        dpP0.Y = -(2)
        gsPieceName = "Tails"
        DrawText(dpP0, 131)

        ' When either side is belted, the Y offset grows by BeltWidth to -(4 + BeltWidth).
        If (udtStyle.BeltedFront = gYES) Or (udtStyle.BeltedBack = gYES) Then
            dpP0.X = 0
            dpP0.Y = -(4 + udtSetting.BeltWidth)
        Else
            dpP0.X = 0
            dpP0.Y = -(4)
        End If

        SeparatePieces(131, dpP0)
    End Sub

End Module
