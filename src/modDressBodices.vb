''' <summary>
''' Drafts dress bodice fronts and backs onto the active CAD drawing, with one Friend Sub per style
''' variant. Most routines follow the same path. They fetch finished lengths and the chest, waist
''' and hip widths into module fields, derive the arm depth and side points, and copy the neck and
''' shoulder from the gdpFNeckPt and gdpFShldPt globals. They then draw the shoulder, armhole, side
''' seam and waistline, label the piece and add seams on its layer: 100 for front, 104 for back, 131
''' for a yoke. The module fields are scratch state that every routine overwrites. Each front
''' routine leaves its side seam length in gdFSideseamLength, which the back routines read, so a
''' front must be drafted before its matching back; DressOneShoulderFront enforces this by calling
''' DressOneShoulderBack itself.
''' </summary>
Module modDressBodices

    ''' <summary>
    ''' Side front and side back finished lengths; in this module they are only passed to
    ''' GetSkirtFinLength and are not read anywhere afterwards.
    ''' </summary>
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double

    ''' <summary>
    ''' Lower dart points returned alongside the upper ones by GetFrontDartPoint and
    ''' GetBackDartPoint; the drafting below works only from the upper points FUDartPoint and
    ''' BUDartPoint.
    ''' </summary>
    Dim FLDartPoint As Point2d
    Dim BLDartPoint As Point2d
    Dim BArmDepth As Point2d
    Dim BNeckPt As Point2d
    Dim BUDartPoint As Point2d
    Dim FArmDepth As Point2d
    ''' <summary>
    ''' The armhole is drawn between these two points; most routines set ArmscyeBottom equal to
    ''' ArmscyeTop, so the armhole has no split unless CalcUpperFrontDarts or a turn about the dart
    ''' point gives ArmscyeBottom its own position.
    ''' </summary>
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    ''' <summary>
    ''' NeckPt and ShoulderPt are copied field by field from the neck and shoulder globals, so
    ''' routines can move these working points without changing gdpFNeckPt or gdpFShldPt.
    ''' </summary>
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    ''' <summary>
    ''' UarmMid is always offset 0.75 below the shoulder point and 0.125 from it in x, with the x
    ''' sign reversed on the back; LArmMid is the lower guide point near the arm depth.
    ''' </summary>
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim CfNeckPt As Point2d
    ''' <summary>
    ''' Waist dart intake, used only by DressXDartFront.
    ''' </summary>
    Dim FWDart As Double
    Dim SideDartAngle As Double
    Dim SideDartCenter As Point2d
    Dim SideDartPt As Point2d
    Dim WaistDartPt As Point2d
    Dim WaistDartAngle As Double
    Dim WaistDartCenter As Point2d
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    ''' <summary>
    ''' Half-piece widths filled by GetChest, GetWaist and GetHip. The F values are measured from
    ''' centre front at x = 0 toward negative x; the B values are measured in from the back centre
    ''' line at x = -gdBodyWidth.
    ''' </summary>
    Dim BChest As Double
    Dim BSideWaist As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest As Double
    ''' <summary>
    ''' Two thirds of the centre front length in most routines, later used as a height for the label
    ''' and, in the dartless routines, reduced to Cb / 2 - 0.625.
    ''' </summary>
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d

    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim FHip As Double
    Dim BHip As Double
    ''' <summary>
    ''' Angle the side seam is turned by in the gathered and flared routines.
    ''' </summary>
    Dim dAngle As Double
    Dim SideBottomLength As Double
    Dim SideTopLength As Double
    ''' <summary>
    ''' Bust cup adjustment, reset to 0 at the start of each front routine and only set for the
    ''' Individual body type; the arm depth and armhole heights are raised by twice this value.
    ''' </summary>
    Dim BustAdj As Double
    Dim BWaist As Double
    ''' <summary>
    ''' Copied from the SeamAll setting in most routines, so the hem allowance equals the seam
    ''' allowance.
    ''' </summary>
    Dim HemAllowance As Double
    Dim FExtension As Double
    Dim BExtension As Double

    ''' <summary>
    ''' Drafts the front with the sheath side bust dart and the empire darts, choosing the upper
    ''' dart layout from udtStyle.FDarts. The side dart angle is measured before the neckline is
    ''' drawn because DrawNecklineFront takes it, and gdFSideseamLength is left for DressBack to
    ''' match.
    ''' </summary>
    Friend Sub DressFront()
        Try
            ' GetDressWaistLength sets the first finished lengths, which CalcEmpireFrontDarts
            ' uses; GetEmpireFinLength rewrites them afterwards, before the neckline is drawn.
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' BustAdj is a shared field, so it is reset on every call; standard body types draft
            ' with 0 and only Individual gets a cup adjustment.
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll
            ' Depth is two thirds of the centre front length: Cf = 15 gives 15 / 3 * 2 = 10.
            ' Division and multiplication run left to right, so this equals Cf * 2 / 3.
            Depth = udtMeas.Cf / 3 * 2
            ' CalcEmpireFrontDarts is given the SideBottom and FSideWaist produced by
            ' CalcSheathSideBustDart, so the two calls have to stay in this order.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' The side dart angle is measured at the upper dart point between the two side dart
            ' legs. It is taken before the bust adjustment moves FArmDepth, and it sets how far
            ' points are later turned about FUDartPoint.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' Raises the arm depth by twice the bust adjustment: BustAdj = 0.5 lifts FArmDepth.y
            ' by 1. ArmscyeTop.y below is computed from this raised value.
            FArmDepth.y += BustAdj * 2
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' The neckline is drawn on layer 100 with the side dart angle; the neck and shoulder
            ' points are read from the globals only after this call.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            ' A positive ShoulderLength setting first raises the shoulder point by 0.25. Locate
            ' then repositions it relative to NeckPt using the negated setting, writing the result
            ' back into ShoulderPt.
            If udtSetting.ShoulderLength > 0 Then : ShoulderPt.y = gdpFShldPt.Y + 0.25 : End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' ArmscyeTop.x works out to ShoulderPt.x + 0.375 - FChestWidth. Example: ShoulderPt.x
            ' = -6 and FChestWidth = 1 give UarmMid.x = -5.875 and ArmscyeTop.x = -6.625.
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ' Halfway between the shoulder height and the arm depth height, shifted by
            ' FChestLevel: shoulder y = 16 and arm depth y = 8 give 16 - 8 / 2 = 12 before the
            ' level setting.
            ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - FArmDepth.y) / 2 + udtSetting.FChestLevel
            ' LArmMid sits 0.25 from the arm depth at the same height; in this routine it only
            ' feeds CalcUpperFrontDarts.
            LArmMid.x = FArmDepth.x + 0.25
            LArmMid.y = FArmDepth.y

            ' For FDarts values 4 to 7, the armhole and shoulder points are handed to
            ' CalcUpperFrontDarts. For any other value, ArmscyeBottom is set equal to ArmscyeTop.
            Select Case udtStyle.FDarts
                Case 4, 5, 6, 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.x = ArmscyeTop.x
                    ArmscyeBottom.y = ArmscyeTop.y
            End Select

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' With no waist darts, the side waist x moves to the arm depth x when there are no
            ' upper darts, or to the lower side dart leg otherwise. Only the x of gdpFSideWaist is
            ' updated here.
            If udtStyle.WaistFit = WaistFit.NoDarts Then
                If udtStyle.FDarts = FrontUpperDarts.NoDarts Then
                    FSideWaist.x = FArmDepth.x
                Else
                    FSideWaist.x = SideBottom.x
                End If
                gdpFSideWaist.x = FSideWaist.x
            End If
            ' CuspDart and OpenDartIdaho draw the side seam in two pieces, above and below the
            ' side dart, and add the lengths together. PeakedDart turns the side waist about the
            ' dart point and draws one seam. Any other style draws one straight seam. Every branch
            ' sets gdFSideseamLength because DressBack sizes its side seam from it.
            Select Case udtStyle.FDarts
                Case FrontUpperDarts.CuspDart
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case FrontUpperDarts.OpenDartIdaho
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case FrontUpperDarts.PeakedDart
                    ' LegLength holds the current distance from the dart point. Passing it back to
                    ' LinePt with -SideDartAngle places the side waist at that same distance,
                    ' turned about FUDartPoint, and both coordinates then go to gdpFSideWaist.
                    LegLength = LINELENGTH(FSideWaist, FUDartPoint)
                    LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)
                    AddLineBP(FArmDepth, FSideWaist)
                    gdpFSideWaist.x = FSideWaist.x
                    gdpFSideWaist.y = FSideWaist.y
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                    ' The empire left dart point is turned by the same angle about the same point,
                    ' overwriting gdpEmpireFLDart.
                    LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)
                    LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, gdpEmpireFLDart)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            ' Drawn after the side seam branch so the darts use the final FSideWaist and
            ' FArmDepth.
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft,
                                   ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            EmpireFrontWaistline()
            ' The label sits 2 beyond the shoulder x and 2 above Depth, which is still two thirds
            ' of Cf here.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' Seams are added only for a positive allowance; with SeamAll = 0 the piece keeps its
            ' drafted lines only.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            ' Errors are reported with this method's name and are not rethrown, so whatever was
            ' drawn before the failure stays on the layer and the module fields keep the values
            ' they had reached.
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back to match the front drafted before it, reading gdFSideseamLength to size the
    ''' back side seam. It has no Try handler, so an error here propagates to the caller.
    ''' </summary>
    Friend Sub DressBack()


        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        HemAllowance = udtSetting.SeamAll
        Depth = udtMeas.Cf / 3 * 2
        ' The back centre line lies at x = -gdBodyWidth, and the arm depth sits BChest in from it:
        ' gdBodyWidth = 20 and BChest = 9 give BArmDepth.x = -11.
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        ' With no back torso darts, the side waist is placed BWaist in from the back centre line,
        ' replacing the x that CalcEmpireBackDarts produced.
        If udtStyle.NumBTorsoDarts = 0 Then
            BSideWaist.x = -(gdBodyWidth - BWaist)
        End If
        NeckPt.x = gdpBNeckPt.X
        NeckPt.y = gdpBNeckPt.Y
        ShoulderPt.x = gdpBShldPt.X
        ShoulderPt.y = gdpBShldPt.Y

        ' With no waist darts, the side waist is lined up under the arm depth, making the side
        ' seam vertical.
        If udtStyle.WaistFit = WaistFit.NoDarts Then : BSideWaist.x = BArmDepth.x : End If
        ' Repositions the arm depth relative to the side waist using the front side seam length,
        ' so the back seam takes the front's length; a front routine must have set
        ' gdFSideseamLength first.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        gdpBSideWaist.x = BSideWaist.x
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim BackNeckPt As Point2d
        DrawBackShoulderLine(BackNeckPt, ShoulderPt)
        ' The back guide points reverse the front's x offsets (0.125 and 0.25 are subtracted,
        ' BChestWidth is added) because the back extends in the opposite x direction from its
        ' centre line.
        UarmMid.x = ShoulderPt.x - 0.125
        UarmMid.y = ShoulderPt.y - 0.75

        ArmscyeTop.x = UarmMid.x - 0.25 + udtSetting.BChestWidth
        ' Same height rule as the front: midway between shoulder and arm depth, shifted by
        ' BChestLevel.
        ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - BArmDepth.y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BackNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        AddLineBP(BArmDepth, BSideWaist)
        EmpireBackWaistline()
        ' gdBWaistLength takes the half-back waist width BWaist directly rather than a measured
        ' line.
        gdBWaistLength = BWaist
        ' The label goes 3 in from the back centre line and 2 above Depth.
        dpP0.x = -(gdBodyWidth - 3)
        dpP0.y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        ' After the seams are added, the back layer is moved by the offset
        ' GetSeparatePiecesBackOffset fills in. The resulting x offset is kept in both
        ' gdSloperXOffset and gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a front without a side dart. The arm depth comes from the line between the chest and
    ''' hip points at the side, the side dart angle is fixed at 0, and the side waist is widened by
    ''' the torso darts' extra width when torso darts are on.
    ''' </summary>
    Friend Sub DressNoDartsFront()
        Dim ExtraWidth As Double
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then : BustCupAdjustment(BustAdj) : End If
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cf / 3 * 2
            ' r folds Cb into the depth: Depth - (Depth + 1 - Cb / 2 - 0.375) simplifies to Cb / 2
            ' - 0.625, so the two-thirds-of-Cf value cancels out. With Cb = 16, Depth becomes
            ' 7.375 whatever Cf is.
            Dim r As Double = Depth + 1 - (udtMeas.Cb / 2)
            Depth -= r - 0.375
            ' A zero angle is passed to DrawNecklineFront since this front has no side dart.
            SideDartAngle = 0
            ' The arm depth is located Armdrop along the line from the chest point (-FChest,
            ' Depth) toward the hip point at the finished length, then raised 0.5.
            dpP0.x = -FChest
            dpP0.y = Depth
            dpP1.x = -FHip
            dpP1.y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5
            ' Each torso dart adds ExtraWidth to the side waist: FWaist = 7, ExtraWidth = 0.5 and
            ' 2 darts give FSideWaist.X = -8. ExtraWidth is only computed when there are darts.
            If udtStyle.NumFTorsoDarts > 0 Then
                ExtraWidth = GetFrontDartWidth(FWaist, FHip)
            End If
            If udtStyle.NumFTorsoDarts = 0 Then
                FSideWaist.X = -FWaist
            Else
                FSideWaist.X = -(FWaist + ExtraWidth * udtStyle.NumFTorsoDarts)
            End If
            ' ULength 2 or 3 puts the side waist at RaiseWaist; every other length places it
            ' Blousing below y = 0.
            Select Case udtStyle.ULength
                Case 2, 3
                    FSideWaist.Y = udtSetting.RaiseWaist
                Case Else
                    FSideWaist.Y = -udtSetting.Blousing
            End Select

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then : ShoulderPt.Y = gdpFShldPt.Y + 0.25 : End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth keeps the front shoulder length; DressOneShoulderBack sizes its back
            ' shoulder from it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            ArmscyeBottom.x = ArmscyeTop.x
            ArmscyeBottom.y = ArmscyeTop.y

            DrawBustPt(0)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' With no waist darts, the side waist goes straight below the arm depth, replacing the
            ' width computed above. Both coordinates are then recorded in gdpFSideWaist.
            If udtStyle.WaistFit = WaistFit.NoDarts Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.x = FSideWaist.X
            gdpFSideWaist.y = FSideWaist.Y
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpireFrontWaistline()

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' The label here is 4 above Depth, which has already been reduced to Cb / 2 - 0.625.
            dpP0.x = ShoulderPt.x + 2
            dpP0.y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Drafts a front whose side dart is moved into the waist. The empire left dart point and the
    ''' side waist are each turned about FUDartPoint by -SideDartAngle, and the waistline is drawn
    ''' through the turned points.
    ''' </summary>
    Friend Sub DressWaistFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.y += BustAdj * 2
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then : ShoulderPt.y = gdpFShldPt.Y + 0.25 : End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75
            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - FArmDepth.y) / 2 + udtSetting.FChestLevel
            ArmscyeBottom.x = ArmscyeTop.x
            ArmscyeBottom.y = ArmscyeTop.y

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' gdpFSideWaist is recorded before the turn below, so it keeps the unturned side waist
            ' while FSideWaist moves.
            gdpFSideWaist.x = FSideWaist.x
            gdpFSideWaist.y = FSideWaist.y
            ' WaistLeftDart receives the turned empire left dart point; gdpEmpireFLDart itself is
            ' left unchanged in this routine.
            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)
            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)

            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The turned side waist and dart point are passed straight to the waistline routine
            ' instead of going through the globals.
            EmpireFrontWaistlineForWaistDart(FSideWaist, WaistLeftDart)

            dpP0.x = ShoulderPt.x + 2
            dpP0.y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' The Bellhop length adds a front belt after the bodice is finished.
            If udtStyle.ULength = SkirtLength.Bellhop Then
                BeltFront()

            End If

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a gathered front that runs down to the skirt finished length. The side seam is turned
    ''' by the side dart angle for a dress or by a flare angle for other garment types, and the
    ''' piece ends in a curved hem.
    ''' </summary>
    Friend Sub DressGathersFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            ' HemAllowance is filled by GetSkirtFinLength here instead of being copied from
            ' SeamAll.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then : BustCupAdjustment(BustAdj) : End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y += (BustAdj * 2)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then : ShoulderPt.y = gdpFShldPt.Y + 0.25 : End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75
            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - FArmDepth.y) / 2 + udtSetting.FChestLevel

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            ' ArmscyeTop is passed for both armhole points, so this armhole has no split.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)
            ' For a dress the side seam turns by SideDartAngle. Otherwise, HemFlare * 1.3 is
            ' converted by INCHtoRAD into an angle over a vertical line of length Cf from (0, 0):
            ' HemFlare = 2 gives 2.6 over Cf.
            Select Case giGarmentType
                Case CInt(GType.dress)
                    dAngle = SideDartAngle
                Case Else
                    dpP0.x = 0
                    dpP0.y = 0
                    dpP1.x = 0
                    dpP1.y = udtMeas.Cf
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare * 1.3)
            End Select

            ' dpP1 is the hem point straight below the arm depth. Turning it by -SideDartAngle
            ' gives P0, which is used only to measure the side seam length. FSideWaist is turned
            ' by -dAngle and then set that length from FArmDepth. For a dress the two angles are
            ' equal, so both turns start from the same point.
            dpP1.x = FArmDepth.x
            dpP1.y = FrontFinLength
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)
            Locate(FArmDepth, FSideWaist, gdFSideseamLength, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            ' The hem curve starts at centre front, offset by CfExtension from the finished
            ' length, with a second point 0.25 toward the side at the same height, and ends at the
            ' side hem.
            dpP0.X = 0 : dpP0.Y = FrontFinLength - udtSetting.CfExtension
            dpP1.X = -0.25 : dpP1.Y = FrontFinLength - udtSetting.CfExtension
            DrawHemlineCurve(dpP0, dpP1, FSideWaist)
            AddArcBP(dpP0, dpP1, FSideWaist)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            dpP0.x = ShoulderPt.x + 2
            dpP0.y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of DressGathersFront. It flares the side by the angle INCHtoRAD gives for 4
    ''' over the arm-depth-to-hem line, then reuses the front side seam length from
    ''' gdFSideseamLength; it has no Try handler.
    ''' </summary>
    Friend Sub DressGathersBack()

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth - udtSetting.Armdrop
        ' The side hem starts at the back hip width less 0.75 from the back centre line: BHip = 10
        ' and gdBodyWidth = 20 give x = -(20 - 9.25) = -10.75.
        BSideWaist.x = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.y = BackFinLength
        ShoulderPt.x = gdpBShldPt.X
        ShoulderPt.y = gdpBShldPt.Y
        UarmMid.x = ShoulderPt.x - 0.125
        UarmMid.y = ShoulderPt.y - 0.75

        ArmscyeTop.x = UarmMid.x - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - BArmDepth.y) / 2 - 1 + udtSetting.BChestLevel - udtSetting.Armdrop

        ' The side hem is turned about the arm depth while keeping its distance. The arm depth is
        ' then moved 1.5 along the line toward the side hem, and the side hem is reset to the
        ' front side seam length from the moved arm depth.
        dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)
        Locate(BArmDepth, BSideWaist, 1.5, BArmDepth)
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.x = ShoulderPt.x - 0.125
        UarmMid.y = ShoulderPt.y - 0.75

        ' The armhole is drawn with these values, worked out from the moved arm depth.
        ArmscyeTop.x = UarmMid.x - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - BArmDepth.y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        AddLineBP(BArmDepth, BSideWaist)

        ' The hem curve starts at the back centre line, x = -gdBodyWidth, offset by CbExtension,
        ' with a second point 0.25 toward the side, and ends at the side hem.
        dpP0.X = -gdBodyWidth : dpP0.Y = BackFinLength - udtSetting.CbExtension
        dpP1.X = -gdBodyWidth + 0.25 : dpP1.Y = BackFinLength - udtSetting.CbExtension

        AddArcBP(dpP0, dpP1, BSideWaist)

        dpP0.x = -(gdBodyWidth - 3)
        dpP0.y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a one-shoulder front in two halves on layer 100. The first half (giFBodySide = 0)
    ''' gets the shoulder, armhole and darts; the second half negates x and replaces the shoulder
    ''' and armhole with one arc from the neck point to the mirrored arm depth. It then drafts the
    ''' back and negates the empire dart x values.
    ''' </summary>
    Friend Sub DressOneShoulderFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' giFBodySide is passed implicitly to the drawing helpers: 0 while the first half is
            ' drawn, 1 before the mirrored half.
            giFBodySide = 0
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.y += (BustAdj * 2)
            Depth = udtMeas.Cf / 3 * 2

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' No DrawNecklineFront call is made here, so CalcNeckline and CalcNeckShoulderPoints
            ' run before the neck and shoulder globals are read.
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then : ShoulderPt.y = gdpFShldPt.Y + 0.25 : End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - FArmDepth.y) / 2 + udtSetting.FChestLevel

            ' Only FDarts values 4 to 6 go to CalcUpperFrontDarts here, whereas DressFront also
            ' includes 7.
            Select Case udtStyle.FDarts
                Case 4, 5, 6
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)
                Case Else
                    ArmscyeBottom.x = ArmscyeTop.x
                    ArmscyeBottom.y = ArmscyeTop.y
            End Select

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)


            Select Case udtStyle.FDarts
                Case FrontUpperDarts.CuspDart
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case FrontUpperDarts.OpenDartIdaho
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft,
                ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
            EmpireFrontWaistline()


            ' For the mirrored half, each point this side needs is negated in x, flipping it
            ' across centre front at x = 0. NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft and
            ' ArmscyeBottom keep their first-half values.
            giFBodySide = 1
            DrawBustPt(BustAdj)
            ArmscyeTop.x = -ArmscyeTop.x
            FArmDepth.x = -FArmDepth.x
            SideTop.x = -SideTop.x
            SideBottom.x = -SideBottom.x
            SideDartPt.x = -SideDartPt.x
            SideDartCenter.x = -SideDartCenter.x
            FSideWaist.x = -FSideWaist.x
            FUDartPoint.x = -FUDartPoint.x
            UarmMid.x = -UarmMid.x
            LArmMid.x = -LArmMid.x
            ' The arc runs from the first half's neck point to the mirrored arm depth, through a
            ' point offset 0.25 in x and 0.05 in y from that arm depth.
            dpP0.x = FArmDepth.x - 0.25 : dpP0.y = FArmDepth.y + 0.05
            AddArcBP(NeckPt, dpP0, FArmDepth)

            Select Case udtStyle.FDarts
                ' The mirrored darts are drawn only for the cusp and open styles.
                ' gdFSideseamLength is rewritten with this half's seam, which has the same length
                ' as the first half's because only x signs changed.
                Case FrontUpperDarts.CuspDart, FrontUpperDarts.OpenDartIdaho
                    DrawFrontUpperDarts(gdpFNeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft,
                        ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)
                    AddLineBP(FArmDepth, SideTop)
                    AddLineBP(SideBottom, FSideWaist)
                    gdFSideseamLength = LINELENGTH(SideBottom, FSideWaist) + LINELENGTH(FArmDepth, SideTop)
                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            EmpireFrontWaistline()
            ' gdFWaistLength takes the half waist FWaist directly.
            gdFWaistLength = FWaist
            dpP0.x = -3
            dpP0.y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtStyle.ULength = SkirtLength.Bellhop Then
                BeltFront()

            End If


            ' The back is drafted here so it reads this front's gdFSideseamLength and gdFShLth.
            ' The empire dart x values are negated only after the back has been drawn.
            DressOneShoulderBack()
            gdpEmpireFRDart.X = -gdpEmpireFRDart.X
            gdpEmpireFLDart.X = -gdpEmpireFLDart.X
        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the one-shoulder back in two halves on layer 104, matching the front side seam and
    ''' shoulder lengths; DressOneShoulderFront calls it after setting those globals. The second
    ''' half is mirrored about the back centre line at x = -gdBodyWidth rather than about x = 0.
    ''' </summary>
    Friend Sub DressOneShoulderBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        HemAllowance = udtSetting.SeamAll
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        If udtStyle.NumBTorsoDarts = 0 Then
            BSideWaist.x = -(gdBodyWidth - BWaist)
        End If
        NeckPt.x = gdpBNeckPt.X
        NeckPt.y = gdpBNeckPt.Y
        ShoulderPt.x = gdpBShldPt.X
        ShoulderPt.y = gdpBShldPt.Y

        If udtStyle.WaistFit = WaistFit.NoDarts Then : BSideWaist.x = BArmDepth.x : End If
        ' Repositions the arm depth relative to the side waist using the front side seam length,
        ' as in DressBack.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        gdpBSideWaist.x = BSideWaist.x
        ' The neck point is placed gdFShLth from the shoulder so the back shoulder equals the
        ' front's, then lowered by 0.25.
        Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)
        NeckPt.y = NeckPt.y - 0.25
        AddLineBP(NeckPt, ShoulderPt)
        UarmMid.x = ShoulderPt.x - 0.125
        UarmMid.y = ShoulderPt.y - 0.75

        ArmscyeTop.x = UarmMid.x - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - BArmDepth.y) / 2 + udtSetting.BChestLevel

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        If udtStyle.WaistFit = WaistFit.NoDarts Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.x = BSideWaist.X
        End If
        AddLineBP(BSideWaist, BArmDepth)
        EmpireBackWaistline()

        giBBodySide = 1
        ' Mirror about x = -W: -(W + BChest) is as far beyond the centre line as -(W - BChest) is
        ' inside it. With W = 20 and BChest = 9 the two halves sit at -11 and -29.
        BArmDepth.x = -(gdBodyWidth + BChest)
        If udtStyle.WaistFit = WaistFit.NoDarts Then
            BSideWaist.X = BArmDepth.X
        Else
            ' The same mirror for the side waist: -(2W - |s|). With W = 20 and the first half's
            ' side waist at -12.5, this gives -27.5, which is 7.5 beyond -20.
            BSideWaist.x = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
        End If

        gdpBSideWaist.x = BSideWaist.x

        ' The arc runs from the neck point to the mirrored arm depth, through a point offset 0.25
        ' in x and 0.05 in y from that arm depth.
        dpP0.X = BArmDepth.X + 0.25 : dpP0.Y = BArmDepth.Y + 0.05
        AddArcBP(NeckPt, dpP0, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)


        EmpireBackWaistline()
        gdBWaistLength = BWaist
        dpP0.x = -(gdBodyWidth - 3)
        dpP0.y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtStyle.ULength = SkirtLength.Bellhop Then
            BeltBack()

        End If
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        ' CalcEmpireBackDarts runs again after the pieces are separated, now given the second
        ' half's arm depth and side waist.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Drafts a criss-cross front. The first half turns its armhole, shoulder and neck points about
    ''' FUDartPoint by SideDartAngle. The second half negates x, turns the arm depth and the seam
    ''' midpoint by twice that angle, and marks the resulting wedge in the side seam.
    ''' </summary>
    Friend Sub DressCrissCrossFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.y += (BustAdj * 2)
            Depth = udtMeas.Cf / 3 * 2

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then : ShoulderPt.y = gdpFShldPt.Y + 0.25 : End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ' The armhole top height is the midpoint of Depth and Cf, plus FChestLevel, less
            ' Armdrop, plus the bust lift: Cf = 15 and Depth = 10 give (15 - 10) / 2 + 10 = 12.5
            ' before the settings.
            ArmscyeTop.y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)

            ' The side waist height comes from the finished length; its x stays as the dart
            ' calculations left it.
            FSideWaist.y = FrontFinLength
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)

            ' Each guide point is turned about FUDartPoint by SideDartAngle while LegLength keeps
            ' its distance. The turned armhole top goes into ArmscyeBottom, and ArmscyeTop is then
            ' set to it, so both armhole calls use the turned point.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)

            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)

            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, UarmMid)

            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)

            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, NeckPt)
            LinePt(FUDartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

            ArmscyeTop.x = ArmscyeBottom.x
            ArmscyeTop.y = ArmscyeBottom.y

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpireFrontWaistline()


            giFBodySide = 1
            DrawBustPt(BustAdj)
            ArmscyeTop.x = -ArmscyeTop.x
            FArmDepth.x = -FArmDepth.x
            SideTop.x = -SideTop.x
            SideBottom.x = -SideBottom.x
            SideDartPt.x = -SideDartPt.x
            SideDartCenter.x = -SideDartCenter.x
            FSideWaist.x = -FSideWaist.x
            FUDartPoint.x = -FUDartPoint.x
            UarmMid.x = -UarmMid.x
            LArmMid.x = -LArmMid.x

            ' P0 is the midpoint of the mirrored side seam. The arm depth and P0 are turned by
            ' twice SideDartAngle, so the upper seam ends at P1, the lower seam runs from the side
            ' waist to P0, and a short arc joins P0 to P1, with filled marks at both ends.
            LocateMid(FArmDepth, FSideWaist, P0)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle * 2, FArmDepth)
            LegLength = LINELENGTH(FUDartPoint, P0)
            LinePt(FUDartPoint, P0, LegLength, SideDartAngle * 2, P1)
            dpP0.x = FArmDepth.x - 0.25 : dpP0.y = FArmDepth.y
            AddArcBP(NeckPt, dpP0, FArmDepth)

            AddLineBP(FArmDepth, P1)
            AddLineBP(FSideWaist, P0)
            dpP0.x = P0.x + 0.1 : dpP0.y = P0.y + 0.25
            AddArcBP(P0, dpP0, P1)
            FilledCircleMarking(P0)
            FilledCircleMarking(P1)


            EmpireFrontWaistline()
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.x = -3
            dpP0.y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Criss-cross front with the side seam drawn straight. CalcUpperFrontDarts is called whatever
    ''' FDarts holds. The first half gets a full armhole and a waist line from centre front, and the
    ''' mirrored half's seam runs half the first seam length up from the waist before an arc back to
    ''' the neck point.
    ''' </summary>
    Friend Sub DressCrissCrossNoDarts()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.y += (BustAdj * 2)

            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then : ShoulderPt.y = gdpFShldPt.Y + 0.25 : End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)

            ArmscyeBottom.x = ArmscyeTop.x
            ArmscyeBottom.y = ArmscyeTop.y
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)

            If giGarmentType = GType.skirt Then
                Locate(FSideWaist, FArmDepth, 1, P0)
                ' The markers sit 1, and half this piece's side seam length plus 1.25, up the seam
                ' from the side waist.
                Locate(FSideWaist, FArmDepth, LINELENGTH(FArmDepth, FSideWaist) / 2 + 1.25, P1)
                CircleMarking(P0)
                CircleMarking(P1)
            End If
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The waist line runs straight from centre front at x = 0 to the side waist at its
            ' height.
            dpP0.X = 0 : dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)
            dpP0.x = -3
            dpP0.y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Torso darts are drawn once per half, first with giFBodySide = 0 and again after it
            ' is set to 1.
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 1
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            DrawBustPt(BustAdj)
            ArmscyeTop.x = -ArmscyeTop.x
            FArmDepth.x = -FArmDepth.x
            SideTop.x = -SideTop.x
            SideBottom.x = -SideBottom.x
            SideDartPt.x = -SideDartPt.x
            SideDartCenter.x = -SideDartCenter.x
            FSideWaist.x = -FSideWaist.x
            FUDartPoint.x = -FUDartPoint.x
            UarmMid.x = -UarmMid.x
            LArmMid.x = -LArmMid.x
            ' The mirrored arm depth is placed half the first half's side seam length from the
            ' side waist, so this side's seam is half as long: a 9 seam gives 4.5.
            Locate(FSideWaist, FArmDepth, gdFSideseamLength / 2, FArmDepth)

            dpP0.x = FArmDepth.x - 0.25 : dpP0.y = FArmDepth.y + 0.05
            AddArcBP(NeckPt, dpP0, FArmDepth)

            AddLineBP(FArmDepth, FSideWaist)
            dpP0.X = 0 : dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts an asymmetric front with mirrored shoulder dart points either side of centre front.
    ''' It overwrites udtStyle.FDarts three times: OpenDartIdaho for the first half, 5 for the
    ''' second half's CalcUpperFrontDarts call, and 14 before leaving. Callers therefore see 14
    ''' afterwards unless an error ends the method first.
    ''' </summary>
    Friend Sub BodiceAsymmetricDartsFront()

        Dim ShoulderDartPt As Point2d
        Dim ShoulderfDartPt As Point2d
        Dim SideTopLength As Double
        Dim SideBottomLength As Double
        Dim SideSeamlength2 As Double
        Dim AsymmetricUArmMid As Point2d
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            udtStyle.FDarts = FrontUpperDarts.OpenDartIdaho
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2

            ' The two shoulder dart points sit at x = ∓DartPtHorz and y = Cf + 2.75 - DartPtVert +
            ' BustAdj. With Cf = 15, DartPtVert = 6, DartPtHorz = 3.5 and no bust adjustment, they
            ' are (-3.5, 11.75) and (3.5, 11.75).
            ShoulderDartPt.x = -udtSetting.DartPtHorz
            ShoulderDartPt.y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj

            ShoulderfDartPt.x = udtSetting.DartPtHorz
            ShoulderfDartPt.y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj

            ' CalcBodiceSideBustDart supplies both the side dart and the waist dart points. Both
            ' angles are measured at the left shoulder dart point.
            CalcBodiceSideBustDart(WaistLeftDart, WaistRightDart, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, WaistDartCenter, WaistDartPt)
            SideDartAngle = CalcAngle(ShoulderDartPt, SideTop, SideBottom)
            WaistDartAngle = CalcAngle(ShoulderDartPt, WaistLeftDart, WaistRightDart)

            ' The waist dart points drop by Blousing, and both finished lengths are set to
            ' -Blousing before the necklines are drawn.
            WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
            WaistRightDart.y = WaistRightDart.y - udtSetting.Blousing
            WaistDartCenter.y = WaistDartCenter.y - udtSetting.Blousing
            FrontFinLength = -udtSetting.Blousing
            BackFinLength = -udtSetting.Blousing
            AsymmetricBodiceNecklines(SideDartAngle, BustAdj, FrontFinLength, BackFinLength)

            Depth = udtMeas.Cf / 3 * 2
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)
            UarmMid.x = gdpFShldPt.X + 0.125
            UarmMid.y = gdpFShldPt.Y - 0.75
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawBustPt(BustAdj)
            DrawFrontDartsShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)
            DrawAsymmetricFrontDarts(AsymmetricUArmMid.X, AsymmetricUArmMid.Y, SideDartAngle, ShoulderDartPt, ShoulderfDartPt, FArmDepth, FSideWaist, SideTop, SideBottom, ArmscyeTop, ArmscyeBottom, ShoulderfDartPt)
            AddLineBP(FArmDepth, SideTop)
            SideTopLength = LINELENGTH(FArmDepth, SideTop)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            If SideTopLength + SideBottomLength < SideSeamLength2 Then
                LegLength = SideSeamLength2 - (SideTopLength + SideBottomLength)
                Locate(FSideWaist, SideBottom, -LegLength, FSideWaist)
            End If

            Select Case udtStyle.WaistFit
                Case 2
                    FSideWaist.x = SideBottom.x
            End Select
            ' The arc's guide point is 0.25 inward from whichever of the side waist or the left
            ' waist dart leg is higher in y, at that point's height.
            If FSideWaist.Y > WaistLeftDart.Y Then
                dpP1.X = FSideWaist.X + 0.25
                dpP1.Y = FSideWaist.Y
            Else
                dpP1.X = WaistLeftDart.X - 0.25
                dpP1.Y = WaistLeftDart.Y
            End If

            ' This is the half waist left after the right dart leg: FWaist = 7 with
            ' WaistRightDart.X = -3 leaves 4. LocatePtArc places the side waist with this value
            ' along the arc from the left dart leg.
            LegLength = FWaist - Math.Abs(WaistRightDart.X)
            LocatePtArc(WaistLeftDart, dpP1, FSideWaist, LegLength, FSideWaist)
            ' The side waist and the lower side dart leg are shifted by AsymmetricUArmMid, the
            ' value given to DrawAsymmetricFrontDarts just before.
            FSideWaist.x = FSideWaist.x - AsymmetricUArmMid.x
            FSideWaist.y = FSideWaist.y - AsymmetricUArmMid.y
            SideBottom.x = SideBottom.x - AsymmetricUArmMid.x
            SideBottom.y = SideBottom.y - AsymmetricUArmMid.y
            AddLineBP(SideBottom, FSideWaist)
            SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
            gdFSideseamLength = SideTopLength + SideBottomLength
            ' The waist length is measured along an arc from centre front, through a point 0.25 to
            ' the side and 0.1 above, to the side waist.
            dpP0.x = 0
            dpP0.y = FSideWaist.y
            dpP1.x = -0.25
            dpP1.y = FSideWaist.y + 0.1

            gdFWaistLength = LENGTHOFARC(dpP0, dpP1, FSideWaist)
            gdpFSideWaist.x = FSideWaist.X

            gdpFSideWaist.y = FSideWaist.Y
            dpP0.x = ArmscyeTop.x + 2
            dpP0.y = (ArmscyeTop.y)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 1
            udtStyle.FDarts = 5
            CalcUpperFrontDarts(NeckPt, ShoulderPt, ShoulderDartPt, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            ' For the mirrored half, x is negated across centre front, and FArmDepth, FSideWaist
            ' and LArmMid are also shifted by AsymmetricUArmMid. FSideWaist subtracts twice the x
            ' shift because negating it reversed the shift it already carried.
            NeckPt.x = -gdpFNeckPt.X
            ShoulderPt.x = -ShoulderPt.x
            ArmscyeTop.x = -ArmscyeTop.x
            ArmscyeBottom.x = -ArmscyeBottom.x
            FArmDepth.x = -FArmDepth.x - AsymmetricUArmMid.x
            FArmDepth.y = FArmDepth.y - AsymmetricUArmMid.y
            FSideWaist.x = -FSideWaist.X - (AsymmetricUArmMid.X * 2)
            WaistRightDart.x = -WaistRightDart.x
            WaistLeftDart.x = -WaistLeftDart.x
            WaistDartPt.x = -(WaistDartPt.x)
            WaistDartCenter.x = -WaistDartCenter.x
            UarmMid.x = ShoulderPt.x - 0.125
            UarmMid.y = ShoulderPt.y - 0.75
            LArmMid.x = -LArmMid.X - AsymmetricUArmMid.X
            LArmMid.y = LArmMid.Y - AsymmetricUArmMid.Y


            ' The mirrored side waist is set FWaist * 2 from the first half's side waist, so the
            ' straight line drawn between them spans the full front waist: FWaist = 7 gives 14.
            Locate(gdpFSideWaist, FSideWaist, FWaist * 2, FSideWaist)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawAsymmetricFrontDarts(AsymmetricUArmMid.x, AsymmetricUArmMid.y, SideDartAngle, ShoulderDartPt, ShoulderfDartPt, FArmDepth, FSideWaist, SideTop, SideBottom, ArmscyeTop, ArmscyeBottom, ShoulderDartPt)


            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(gdpFSideWaist, FSideWaist)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            udtStyle.FDarts = 14
            ' SheathCowlBack is called only for the two cowl back neckline styles.
            Select Case udtStyle.BNeckline
                Case NecklineStyles.CowlDrape, NecklineStyles.CowlIdaho
                    SheathCowlBack()
            End Select
        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a front with intersecting darts. APoint carries the first half's side waist and
    ''' APointR the mirrored one, and the mirrored half's seam and waist are sized from the first
    ''' half's side seam length and twice FWaist.
    ''' </summary>
    Friend Sub BodiceIntersectingDartsFront()
        Dim APoint As Point2d
        Dim APointR As Point2d


        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf / 3 * 2

            Dim ShoulderDartPt As Point2d
            ShoulderDartPt.X = -udtSetting.DartPtHorz
            ShoulderDartPt.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj
            Dim ShoulderfDartPt As Point2d
            ShoulderfDartPt.X = udtSetting.DartPtHorz
            ShoulderfDartPt.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj

            CalcBodiceSideBustDart(WaistLeftDart, WaistRightDart, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt, WaistDartCenter, WaistDartPt)
            SideDartAngle = CalcAngle(ShoulderDartPt, SideTop, SideBottom)

            WaistLeftDart.y = WaistLeftDart.y - udtSetting.Blousing
            ' APoint copies the side waist before the necklines are drawn and is used as the lower
            ' end of the first side seam.
            APoint.x = FSideWaist.x
            APoint.y = FSideWaist.y
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel - udtSetting.Armdrop + (BustAdj * 2)
            UarmMid.x = gdpFShldPt.X + 0.125
            UarmMid.y = gdpFShldPt.Y - 0.75

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            FrontFinLength = -udtSetting.Blousing
            BackFinLength = -udtSetting.Blousing
            AsymmetricBodiceNecklines(SideDartAngle, BustAdj, FrontFinLength, BackFinLength)
            Depth = udtMeas.Cf / 3 * 2
            DrawBustPt(BustAdj)
            DrawFrontDartsShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)


            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)
            DrawIntersectingFrontDarts(SideTop, SideBottom, APoint, APointR, ShoulderfDartPt, SideDartAngle)


            AddLineBP(FArmDepth, SideTop)
            Dim SideTopLength As Double = LINELENGTH(FArmDepth, SideTop)
            AddLineBP(SideBottom, APoint)
            Dim SideBottomLength As Double = LINELENGTH(SideBottom, APoint)
            gdFSideseamLength = SideTopLength + SideBottomLength
            gdpFSideWaist.x = FSideWaist.X
            gdpFSideWaist.y = FSideWaist.Y

            dpP0.x = ArmscyeTop.x + 2
            dpP0.y = (ArmscyeTop.y)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 1

            DrawBustPt(BustAdj)


            NeckPt.x = -gdpFNeckPt.X
            ShoulderPt.x = -ShoulderPt.x


            ArmscyeTop.x = -ArmscyeTop.x
            ArmscyeBottom.x = -ArmscyeBottom.x
            FArmDepth.x = -FArmDepth.x
            ' The mirrored side waist is built from FSideWaist, not from APoint, and its final
            ' position comes from the two Locate calls below.
            APointR.x = -FSideWaist.X
            APointR.Y = FSideWaist.Y
            WaistRightDart.x = -WaistRightDart.x
            WaistLeftDart.x = -WaistLeftDart.x
            WaistDartPt.x = -(WaistDartPt.x)
            WaistDartCenter.x = -WaistDartCenter.x
            UarmMid.x = ShoulderPt.x - 0.125
            UarmMid.y = ShoulderPt.y - 0.75
            LArmMid.x = -LArmMid.x

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawIntersectingFrontDarts(SideTop, SideBottom, APoint, APointR, ShoulderfDartPt, SideDartAngle)


            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)
            ' The mirrored side seam takes the first half's length from the arm depth, and APoint
            ' is then set FWaist * 2 from it, so the line between them spans the full waist:
            ' FWaist = 7 gives 14.
            Locate(FArmDepth, APointR, gdFSideseamLength, APointR)
            Locate(APointR, APoint, FWaist * 2, APoint)
            AddLineBP(FArmDepth, APointR)
            dpP0.X = 0 : dpP0.Y = -udtSetting.Blousing
            LegLength = LINELENGTH(ShoulderfDartPt, dpP0)
            LinePt(ShoulderfDartPt, dpP0, LegLength, SideDartAngle, dpP0)
            AddLineBP(APoint, APointR)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            Select Case udtStyle.BNeckline
                Case NecklineStyles.CowlDrape, NecklineStyles.CowlIdaho
                    SheathCowlBack()
            End Select
        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a front with stitched pleats from the neckline down. Centre front extends past x = 0
    ''' to a fold line at x = PleatWidth, and vertical pleat lines and marks run from the neck
    ''' height to 1 above the dart point.
    ''' </summary>
    Friend Sub DressStitchedPleatsFront()

        Dim PleatWidth As Double
        Dim CbWaist As Double
        CbWaist = udtMeas.Cb
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' The lower dart point lands in dpP0, which is reused as scratch below.
            GetFrontDartPoint(FUDartPoint, dpP0)
            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)
            ' No DrawNecklineFront call is made here, so the neck and shoulder globals come from
            ' these two calls.
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            HemAllowance = udtSetting.SeamAll

            Depth = udtMeas.Cf / 3 * 2
            Dim AdjustedDepth As Double
            ' As in DressNoDartsFront, this leaves Depth = Cb / 2 - 0.625: Cb = 16 gives 7.375.
            AdjustedDepth = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (AdjustedDepth - 0.375)
            dpP0.x = -FChest
            dpP0.y = Depth
            dpP1.x = -FHip
            dpP1.y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            CfNeckPt.x = 0
            ' The centre front neck height is 3 below Cf plus twice the bust adjustment.
            CfNeckPt.y = udtMeas.Cf - 3 + (BustAdj * 2)

            FArmDepth.y += (BustAdj * 2)
            ' The pleated extension is 2.5 times the pleat width setting: a setting of 1 puts the
            ' fold line at x = 2.5.
            PleatWidth = udtSetting.PleatWidth * 2.5
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - FArmDepth.y) / 2 + udtSetting.FChestLevel

            ' A short neckline runs from the neck point 1 unit in x, at the centre front neck
            ' height, and gdFNeckLength takes its length. CfNeckPt.x is then moved to that line's
            ' end, and every pleat mark is measured from there.
            dpP1.x = NeckPt.x + 1
            dpP1.y = CfNeckPt.y
            AddLineBP(NeckPt, dpP1)
            gdFNeckLength = LINELENGTH(NeckPt, dpP1)
            CfNeckPt.x = NeckPt.x + 1
            CfNeckPt.y = CfNeckPt.y

            ' The top edge continues from CfNeckPt to the fold, the fold line runs down to the
            ' finished length, and the hem spans x = 0 to the fold.
            dpP1.x = PleatWidth : dpP1.y = CfNeckPt.y
            AddLineBP(CfNeckPt, dpP1)
            dpP0.x = PleatWidth : dpP0.y = FrontFinLength
            dpP1.x = dpP0.x : dpP1.y = CfNeckPt.y
            AddLineBP(dpP0, dpP1)
            dpP0.x = PleatWidth - 0.125 : dpP0.y = CfNeckPt.y / 2
            DrawPlaceOnFoldText(dpP0)
            dpP0.x = 0 : dpP0.y = FrontFinLength
            dpP1.x = PleatWidth : dpP1.y = FrontFinLength
            DrawHemline(dpP0, dpP1)

            ' plot marks on cf
            dpP1.x = CfNeckPt.x : dpP1.y = FUDartPoint.Y - 1
            ' Every pleat mark runs from the neck height down to 1 above FUDartPoint. With
            ' NeckPt.x = -3 and a setting of 1, CfNeckPt.x = -2 and the lines fall at -2, -1.5
            ' (centre), -1, 0, 0.5 (centre), 1 and 2, with filled marks at the fold, 2.5.
            DrawMarkings(CfNeckPt, dpP1)
            CircleMarking(CfNeckPt)
            CircleMarking(dpP1)

            '1st pleat center
            dpP0.x = CfNeckPt.x + (udtSetting.PleatWidth / 2) : dpP0.y = CfNeckPt.y
            dpP1.x = dpP0.x : dpP1.y = FUDartPoint.Y - 1
            DrawPleatCenter(dpP0, dpP1)
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP1)

            '1st pleat side
            dpP0.x = CfNeckPt.x + (udtSetting.PleatWidth) : dpP0.y = CfNeckPt.y
            dpP1.x = dpP0.x : dpP1.y = FUDartPoint.Y - 1
            DrawMarkings(dpP0, dpP1)
            CircleMarking(dpP0)
            CircleMarking(dpP1)

            ' 2nd pleat side

            dpP0.x = CfNeckPt.x + (udtSetting.PleatWidth + 1) : dpP0.y = CfNeckPt.y
            dpP1.x = dpP0.x : dpP1.y = FUDartPoint.Y - 1
            DrawMarkings(dpP0, dpP1)
            CircleMarking(dpP0)
            CircleMarking(dpP1)
            '2nd pleat center
            dpP0.x = CfNeckPt.x + (udtSetting.PleatWidth + 1) + (udtSetting.PleatWidth / 2) : dpP0.y = CfNeckPt.y
            dpP1.x = dpP0.x : dpP1.y = FUDartPoint.Y - 1
            DrawPleatCenter(dpP0, dpP1)
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP1)

            '2nd pleat side
            dpP0.x = CfNeckPt.x + (udtSetting.PleatWidth + 1) + (udtSetting.PleatWidth) : dpP0.y = CfNeckPt.y
            dpP1.x = dpP0.x : dpP1.y = FUDartPoint.Y - 1
            DrawMarkings(dpP0, dpP1)
            CircleMarking(dpP0)
            CircleMarking(dpP1)


            ' The last pleat side sits one unit beyond the second pleat side, at PleatWidth + 2 +
            ' PleatWidth from CfNeckPt, before the filled marks at the fold.
            dpP0.x = CfNeckPt.x + (udtSetting.PleatWidth + 2) + (udtSetting.PleatWidth) : dpP0.y = CfNeckPt.y
            dpP1.x = dpP0.x : dpP1.y = FUDartPoint.Y - 1
            DrawMarkings(dpP0, dpP1)
            CircleMarking(dpP0)
            CircleMarking(dpP1)

            dpP0.x = PleatWidth : dpP0.y = CfNeckPt.y
            dpP1.x = dpP0.x : dpP1.y = FUDartPoint.Y - 1
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP1)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            If udtStyle.WaistFit = WaistFit.NoDarts Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.x = FSideWaist.X
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            EmpireFrontWaistline()

            If udtSetting.SeamAll > 0 Then

                ' With seams on, the hem allowance is drawn as a line HemAllowance from the
                ' finished length, running from centre front to the fold plus the seam allowance,
                ' and closed by a short line at that x.
                dpP0.x = 0
                dpP0.y = FrontFinLength - HemAllowance
                dpP1.x = PleatWidth + udtSetting.SeamAll
                dpP1.y = FrontFinLength - HemAllowance
                DrawHemline(dpP0, dpP1)
                dpP0.x = PleatWidth + udtSetting.SeamAll
                dpP0.y = FrontFinLength
                dpP1.x = PleatWidth + udtSetting.SeamAll
                dpP1.y = FrontFinLength - HemAllowance
                DrawHemline(dpP0, dpP1)
                AddSeams(100, colUFront, True)
            End If

            dpP0.x = FUDartPoint.X - 1
            dpP0.y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts an inset yoke on layer 131 and the front below it on layer 100 in one pass. The
    ''' yoke's lower edge sits 2 below the dart point height, the front's centre front moves out by
    ''' twice YokeGathers, and matching circle and rectangle marks go on both pieces. The yoke layer
    ''' is then moved away with SeparatePieces.
    ''' </summary>
    Friend Sub DressInsetYokeFront()

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        Try

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, dpP0)
            GetExtensions(FExtension, BExtension)

            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If
            GetChest(FChest, BChest)

            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.y += (BustAdj * 2)

            HemAllowance = udtSetting.SeamAll
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' The neckline is drawn on the yoke layer with no dart angle, ending 2 below the dart
            ' point height.
            DrawNecklineFront(0, FUDartPoint.Y - 2, BustAdj, udtSetting.SeamAll, 131, colYFront)
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - FArmDepth.y) / 2 + udtSetting.FChestLevel
            LArmMid.x = FArmDepth.x + 0.25
            LArmMid.y = FArmDepth.y
            ' YokeGathers * 2 moves the front's centre front out from x = 0: a setting of 1.5 puts
            ' it at x = 3.
            CfNeckPt.x = udtSetting.YokeGathers * 2
            CfNeckPt.y = FUDartPoint.y - 2

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder split point is half the shoulder length plus ShoulderDartPos from the
            ' neck point: a 5 shoulder with 0.5 gives 3.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)
            ArmscyeTop.x = ArmscyeBottom.x
            ArmscyeTop.y = ArmscyeBottom.y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' ShoulderRight is turned into ShoulderLeft, and ShoulderRight keeps its place for the
            ' yoke outline; NeckPt is not turned.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            ' The yoke outline runs from the neck point to the split shoulder point, down to the
            ' dart point, then across to centre front at 2 below the dart point height; the circle
            ' and rectangle mark its two lower corners.
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            dpP0.x = 0 : dpP0.y = FUDartPoint.Y - 2
            AddLineBP(dpP0, FUDartPoint)

            CircleMarking(FUDartPoint)
            RectangleMarking(dpP0)

            '----add front piece markings
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' The front's alternate centre front starts at the moved CfNeckPt. Its upper edge runs
            ' from the dart point to CfNeckPt and carries the same circle and rectangle marks as
            ' the yoke.
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
            AddLineBP(FUDartPoint, CfNeckPt)
            CircleMarking(FUDartPoint)
            RectangleMarking(CfNeckPt)

            ' The front shoulder starts at the turned split point ShoulderLeft instead of the neck
            ' point.
            DrawFrontShoulderLine(ShoulderLeft, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            AddLineBP(ShoulderLeft, FUDartPoint)
            If udtStyle.WaistFit = WaistFit.NoDarts Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.x = FSideWaist.X
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            EmpireFrontWaistline()
            If udtSetting.SeamAll > 0 Then

                AddSeams(100, colUFront, True)
            End If


            dpP0.X = CfNeckPt.X - 0.125
            dpP0.Y = CfNeckPt.Y - 1
            DrawPlaceOnFoldText(dpP0)

            dpP0.x = FArmDepth.x + 4
            dpP0.y = FrontFinLength + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.x = FUDartPoint.X + 1
            dpP0.y = FArmDepth.Y + 2
            gsPieceName = "Yoke"
            DrawText(dpP0, 131)

            If udtSetting.SeamAll > 0 Then
                AddSeams(131, colYFront, True)
            End If
            ' The yoke layer is moved by a fixed offset of 5 in x and 3 in y.
            dpP0.X = 5
            dpP0.y = 3
            SeparatePieces(131, dpP0)
        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a front whose side and waist darts are both swung toward centre front. The side waist
    ''' and the empire left dart point are turned by -SideDartAngle, a centre front waist point is
    ''' turned by both dart angles, and the waist is laid along an arc of length FWaist.
    ''' </summary>
    Friend Sub DressXDartFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustAdj = 0
            If udtGlobal.BodyType = GarmentType.Individual Then
                BustCupAdjustment(BustAdj)
            End If

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.y += (BustAdj * 2)

            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.x = gdpFNeckPt.X
            NeckPt.y = gdpFNeckPt.Y
            ShoulderPt.x = gdpFShldPt.X
            ShoulderPt.y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then : ShoulderPt.y = gdpFShldPt.Y + 0.25 : End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            UarmMid.x = ShoulderPt.x + 0.125
            UarmMid.y = ShoulderPt.y - 0.75

            ArmscyeTop.x = UarmMid.x + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.y = ShoulderPt.y - (ShoulderPt.y - FArmDepth.y) / 2 + udtSetting.FChestLevel
            ArmscyeBottom.x = ArmscyeTop.x
            ArmscyeBottom.y = ArmscyeTop.y

            DrawBustPt(BustAdj)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            gdpFSideWaist.x = FSideWaist.X
            gdpFSideWaist.y = FSideWaist.Y

            ' Waist dart intake is the hip width less 0.75 less the waist: FHip = 10 and FWaist =
            ' 7 give 2.25, with legs at FUDartPoint.X ∓ 1.125 on y = 0. WaistLeftDart is
            ' overwritten just after, so these leg positions only feed WaistDartAngle.
            FWDart = FHip - 0.75 - FWaist
            WaistLeftDart.x = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.y = 0
            WaistRightDart.x = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.y = 0
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeftDart, WaistRightDart)

            LegLength = LINELENGTH(gdpEmpireFLDart, FUDartPoint)
            LinePt(FUDartPoint, gdpEmpireFLDart, LegLength, -SideDartAngle, WaistLeftDart)
            LegLength = LINELENGTH(FSideWaist, FUDartPoint)

            LinePt(FUDartPoint, FSideWaist, LegLength, -SideDartAngle, FSideWaist)

            ' A centre front waist point at (0, -Blousing) is turned about FUDartPoint by the side
            ' and waist dart angles together. LocatePtArc then places the side waist using FWaist
            ' along the arc from that point through WaistLeftDart.
            Dim newWaistdartpoint As Point2d
            newWaistdartpoint.x = 0
            newWaistdartpoint.y = -udtSetting.Blousing
            LegLength = LINELENGTH(newWaistdartpoint, FUDartPoint)
            LinePt(FUDartPoint, newWaistdartpoint, LegLength, -(SideDartAngle + WaistDartAngle), newWaistdartpoint)
            LocatePtArc(newWaistdartpoint, WaistLeftDart, FSideWaist, FWaist, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = 0 : dpP0.Y = -udtSetting.Blousing
            ' Lines from the dart point to the turned centre front point and to the original (0,
            ' -Blousing) mark the dart between them, and the arc draws the waistline.
            AddLineBP(newWaistdartpoint, FUDartPoint)
            AddLineBP(dpP0, FUDartPoint)
            AddArcBP(newWaistdartpoint, WaistLeftDart, FSideWaist)
            dpP0.x = ShoulderPt.x + 2
            dpP0.y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtStyle.ULength = SkirtLength.Bellhop Then
                BeltFront()

            End If


        Catch ex As Exception
            Dim s As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(s, ex)
        End Try
    End Sub

End Module
