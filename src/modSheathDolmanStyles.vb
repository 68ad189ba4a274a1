''' <summary>
''' Drafts the pattern pieces for sheath dresses with dolman (cut-on) sleeves: a plain front and
''' back, a shoulder-princess front and back, and a yoked front and back. Each piece routine loads
''' body measurements into the module-level fields, works out armhole depth and the neck, shoulder
''' and wrist points, and draws lines and markings on numbered CAD layers. The routines share
''' helpers for the underarm seam, the optional detachable short sleeve and the wrist placket. Each
''' routine ends by adding the skirt, labels and seam allowances, then moves whole layers apart with
''' SeparatePieces. The fields are shared scratch state that every routine and several helpers
''' overwrite, so nothing left in them carries over reliably between calls. The back routines read
''' gdFShLth, which only the front routines here assign, so back placement depends on the front
''' having run first.
''' </summary>
Module modSheathDolmanStyles
    ''' <summary>
    ''' Bust cup adjustment filled by BustCupAdjustment and passed on to the front neckline and
    ''' bust-point drawing.
    ''' </summary>
    Private BustAdj As Double
    Private SideDartAngle As Double
    ''' <summary>
    ''' Extensions are filled only by GetExtensions in the yoked routines; BHip and BWDart are the
    ''' back hip and back waist dart width.
    ''' </summary>
    Private FExtension, BExtension, BHip, BWDart As Double
    ''' <summary>
    ''' Skirt finished lengths and hem allowance, all written together by GetSkirtFinLength at the
    ''' start of every piece routine.
    ''' </summary>
    Private BChest, HemAllowance, FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double
    Private FChest, FWDart As Double
    Private Depth, FHip As Double
    Private FWaist, BWaist, LegLength As Double
    ''' <summary>
    ''' Layer number and colour written by GetLayer each time a routine switches layers; these are
    ''' handed to the skirt drawing.
    ''' </summary>
    Private iLayerNum As Integer
    Private colLayerColor As Color
    ''' <summary>
    ''' Short-sleeve hem endpoints for the detachable sleeve, plus the underarm midpoint that
    ''' DolmanUnderarmSeamFront/Back return through MidSidePt.
    ''' </summary>
    Private ShortTopPt, ShortBottomPt, MidSidePt As New Point2d
    Private BLDartPoint, FLDartPoint, BUDartPoint As New Point2d
    Private BArmDepth, FArmDepth As New Point2d
    Private ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt As New Point2d
    Private BSideWaist, SideDartCenter, SideDartPt, SideTop, SideBottom As New Point2d
    Private WaistLeftDart, WaistRightDart As New Point2d
    ''' <summary>
    ''' TopWristPt and BottomWristPt are the two ends of the wrist line; dpP0/dpP1 and P0–P2 are
    ''' scratch points that are reused for text, grainlines and markings and are overwritten by the
    ''' helper subs.
    ''' </summary>
    Private TopWristPt, BottomWristPt, dpP0, dpP1, FSideWaist, P0, P1, P2, FUDartPoint As New Point2d

    Friend Sub SheathDolmanFront()

        Const cSide As String = "Front"
        ' Button extension width for the front: two button widths plus 0.375, e.g. ButtonWidth 0.5
        ' gives 1.375.
        Dim fButtonSpace As Double = udtSetting.ButtonWidth * 2 + 0.375

        Try

            ' Layer index 1 is the front body layer; GetLayer returns its number and colour in the
            ' module fields.
            GetLayer(iLayerNum, colLayerColor, 1)         '  Change to Front Black Layer
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)                'assigns all the values for Front and Back waist (with flat adjustment)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Armhole notch depth is two thirds of the Cf measurement, e.g. Cf 15 gives Depth 10.
            Depth = udtMeas.Cf / 3 * 2      '  Depth at armhole Notch
            ' The front armhole point sits FChest left of centre front (X = 0) and 2 plus the arm
            ' drop above Depth, e.g. Depth 10 and Armdrop 1 give Y = 7.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            ' A zero angle tells DrawNecklineFront that this style has no side bust dart.
            SideDartAngle = 0
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            ' The neck and shoulder points are copied from the global front points after the
            ' neckline has been drawn, so they match what DrawNecklineFront left there.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The wrist top lies on the neck-to-shoulder line, sleeve length + 6 + shoulder length
            ' from the neck, e.g. 20 + 6 + 5 = 31. gdFShLth is read here before it is reassigned
            ' below, so it holds the value from an earlier call.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            ' BottomWristPt is first placed half the hem circumference from the wrist top, back
            ' toward the neck. LinePt then uses that line, the same half-hem distance and
            ' -gdRAngle to set its final position off the sleeve line. The back passes +gdRAngle,
            ' which mirrors the direction.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            DrawBustPt(BustAdj)
            ' Moves the shoulder point onto the straight neck-to-wrist line, keeping the shoulder
            ' length, so the shoulder notch sits on the drawn sleeve top.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            ' Draws the underarm and side seam on the front layer 100. It may change FSideWaist
            ' (WaistFit 3) and it sets MidSidePt, which the detachable sleeve then uses.
            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, colUFront)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()   'start of waist darts for Sheath
            End If
            ' A detachable sleeve gets its own shoulder line, short-sleeve hem and button
            ' extensions on layer 126. Otherwise the full shoulder line and wrist are drawn here.
            If udtStyle.SleeveDetachable = True Then
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
            Else
                DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

                AddLineBP(TopWristPt, BottomWristPt)
            End If
            ' Globals read by other routines: shoulder length, the full wrist circumference (twice
            ' the half-wrist line, e.g. 6 gives 12) and the shoulder-to-armhole length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            ' Garment type 5 skips the skirt and, below, the seam allowances.
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = cSide
            DrawStyleText(dpP0, 100)

            ' Seam allowances are added only after all front lines exist on layer 100.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' KimonoStyle 2 is the straight underarm variant that gets a gusset piece.
            If udtStyle.KimonoStyle = 2 Then DrawGusset()

            If udtStyle.SleeveDetachable = True Then
                ' Shifts the short-sleeve layer 126 by 5 to the left so it does not overlap the
                ' body.
                dpP0.X = -5
                dpP0.Y = 0
                SeparatePieces(126, dpP0)
            End If


        Catch ex As Exception
            ' Any exception is reported under this method's name through GeneralError and is not
            ' rethrown.
            Dim strProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProcName, ex)

        End Try
    End Sub

    Friend Sub SheathDolmanBack()
        Const cSide As String = "Back"
        ' Back button extension: one button width plus 0.25, e.g. 0.5 gives 0.75.
        Dim fButtonSpace As Double = udtSetting.ButtonWidth + 0.25

        ' This routine has no Try block, so exceptions reach the caller instead of GeneralError.
        GetLayer(iLayerNum, colLayerColor, 2)                    '  Change to back Black Layer
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)                'assigns all the values for Front and Back waist (with flat adjustment)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf / 3 * 2                                'Depth at armhole Notch
        ' The back is drafted from centre back at X = -gdBodyWidth, so the armhole point sits
        ' BChest inside it, e.g. body width 20 and BChest 9 give X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        ' Unlike the front, the back neck and shoulder points are read before the back neckline is
        ' drawn.
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        ' Selects the back body layer again after the neckline call, which draws on layer 104.
        GetLayer(iLayerNum, colLayerColor, 2)
        ' Uses gdFShLth, the front shoulder length, so both sleeves reach the same wrist distance.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' The second Locate decides the result: the shoulder point ends up on the neck-to-wrist
        ' line at the front shoulder length.
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)
        ' The same construction as the front, but measured from the wrist toward the shoulder
        ' point and turned with +gdRAngle, which mirrors the wrist line.
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        ' Back underarm and side seam on layer 104; it may rewrite BSideWaist, which the skirt
        ' below then uses.
        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, colUBack)
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        If udtStyle.SleeveDetachable = True Then
            ' The detachable sleeve goes to layer 127. The wrist placket for a cuffed sleeve is
            ' drawn on that sleeve layer, not on the body.
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, BArmDepth)
            If udtStyle.SleeveCuff > 0 Then DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
        Else
            ' The fixed sleeve uses the placket version of the back shoulder line and gets its
            ' wrist placket on the body layer 104.
            DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            AddLineBP(TopWristPt, BottomWristPt)
            If udtStyle.SleeveCuff > 0 Then DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
        End If

        'SET arm length
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
        ' Garment type 5 gets no skirt.
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        ' The label is placed 3 inside centre back, just below armhole depth.
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = cSide
        ' Unlike the front, the back label uses DrawText, not DrawStyleText.
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        If udtStyle.SleeveDetachable = True Then
            ' Layout offsets scale with sleeve length: SleeveLength 20 gives -(30 × 2) = -60 for
            ' the sleeve layer, and the body goes 5 further to -65 when the sleeve is detachable.
            dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
            dpP0.Y = 0
            SeparatePieces(127, dpP0)
            dpP0.X = -((udtSetting.SleeveLength + 10) * 2 + 5)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
        Else
            dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
        End If

        ' Records the final X shift of the back body so that other code can read where it was
        ' placed.
        gdBackXOffset = dpP0.X
    End Sub

    Friend Sub SheathDolmanShoulderPrincessFront()
        Dim fButtonSpace As Double = udtSetting.ButtonWidth * 2 + 0.375

        Try

            GetLayer(iLayerNum, colLayerColor, 1)         '  Change to Front Black Layer
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)                'assigns all the values for Front and Back waist (with flat adjustment)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' FArmDepth is passed here before it is assigned below, so the side dart uses the
            ' module value from an earlier call. The resulting angle between the dart point and
            ' the side dart legs is passed on to the neckline.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            Depth = udtMeas.Cf / 3 * 2                              '  Depth at armhole Notch
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            ' The princess seam replaces the waist dart: the dart width is split evenly on both
            ' sides of the dart point at waist level (Y = 0), e.g. dart point X -4 and width 1.5
            ' give -3.25 and -4.75.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The shoulder length is measured here before use, unlike the plain front.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            ' The princess seam starts half the shoulder length plus ShoulderDartPos from the
            ' neck, e.g. 5 / 2 + 0.5 = 3. The left and right shoulder points coincide, so both
            ' panels meet at one shoulder point.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y
            ' Front panel side of the princess seam, on front layer 1: a straight line from
            ' shoulder to dart point to the right waist point, with notches 2 from the dart point.
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)


            ' Side-front side of the seam on layer 7: its corner at the dart point is rounded by
            ' an arc through points 2, 1.75 and 2 away from the dart point.
            GetLayer(iLayerNum, colLayerColor, 7)   'change to sleeve Black layer

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            FilledRectangleMarking(ShoulderPt)
            ' The underarm seam goes on the side-front layer 102, because the sleeve and side seam
            ' belong to that panel.
            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, colUSFront)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()   'start of waist darts for Sheath
            End If
            ' DolmanUnderarmSeamFront switched the active layer to 102, so layer 7 is selected
            ' again before the sleeve lines.
            GetLayer(iLayerNum, colLayerColor, 7)   'change to sleeve Black layer
            If udtStyle.SleeveDetachable = True Then
                ' ShoulderRight is passed as the sleeve's mid-shoulder point, so the princess
                ' shoulder variant can split the short sleeve there.
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderRight, MidSidePt, FArmDepth)
            Else
                DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                GetLayer(iLayerNum, colLayerColor, 7)   'change to sleeve Black layer
                AddLineBP(TopWristPt, BottomWristPt)
            End If
            GetLayer(iLayerNum, colLayerColor, 7)                       '   SET CHANGE TO SLEEVE LAYER & COLOR
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            ' The grainline runs vertically, 3 in from the armhole point, from armhole depth down
            ' to 2 past the front finished length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            ' Side seam length saved for use elsewhere, measured after DolmanUnderarmSeamFront may
            ' have moved FSideWaist.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The princess skirt continues both panels from the dart point and the two waist
            ' points.
            If giGarmentType <> 5 Then DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2

            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' Seam allowances go separately onto the front (100) and side-front (102) layers.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            ' The side front is moved 4 left and any detachable sleeve 10 left, so the pieces lie
            ' apart.
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(102, dpP0)
            If udtStyle.SleeveDetachable = True Then
                dpP0.X = -10
                dpP0.Y = 0
                SeparatePieces(126, dpP0)
            End If
            If udtStyle.KimonoStyle = 2 Then DrawGusset()

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

    Friend Sub SheathDolmanShoulderPrincessBack()

        Dim fButtonSpace As Double = udtSetting.ButtonWidth + 0.25

        GetLayer(iLayerNum, colLayerColor, 2)                    '  Change to back Black Layer
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        ' Back dart point, used below as the junction of the back princess seam.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)                'assigns all the values for Front and Back waist (with flat adjustment)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cf / 3 * 2                                'Depth at armhole Notch
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        ' The back waist dart width is split around the dart point at Y = 0, the same way as the
        ' front.
        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        GetLayer(iLayerNum, colLayerColor, 2)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' Both the wrist placement and the shoulder point use gdFShLth, the front shoulder length,
        ' so the princess position below depends on it.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' The princess seam starts half the back shoulder length plus ShoulderDartPos from the
        ' neck, giving one shared shoulder point for both panels.
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
        ShoulderLeft.X = ShoulderRight.X
        ShoulderLeft.Y = ShoulderRight.Y

        ' Back panel side of the seam, still on layer 2: straight from the dart point to the left
        ' waist point, curving to the shoulder through a point offset 0.25 in Y from the dart
        ' point.
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        ' Side-back side of the seam on layer 8, drawn with the same straight leg and curve toward
        ' the right waist point.
        GetLayer(iLayerNum, colLayerColor, 8)
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(WaistRightDart, BUDartPoint)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderRight)


        ' The grainline is 2 outside the right waist point and starts from the global back armhole
        ' depth, not from BArmDepth.
        dpP0.X = WaistRightDart.X + 2
        dpP0.Y = gdpBArmDepth.Y + 2
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)


        ' The underarm seam goes on the side-back layer 105.
        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 105, colUSBack)
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        GetLayer(iLayerNum, colLayerColor, 8)
        If udtStyle.SleeveDetachable = True Then
            ' ShoulderLeft is passed as the mid-shoulder point for the princess back sleeve
            ' variant.
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)
            GetLayer(iLayerNum, colLayerColor, 8)                       '   SET CHANGE TO SLEEVE LAYER & COLOR
            If udtStyle.SleeveCuff > 0 Then DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
        Else
            DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            GetLayer(iLayerNum, colLayerColor, 8)                       '   SET CHANGE TO SLEEVE LAYER & COLOR
            AddLineBP(TopWristPt, BottomWristPt)
            If udtStyle.SleeveCuff > 0 Then DolmanSleevePlacket(TopWristPt, BottomWristPt, 105, colUSBack)
        End If

        'SET arm length
        GetLayer(iLayerNum, colLayerColor, 8)                       '   SET CHANGE TO SLEEVE LAYER & COLOR
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
        If giGarmentType <> 5 Then DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2

        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        'separate pieces in layout
        If udtStyle.SleeveDetachable = True Then
            ' With SleeveLength 20, a detachable sleeve layer moves to -(10 + 52) = -62, the side
            ' back to -68 and the back to -71. A fixed sleeve puts the side back at -57 and the
            ' back at -60.
            dpP0.X = -(10 + (udtSetting.SleeveLength + 6) * 2)
            dpP0.Y = 0
            SeparatePieces(127, dpP0)
        Else
            ' No sleeve layer is moved in this case; only the offset for the side back is
            ' prepared.
            dpP0.X = -(5 + (udtSetting.SleeveLength + 6) * 2)
        End If
        If udtStyle.SleeveDetachable = True Then dpP0.X = dpP0.X - 6
        dpP0.Y = 0
        SeparatePieces(105, dpP0)

        ' Both offsets are kept in globals so the placed positions of the side back and back can
        ' be read later.
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub ConvertibleDolmanSleeveFront(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal TopWristPt As Point2d, ByVal BottomWristPt As Point2d, ByVal MidShoulderPt As Point2d, ByVal MidSidePt As Point2d, ByVal FArmDepth As Point2d)

        Dim fButtonSpace As Double = udtSetting.ButtonWidth * 2 + 0.375

        ' The short sleeve hem lies on the same neck-to-wrist line at the default short length + 6
        ' + shoulder length. It is built like the wrist line, with -gdRAngle for the front.
        Locate(NeckPt, ShoulderPt, udtDefault.SleeveShortLen + 6 + gdFShLth, ShortTopPt)
        Locate(ShortTopPt, NeckPt, udtSetting.SleeveHemCir / 2, ShortBottomPt)
        LinePt(ShortTopPt, ShortBottomPt, udtSetting.SleeveHemCir / 2, -gdRAngle, ShortBottomPt)

        ' The short hem's lower end is cut where the short hem line meets the underarm line: at
        ' MidSidePt for the curved kimono style 1, at the armhole point for style 2. For other
        ' styles ShortBottomPt keeps its LinePt position and no underarm line is drawn.
        Select Case udtStyle.KimonoStyle
            Case 1
                FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, MidSidePt, ShortBottomPt)
                AddLineBP(ShortBottomPt, MidSidePt)
            Case 2
                FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, FArmDepth, ShortBottomPt)
                AddLineBP(ShortBottomPt, FArmDepth)
        End Select

        ' This hem line and the extension below are drawn on whatever layer is active, i.e. the
        ' body piece, before switching to the sleeve layer.
        DrawHemline(ShortTopPt, ShortBottomPt)

        ' The body keeps a button extension of ButtonWidth × 2 + 0.375 past the short hem, drawn
        ' as a vertical edge. The top edge is left out when a shoulder placket is used.
        P0.X = ShortTopPt.X - fButtonSpace
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If Not udtStyle.ShoulderPlacket Then AddLineBP(ShortTopPt, P0)
        AddLineBP(ShortBottomPt, P1)
        AddLineBP(P0, P1)
        ' The centre line of the extension is marked halfway, e.g. 0.6875 for a 1.375 extension.
        P0.X = ShortTopPt.X - fButtonSpace / 2
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        DrawMarkings(P0, P1)
        ' Layer 126 holds the detachable sleeve: it repeats the short hem, closes the underarm to
        ' the wrist and draws the wrist line.
        gActiveCAD.SetLayer(-1, 126)
        gActiveCAD.SetColor(-1, colSleeveShort)
        DrawHemline(ShortTopPt, ShortBottomPt)
        AddLineBP(BottomWristPt, ShortBottomPt)
        AddLineBP(TopWristPt, BottomWristPt)
        ' The sleeve side gets the narrower ButtonWidth + 0.25 extension, on the opposite side of
        ' the short hem from the body's.
        fButtonSpace = udtSetting.ButtonWidth + 0.25
        P0.X = ShortTopPt.X + fButtonSpace
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If Not udtStyle.ShoulderPlacket Then AddLineBP(ShortTopPt, P0)
        AddLineBP(ShortBottomPt, P1)
        AddLineBP(P0, P1)
        'BELOW IDENTIFIES FRONT SLEEVE FOR ALL TYPES OF NECKLINES
        Select Case udtStyle.FDarts
            ' FDarts 8 uses the princess shoulder line split at MidShoulderPt; every other dart
            ' style uses the plain dolman shoulder line.
            Case 8
                DrawFrontShoulderLineDolmanPrincess(NeckPt, TopWristPt, MidShoulderPt, ShortTopPt)
            Case Else
                DrawFrontShoulderLineDolman(NeckPt, TopWristPt, ShortTopPt)
        End Select
        ' Seam allowance for the sleeve layer only; the caller adds the body seams.
        If udtSetting.SeamAll > 0 Then AddSeams(126, colSleeveShort, True)
    End Sub

    Friend Sub ConvertibleDolmanSleeveBack(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal TopWristPt As Point2d, ByVal BottomWristPt As Point2d, ByVal MidShoulderPt As Point2d, ByVal MidSidePt As Point2d, ByVal BArmDepth As Point2d)

        Dim fButtonSpace As Double = udtSetting.ButtonWidth * 2 + 0.375

        ' Mirror of the front sleeve: +gdRAngle for the hem and the body extension on the + side.
        Locate(NeckPt, ShoulderPt, udtDefault.SleeveShortLen + 6 + gdFShLth, ShortTopPt)
        Locate(ShortTopPt, NeckPt, udtSetting.SleeveHemCir / 2, ShortBottomPt)
        LinePt(ShortTopPt, ShortBottomPt, udtSetting.SleeveHemCir / 2, gdRAngle, ShortBottomPt)
        Select Case udtStyle.KimonoStyle
            Case 1
                FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, MidSidePt, ShortBottomPt)
                AddLineBP(ShortBottomPt, MidSidePt)
            Case 2
                FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, BArmDepth, ShortBottomPt)
                AddLineBP(ShortBottomPt, BArmDepth)
        End Select

        DrawHemline(ShortTopPt, ShortBottomPt)

        P0.X = ShortTopPt.X + fButtonSpace
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If Not udtStyle.ShoulderPlacket Then AddLineBP(ShortTopPt, P0)
        AddLineBP(ShortBottomPt, P1)
        AddLineBP(P0, P1)

        P0.X = ShortTopPt.X + fButtonSpace / 2
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        DrawMarkings(P0, P1)
        ' Layer 127 is the back detachable sleeve, which SheathDolmanBack then moves as a whole.
        gActiveCAD.SetLayer(-1, 127)
        gActiveCAD.SetColor(-1, colSleeveShortBack)
        DrawHemline(ShortTopPt, ShortBottomPt)
        AddLineBP(BottomWristPt, ShortBottomPt)
        AddLineBP(TopWristPt, BottomWristPt)

        fButtonSpace = udtSetting.ButtonWidth + 0.25
        P0.X = ShortTopPt.X - fButtonSpace
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y
        If Not udtStyle.ShoulderPlacket Then AddLineBP(ShortTopPt, P0)
        AddLineBP(ShortBottomPt, P1)
        AddLineBP(P0, P1)

        'BELOW IDENTIFIES BACK SLEEVE FOR ALL TYPES OF NECKLINES
        Select Case udtStyle.BDarts
            Case 5
                DrawBackShoulderLineDolmanPrincess(NeckPt, TopWristPt, MidShoulderPt, ShortTopPt)
            Case Else
                DrawBackShoulderLineDolman(NeckPt, TopWristPt, ShortTopPt)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(127, colSleeveShortBack, True)

    End Sub

    Friend Sub DolmanSleevePlacket(ByVal TopWristPt As Point2d, ByVal BottomWristPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' Draws on the layer and colour given by the caller, so the same placket can go on the
        ' body or on the detachable sleeve.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        Dim ptP0 As New Point2d
        Dim ptP1 As New Point2d
        Dim ptP2 As New Point2d
        Dim ptP3 As New Point2d
        Dim fLegLength As Double

        ' Markings are measured from the bottom of the wrist line: for a 6 wrist, ptP0 is 1.5 up,
        ' ptP2 1.0, ptP1 2.5 and ptP3 3.0.
        fLegLength = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, fLegLength / 4, ptP0)      'EASE/DART
        Locate(BottomWristPt, TopWristPt, fLegLength / 4 - 0.5, ptP2)
        Locate(ptP0, TopWristPt, 1, ptP1)  'PLACKET WIDTH MARKING
        Locate(ptP0, TopWristPt, 1.5, ptP3)

        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim fLength As Double = 4.5
                Locate(ptP0, TopWristPt, fLength, ptP1)
                LinePt(ptP0, ptP1, fLength, gdRAngle, ptP1)
                DrawDartLeg(ptP0, ptP1)
            ' Bias bound: a 3-long slash with two legs to points 0.125 and -0.125 along the wrist
            ' from ptP0, which form a narrow wedge, plus the centre slash.
            Case "Bias Bound"
                Locate(ptP0, TopWristPt, 3, ptP1)
                LinePt(ptP0, ptP1, 3, gdRAngle, ptP1)
                Locate(ptP0, BottomWristPt, 0.125, ptP2)
                DrawDartLeg(ptP1, ptP2)
                FilledEaseCircleMarking(ptP2)
                Locate(ptP0, BottomWristPt, -0.125, ptP2)
                DrawDartLeg(ptP1, ptP2)
                DrawDartLeg(ptP0, ptP1)
            ' With no named placket, the cuff number decides. The listed cuff numbers draw
            ' nothing, cuff 2 draws the same wedge as bias bound, and any other positive cuff gets
            ' ease markings at the four points. SleeveCuff 0 or less draws nothing.
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                        Case 2
                            Locate(ptP0, TopWristPt, 3, ptP1)
                            LinePt(ptP0, ptP1, 3, gdRAngle, ptP1)
                            Locate(ptP0, BottomWristPt, 0.125, ptP2)
                            DrawDartLeg(ptP1, ptP2)
                            FilledEaseCircleMarking(ptP2)
                            Locate(ptP0, BottomWristPt, -0.125, ptP2)
                            DrawDartLeg(ptP1, ptP2)
                            DrawDartLeg(ptP0, ptP1)
                        Case Else
                            FilledEaseCircleMarking(ptP0)
                            EaseCircleMarking(ptP1)
                            EaseRectangleMarking(ptP2)
                            EaseRectangleMarking(ptP3)
                    End Select
                End If
        End Select
    End Sub

    Friend Sub DolmanUnderarmSeamFront(ByVal FArmDepth As Point2d, ByRef FSideWaist As Point2d, ByVal BottomWristPt As Point2d, ByRef MidSidePt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        ' Parameters shadow the module's point fields, but LegLength, P0, P2 and dpP0 used here
        ' are still module fields and are overwritten.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        '  IF KIMONO STYLE
        Select Case udtStyle.KimonoStyle
            ' Kimono style 1 curves the underarm. P0 sits halfway down the side seam, and
            ' MidSidePt sits the same distance along the underarm toward the wrist. For an 8 side
            ' seam both lie 4 from the armhole point.
            Case 1
                LegLength = LINELENGTH(FArmDepth, FSideWaist)
                Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                Locate(FArmDepth, BottomWristPt, LegLength / 2, MidSidePt)

                ' The arc control point is the midpoint of P0 and MidSidePt, moved halfway back
                ' toward the armhole point, so the curve bends into the underarm.
                LocateMid(P0, MidSidePt, P2)
                LegLength = LINELENGTH(FArmDepth, P2)
                Locate(P2, FArmDepth, LegLength / 2, P2)

                AddArcBP(P0, P2, MidSidePt)
                ' The straight underarm to the wrist is left out when the sleeve is detachable
                ' (that sleeve draws its own) or when there is a front yoke.
                If Not udtStyle.SleeveDetachable And Not udtStyle.FYoke Then
                    AddLineBP(BottomWristPt, MidSidePt)
                End If
                ' WaistFit 3 puts the side waist straight below P0 and also updates the global
                ' front side waist. The ByRef parameter passes the change back to the caller's
                ' skirt drawing.
                If udtStyle.WaistFit = 3 Then
                    FSideWaist.X = P0.X
                    gdpFSideWaist.X = FSideWaist.X
                End If
                AddLineBP(FSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(MidSidePt)

            ' Style 2 keeps a straight underarm and marks notches SeamAll along both the underarm
            ' and the side seam from the armhole point.
            Case 2      'non-kimono style

                If Not udtStyle.SleeveDetachable Then AddLineBP(BottomWristPt, FArmDepth)
                Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)             '   creates underarm seam
                ' WaistFit 3 straightens the side seam under the armhole point; this case does not
                ' update the global side waist.
                If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                AddLineBP(FSideWaist, FArmDepth)
                Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)                                        '   creates waist seam
                '   NOW CREATE TAIL
                Locate(FArmDepth, FSideWaist, 3, P0)
                Locate(FArmDepth, BottomWristPt, 3, MidSidePt)
                P2 = LocateMid1(P0, MidSidePt)
                LegLength = LINELENGTH(FArmDepth, P2)
                Locate(P2, FArmDepth, LegLength + 3, P0)                                       '   creates tail design
                DrawMarkings(FArmDepth, P0)                                             '   creates tail design
                CircleMarking(P0)                                                       '   creates tail design
        End Select

    End Sub

    Friend Sub DolmanUnderarmSeamBack(ByVal BArmDepth As Point2d, ByRef BSideWaist As Point2d, ByVal BottomWristPt As Point2d, ByRef MidSidePt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        '  IF KIMONO STYLE
        Select Case udtStyle.KimonoStyle
            ' Mirror of the front: the curved underarm for style 1, controlled by the back yoke
            ' flag.
            Case 1

                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                Locate(BArmDepth, BottomWristPt, LegLength / 2, MidSidePt)
                P2 = LocateMid1(P0, MidSidePt)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, MidSidePt)
                If Not udtStyle.SleeveDetachable And Not udtStyle.BYoke Then
                    AddLineBP(BottomWristPt, MidSidePt)
                End If
                ' WaistFit 3 straightens the back side seam below P0 and updates the global back
                ' side waist.
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = P0.X
                    gdpBSideWaist.X = BSideWaist.X
                End If
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(MidSidePt)

            ' Straight back underarm with SeamAll notches and the same tail marking as the front.
            Case 2      'non-kimono style
                If Not udtStyle.SleeveDetachable Then
                    AddLineBP(BottomWristPt, BArmDepth)
                End If

                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)             '   creates underarm seam
                If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)                                        '   creates waist seam
                '   NOW CREATE TAIL
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, MidSidePt)
                P2 = LocateMid1(P0, MidSidePt)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)                                       '   creates tail design
                DrawMarkings(BArmDepth, P0)                                             '   creates tail design
                CircleMarking(P0)                                                       '   creates tail design

        End Select
    End Sub

    Friend Sub SheathYokedDolmanFront()
        Dim ptBustYokePt, ptYokePt As New Point2d

        Try

            ' This routine does not call GetLayer; it sets layers 131 and 100 directly below.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetExtensions(FExtension, BExtension)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)           'assigns all the values for Front and Back waist (with flat adjustment)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Neckline and neck/shoulder points are calculated rather than drawn, because the
            ' neckline goes on the yoke layer below.
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            ' Armhole depth for the yoked style is half of Cb, not two thirds of Cf, e.g. Cb 16
            ' gives 8.
            Depth = udtMeas.Cb / 2      '  Depth at armhole Notch
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ' The shoulder point takes the neck Y, so the shoulder and sleeve line is level, and
            ' the shoulder length is its horizontal distance.
            ShoulderPt.Y = gdpFNeckPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            'NOW LOCATE MIDPOINT OF SIDESEAM ON CHEST
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The yoke meets the underarm half the side seam length out from the armhole point,
            ' along the line to the wrist.
            Locate(FArmDepth, BottomWristPt, LegLength / 2, ptBustYokePt)  'INTERSECTS SIDE AT BUST LEVEL
            ' The yoke seam reaches centre front (X = 0) 1.5 below the underarm point for yoke
            ' styles 1 and 4. Styles 2 and 3 raise it by FYokeDepth. Other styles leave its Y
            ' unassigned here.
            ptYokePt.X = 0
            Select Case udtStyle.YokeStyle
                Case 1, 4
                    ptYokePt.Y = ptBustYokePt.Y + 1.5
                Case 2, 3
                    ptYokePt.Y = ptBustYokePt.Y + 1.5 - udtSetting.FYokeDepth
            End Select

            ' Layer 131 is the front yoke: neckline, shoulder-to-wrist line, wrist, and the
            ' underarm down to the yoke point.
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            DrawYokeFrontNeckline(ptYokePt.Y, BustAdj)
            AddLineBP(NeckPt, TopWristPt)
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt)
            ' Full wrist circumference, twice the drawn half.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, ptBustYokePt)

            FilledCircleMarking(ptBustYokePt)

            ' Yoke seam: it curves from ptBustYokePt to a point below the shoulder, bulging 0.25
            ' toward centre, then runs straight to centre front (styles 1, 3, 4) or curves the
            ' other way (style 2).
            dpP0.X = ShoulderPt.X
            dpP0.Y = ptBustYokePt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            AddArcBP(dpP0, dpP1, ptBustYokePt)
            Select Case udtStyle.YokeStyle
                Case 1, 3, 4
                    AddLineBP(dpP0, ptYokePt)
                Case 2
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    AddArcBP(dpP0, dpP1, ptYokePt)
            End Select


            ' The body layer 100 repeats the same yoke seam so that yoke and body share one edge.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            DrawAlternateCenterFront(ptYokePt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            DrawBustPt(BustAdj)
            dpP0.X = ShoulderPt.X
            dpP0.Y = ptBustYokePt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            AddArcBP(dpP0, dpP1, ptBustYokePt)
            Select Case udtStyle.YokeStyle
                Case 1, 3, 4
                    AddLineBP(dpP0, ptYokePt)
                    ' Style 4 adds a circle marking 0.5 inside the centre front at the yoke seam.
                    If udtStyle.YokeStyle = 4 Then
                        dpP0.X = ptYokePt.X - 0.5
                        dpP0.Y = ptYokePt.Y
                        CircleMarking(dpP0)
                    End If

                Case 2
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    AddArcBP(dpP0, dpP1, ptYokePt)
            End Select
            ' The side seam below the yoke: a curve to the yoke underarm point for style 1, a
            ' straight line to the armhole point with notches and a tail marking for style 2.
            Select Case udtStyle.KimonoStyle     'FOR KIMONO STYLE
                Case 1
                    'kimono style
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    LocateMid(P0, ptBustYokePt, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)

                    AddArcBP(P0, P2, ptBustYokePt)

                    ' For WaistFit 3 the side waist is aligned under the armhole point, here in
                    ' the curved case too.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0)
                    FilledCircleMarking(ptBustYokePt)
                Case 2

                    AddLineBP(ptBustYokePt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)             '   creates underarm seam
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FSideWaist, FArmDepth)
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)                  '   creates waist seam
                    '   NOW CREATE TAIL
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)   '   creates tail design
                    DrawMarkings(FArmDepth, P0)                '   creates tail design
                    CircleMarking(P0)                         '   creates tail design

            End Select
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()                 'start of waist darts for Sheath
            End If
            ' The skirt is drawn on the body layer, so it joins the piece below the yoke.
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip, 100, colUFront)
            ' Labels are placed 2 above and 4 below the yoke seam so that one lands on each piece.
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = ptYokePt.Y - 2

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = ptYokePt.Y + 4

            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
            If udtStyle.KimonoStyle = 2 Then DrawGusset()
            ' The yoke layer is moved 4 in Y away from the body so the two pieces do not overlap.
            dpP0.X = 0
            dpP0.Y = 4
            SeparatePieces(131, dpP0)

        Catch ex As Exception
            Dim strProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' No Try block here, so exceptions reach the caller.
    ''' </summary>
    Friend Sub SheathYokedDolmanBack()

        Dim ptBustYokePt, ptYokePt As New Point2d
        Dim ptP0, ptP1, ptP2, ptP3 As New Point2d

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)                'assigns all the values for Front and Back waist (with flat adjustment)
        GetHip(FHip, BHip)
        GetExtensions(FExtension, BExtension)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        ' Back yoked armhole depth uses the same Cb / 2 as the front yoked style.
        Depth = udtMeas.Cb / 2                                        '  Depth at armhole Notch
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ' The level back shoulder uses the neck Y. The wrist is placed with gdFShLth from the
        ' front, and the shoulder point is pulled to that shoulder length.
        ShoulderPt.Y = gdpBNeckPt.Y

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        Locate(BArmDepth, BottomWristPt, LegLength / 2, ptBustYokePt)  'INTERSECTS SIDE AT BUST LEVEL
        ' The back yoke seam ends at centre back (X = -gdBodyWidth). Its height uses BYokeDepth
        ' for styles 2 and 3.
        ptYokePt.X = -gdBodyWidth
        Select Case udtStyle.YokeStyle
            Case 1, 4
                ptYokePt.Y = ptBustYokePt.Y + 1.5
            Case 2, 3
                ptYokePt.Y = ptBustYokePt.Y + 1.5 - udtSetting.BYokeDepth
        End Select

        ' Layer 132 is the back yoke; its seam arcs bulge 0.25 the opposite way from the front.
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        DrawYokeBackNeckline(ptYokePt.Y)
        AddLineBP(NeckPt, TopWristPt)

        FilledRectangleMarking(ShoulderPt)
        AddLineBP(TopWristPt, BottomWristPt)

        AddLineBP(BottomWristPt, ptBustYokePt)

        FilledCircleMarking(ptBustYokePt)

        dpP0.X = ShoulderPt.X
        dpP0.Y = ptBustYokePt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, ptBustYokePt)
        Select Case udtStyle.YokeStyle
            Case 1, 3, 4
                AddLineBP(dpP0, ptYokePt)
            Case 2
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                AddArcBP(dpP0, dpP1, ptYokePt)
        End Select


        ' The body layer 104 repeats the yoke seam so both back pieces share it.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(ptYokePt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        dpP0.X = ShoulderPt.X
        dpP0.Y = ptBustYokePt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, ptBustYokePt)
        Select Case udtStyle.YokeStyle
            Case 1, 3, 4
                AddLineBP(dpP0, ptYokePt)
            Case 2
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                AddArcBP(dpP0, dpP1, ptYokePt)
        End Select

        ' Same side seam choices as the front yoked piece, using the back armhole and side waist.
        Select Case udtStyle.KimonoStyle     'FOR KIMONO STYLE
            Case 1
                'kimono style
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                LocateMid(P0, ptBustYokePt, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)

                AddArcBP(P0, P2, ptBustYokePt)

                If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(ptBustYokePt)

            Case 2

                AddLineBP(ptBustYokePt, BArmDepth)
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)             '   creates underarm seam
                If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X
                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)                  '   creates waist seam
                '   NOW CREATE TAIL
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)   '   creates tail design
                DrawMarkings(BArmDepth, P0)                '   creates tail design
                CircleMarking(P0)                         '   creates tail design

        End Select

        ' The wrist placket drawn directly on the active body layer 104, with the same positions
        ' and cases as DolmanSleevePlacket.
        Dim fLegLength As Double = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, fLegLength / 4, ptP0)       'EASE/DART
        Locate(BottomWristPt, TopWristPt, fLegLength / 4 - 0.5, ptP2)
        Locate(ptP0, TopWristPt, 1, ptP1)  'PLACKET WIDTH MARKING
        Locate(ptP0, TopWristPt, 1.5, ptP3)
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim plen As Double = 4.5
                Locate(ptP0, TopWristPt, plen, ptP1)
                LinePt(ptP0, ptP1, plen, gdRAngle, ptP1)
                DrawDartLeg(ptP0, ptP1)
            Case "Bias Bound"
                Locate(ptP0, TopWristPt, 3, ptP1)
                LinePt(ptP0, ptP1, 3, gdRAngle, ptP1)
                Locate(ptP0, BottomWristPt, 0.125, ptP2)
                DrawDartLeg(ptP1, ptP2)
                FilledEaseCircleMarking(ptP2)
                Locate(ptP0, BottomWristPt, -0.125, ptP2)
                DrawDartLeg(ptP1, ptP2)
                DrawDartLeg(ptP0, ptP1)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                        Case 2
                            Locate(ptP0, TopWristPt, 3, ptP1)
                            LinePt(ptP0, ptP1, 3, gdRAngle, ptP1)
                            Locate(ptP0, BottomWristPt, 0.125, ptP2)
                            DrawDartLeg(ptP1, ptP2)
                            FilledEaseCircleMarking(ptP2)
                            Locate(ptP0, BottomWristPt, -0.125, ptP2)
                            DrawDartLeg(ptP1, ptP2)
                            DrawDartLeg(ptP0, ptP1)
                        Case Else
                            FilledEaseCircleMarking(ptP0)
                            EaseCircleMarking(ptP1)
                            EaseRectangleMarking(ptP2)
                            EaseRectangleMarking(ptP3)
                    End Select
                End If
        End Select

        '*************************************FINISH BACK AND SKIRT  *****************************
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        ' Garment type 5 gets no skirt or seam allowances.
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip, 104, colUBack)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = ptYokePt.Y - 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = ptYokePt.Y + 4

        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        ' Body and yoke are both moved to -(SleeveLength + 6) × 2, e.g. -52 for 20, with the yoke
        ' 4 further in Y.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 4
        SeparatePieces(132, dpP0)

        ' Records the X offset used for the back pieces.
        gdBackXOffset = dpP0.X

    End Sub

End Module
