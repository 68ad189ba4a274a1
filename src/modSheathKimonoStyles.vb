''' <summary>
''' Drafts paper-pattern pieces from body measurements (udtMeas) and style settings (udtSetting,
''' udtStyle, udtStyleText). It covers sheath bodices with sleeves cut in one with the bodice, plain
''' and with a shoulder-to-waist seam, a raglan-like peasant sleeve, a small diamond piece, and a
''' robe front, collar, sleeve and back. Each front routine gathers widths and depths, draws the
''' neckline and sleeve line, and picks an underarm shape from KimonoStyle. It then hands off to
''' dart, skirt, label, seam and separation helpers, and the back routines follow the same path.
''' Every routine reuses the module's shared Point2d and Double fields as scratch, so values from
''' one call are still visible in the next. The back kimono routines read gdFShLth as set by a front
''' routine, and SheathPeasantFront and KimonoRobeFront call their back counterparts themselves,
''' passing state through FTopWrist, gdFinWrist and the global neck points.
''' </summary>
Module modSheathKimonoStyles

#Region "VB Conversion Constants"
#End Region

#Region "VB Conversion Shared Variables"
    ''' <summary>
    ''' Scratch points shared by every routine; they are module fields, so each call overwrites what
    ''' the previous routine left and nothing is reset between calls.
    ''' </summary>
    Dim dpP0, dpP1, dpP2, P0, P1, P2, P3, P4 As Point2d
    ''' <summary>
    ''' BustAdj is filled by BustCupAdjustment; in the peasant front it is doubled into CfAtNeck,
    ''' and dAngle holds the sleeve tilt in radians (4 degrees front, 3 degrees back).
    ''' </summary>
    Dim FChest, CfAtNeck, BustAdj, dAngle As Double
    ''' <summary>
    ''' Depth is recomputed in most routines as two thirds of udtMeas.Cf, e.g. Cf 15 gives 10; the
    ''' robe front uses its own formula.
    ''' </summary>
    Dim SideDartAngle, BHip, FWDart, BWDart, Depth, BChest, FHip, Cb, HemAllowance, FWaist, BWaist, LegLength As Double
    ''' <summary>
    ''' Filled by GetSkirtFinLength in the sheath routines; the robe routines assign FrontFinLength
    ''' and BackFinLength directly as negative values.
    ''' </summary>
    Dim FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double
    ''' <summary>
    ''' Layer number and color filled by GetLayer and later handed to the skirt-drawing helpers.
    ''' </summary>
    Dim iLayerNum As Integer
    Dim colLayerColor As Color

#End Region

#Region "VB Conversion Shared Variables - User Defined Types"
    Dim BLDartPoint, FLDartPoint, BUDartPoint As Point2d
    Dim BArmDepth, FArmDepth, BMidNeck As Point2d
    Dim ShoulderLeft, ShoulderRight As Point2d
    ''' <summary>
    ''' Copied component by component from the global neck and shoulder points, so moving ShoulderPt
    ''' along the sleeve line leaves gdpFShldPt and gdpBShldPt at their drawn positions.
    ''' </summary>
    Dim NeckPt, ShoulderPt As Point2d
    Dim BSideWaist, SideDartCenter, SideDartPt As Point2d
    Dim SideTop, SideBottom As Point2d
    ''' <summary>
    ''' TopWristPt and BottomWristPt are the two ends of the sleeve hem; FTopWrist keeps the front's
    ''' top wrist so SheathPeasantBack can align its sleeve to the same height.
    ''' </summary>
    Dim FTopWrist, TopWristPt, BottomWristPt, FSideWaist, FUDartPoint As Point2d
    ''' <summary>
    ''' Waist dart legs sit at the dart point's X plus and minus half the dart width, both on Y = 0.
    ''' </summary>
    Dim WaistLeftDart, WaistRightDart As Point2d

#End Region

    ''' <summary>
    ''' Drafts the plain kimono-sleeve front: measures, neckline, one straight sleeve top line
    ''' tilted from the shoulder, wrist line, underarm, then darts, skirt, label, seams and optional
    ''' diamond piece.
    ''' </summary>
    Friend Sub SheathKimonoFront()

        ' Any exception here or in the helpers it calls is reported through GeneralError with this
        ' method's name.
        Try

            GetLayer(iLayerNum, colLayerColor, 1)
            ' Only HemAllowance and FrontFinLength are used later in this routine; the other fin
            ' lengths are filled because the helper fills all of them.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' FSideWaist depends on FChest, FWaist and FHip, so GetChest, GetWaist and GetHip must
            ' run first.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf / 3 * 2
            ' Chest width is negated so the armpit point lies on the negative X side of the center
            ' line, e.g. FChest 10 gives X = -10.
            FArmDepth.X = -FChest

            ' The armpit sits 2 plus Armdrop below Depth, e.g. Depth 10 and Armdrop 1 give Y = 7.
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            ' Zero means the neckline is drawn with no side-dart rotation, unlike the princess
            ' front, which passes a computed angle.
            SideDartAngle = 0
            ' The next lines read gdpFNeckPt and gdpFShldPt after this call, so it must run before
            ' them.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Stored globally because SheathKimonoBack and the back princess routine reuse this
            ' front shoulder length without computing it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The sleeve line runs from the neck through the shoulder for sleeve length plus 6
            ' plus shoulder length, e.g. 22 + 6 + 5 = 33.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            dAngle = DEG2RAD(4)

            ' The front sleeve line is turned by minus 4 degrees; the back routines turn theirs by
            ' plus 3 degrees.
            LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)

            ' Half the sleeve hem circumference is the wrist width of one pattern piece, e.g. a 12
            ' hem circumference gives 6.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

            ' Minus gdRAngle here and plus gdRAngle on the back set the wrist line off the sleeve
            ' line on opposite sides, matching the mirrored front and back.
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            DrawBustPt(BustAdj)
            AddLineBP(NeckPt, TopWristPt)
            ' ShoulderPt is re-placed on the tilted sleeve line at the shoulder length, so the
            ' shoulder mark sits on the line actually drawn.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt)
            ' Front wrist width is doubled and stored globally as the finished wrist size, e.g. 6
            ' gives 12.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            ' Case 1 gives a curved underarm, case 2 a sharp corner with matching marks and the
            ' diamond piece; any other value draws no underarm or side seam.
            Select Case udtStyle.KimonoStyle
                Case 1
                    ' The armpit-to-side-waist length sets the curve size: a length of 8 puts both
                    ' P0 and P1 at distance 4 from FArmDepth.
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
                    P2 = LocateMid1(P0, P1)
                    ' P2 starts at the midpoint of P0 and P1 and is then moved toward FArmDepth by
                    ' half its own distance from the armpit, giving the curve's middle point.
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    AddArcBP(P0, P2, P1)
                    AddLineBP(BottomWristPt, P1)

                    ' P0 is computed before this, so a straight side (WaistFit 3) moves only the
                    ' waist end and the curve still joins at the old P0.
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                    End If

                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0)
                    FilledCircleMarking(P1)
                Case 2
                    AddLineBP(BottomWristPt, FArmDepth)
                    ' The rectangle mark sits one seam allowance along the underarm edge from the
                    ' armpit; the diamond below sits the same allowance down the side.
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FSideWaist, FArmDepth)
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)
                    ' P0 and P1 sit 3 out along the side and underarm; P0 is then re-placed from
                    ' their midpoint P2 at the length from P2 to FArmDepth plus 3, the direction
                    ' passed to DrawMarkings.
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    P2 = LocateMid1(P0, P1)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0)
                    CircleMarking(P0)
            End Select

            ' The shoulder-to-armpit length is stored globally for use outside this routine.
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            ' Garment type 5 gets no skirt and, below, no seam allowances.
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            ' Label 2 right of the shoulder point and 2 above Depth.
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Both conditions are evaluated because And does not short-circuit; seams are added
            ' only when SeamAll is positive.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The diamond piece is drafted only for the corner underarm of case 2, whose marks use
            ' the same diamond, circle and rectangle shapes.
            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If

        Catch ex As Exception
            ' The method name, not the exception type, is passed as the message, so errors thrown
            ' inside helpers are still reported as this routine.
            Dim message = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(message, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Drafts the plain kimono-sleeve back with the same steps as the front, then adds
    ''' wrist-opening marks and moves the piece away. It has no handler of its own, so an exception
    ''' goes to the caller.
    ''' </summary>
    Friend Sub SheathKimonoBack()

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2
        ' Back X runs inward from the body width, e.g. body width 20 and BChest 9 give -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        ' The neckline is drawn with its own piece number 104 before GetLayer is called for layer
        ' code 2.
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' gdFShLth is not set here; it holds the front shoulder length, so a front routine must
        ' have run first.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        dAngle = DEG2RAD(3)

        ' Plus 3 degrees here versus minus 4 on the front.
        LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        AddLineBP(NeckPt, TopWristPt)

        ' ShoulderPt is placed on the tilted sleeve line at the front shoulder length, so front
        ' and back shoulder marks sit the same distance from the neck.
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)

        FilledRectangleMarking(ShoulderPt)

        ' The wrist line is measured from TopWristPt toward ShoulderPt, whereas the front measures
        ' toward NeckPt.
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        AddLineBP(TopWristPt, BottomWristPt)

        Select Case udtStyle.KimonoStyle
            Case 1
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
                P2 = LocateMid1(P0, P1)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, P1)
                AddLineBP(BottomWristPt, P1)

                If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(P1)

            Case 2
                AddLineBP(BottomWristPt, BArmDepth)
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)

                If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                P2 = LocateMid1(P0, P1)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)
        End Select

        ' Back shoulder-to-armpit length, stored globally like the front's gdFArmLength.
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        ' Wrist-opening points are placed along the wrist line: a wrist of 8 puts wristEaseC 2
        ' from the bottom end, wristEaseE at 1.5, and D and F 1 and 1.5 beyond C toward the top.
        Dim wristEaseC, wristEaseD, wristEaseE, wristEaseF As New Point2d, OffsetEase As Double
        OffsetEase = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, OffsetEase / 4, wristEaseC)
        Locate(BottomWristPt, TopWristPt, OffsetEase / 4 - 0.5, wristEaseE)
        Locate(wristEaseC, TopWristPt, 1, wristEaseD)
        Locate(wristEaseC, TopWristPt, 1.5, wristEaseF)

        ' A placket text other than the two listed falls through to the cuff codes.
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim wristEaseG As Double = 4.5
                Locate(wristEaseC, TopWristPt, wristEaseG, wristEaseD)
                LinePt(wristEaseC, wristEaseD, wristEaseG, gdRAngle, wristEaseD)
                DrawDartLeg(wristEaseC, wristEaseD)
            ' Bias binding draws a slit 3 long plus two lines fanning from its tip to points 0.125
            ' either side of wristEaseC.
            Case "Bias Bound"
                Locate(wristEaseC, TopWristPt, 3, wristEaseD)
                LinePt(wristEaseC, wristEaseD, 3, gdRAngle, wristEaseD)
                Locate(wristEaseC, BottomWristPt, 0.125, wristEaseE)
                DrawDartLeg(wristEaseD, wristEaseE)
                FilledEaseCircleMarking(wristEaseE)
                Locate(wristEaseC, BottomWristPt, -0.125, wristEaseE)
                DrawDartLeg(wristEaseD, wristEaseE)
                DrawDartLeg(wristEaseC, wristEaseD)
            Case Else
                ' A cuff code of 0 or less draws no wrist marks at all.
                If udtStyle.SleeveCuff > 0 Then

                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                            ' Do Nothing
                        Case 2
                            Locate(wristEaseC, TopWristPt, 3, wristEaseD)
                            LinePt(wristEaseC, wristEaseD, 3, gdRAngle, wristEaseD)
                            Locate(wristEaseC, BottomWristPt, 0.125, wristEaseE)
                            DrawDartLeg(wristEaseD, wristEaseE)
                            FilledEaseCircleMarking(wristEaseE)
                            Locate(wristEaseC, BottomWristPt, -0.125, wristEaseE)
                            DrawDartLeg(wristEaseD, wristEaseE)
                            DrawDartLeg(wristEaseC, wristEaseD)
                        ' Every other positive code gets four ease marks at C, D, E and F.
                        Case Else
                            FilledEaseCircleMarking(wristEaseC)
                            EaseCircleMarking(wristEaseD)
                            EaseRectangleMarking(wristEaseE)
                            EaseRectangleMarking(wristEaseF)
                    End Select
                End If
        End Select

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        ' Skirt, label, seams and separation follow the same gates as the front.
        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        ' The label sits 3 in from the center back X.
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' Moves the back piece left by twice the sleeve length plus 6, e.g. sleeve 20 gives -52,
        ' so it clears the front and its sleeve.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        ' Stored after the call so other code can find where the back piece was moved.
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts the front split by a seam from the shoulder through the bust point to a waist dart,
    ''' giving a center front piece and a side front piece with the kimono sleeve attached.
    ''' </summary>
    Friend Sub SheathKimonoShoulderPrincessFront()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cf / 3 * 2

            ' The side bust dart is computed first so its angle at FUDartPoint can be passed to
            ' DrawNecklineFront instead of the plain front's zero.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            ' The waist dart is centered on the bust point's X, e.g. X -4 and dart width 2 put the
            ' legs at -3 and -5, both on Y = 0.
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
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            dAngle = DEG2RAD(4)

            LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)

            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' The shoulder seam point lies half the neck-to-shoulder length plus ShoulderDartPos
            ' from the neck, e.g. 5 / 2 + 0.5 = 3.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Both pieces share one shoulder point; the left copy is used for the side front
            ' outline.
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' Center front piece edge: neck to shoulder seam point, down to the bust point, then
            ' down the right dart leg to the waist.
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            ' Matching marks 2 from the bust point on each seam line.
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The side front outline that follows is drawn after GetLayer is called with code 7.
            GetLayer(iLayerNum, colLayerColor, 7)
            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 at 1.75 along the waist leg is the arc's middle point, so the side front seam is
            ' rounded at the bust instead of meeting in a point.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            AddLineBP(ShoulderLeft, P0)
            AddLineBP(WaistLeftDart, P1)
            AddArcBP(P0, P2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' The side front carries the outer shoulder and the whole sleeve top line.
            AddLineBP(ShoulderLeft, ShoulderPt)
            AddLineBP(ShoulderPt, TopWristPt)
            FilledRectangleMarking(ShoulderPt)

            AddLineBP(TopWristPt, BottomWristPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            Select Case udtStyle.KimonoStyle
                Case 1
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
                    P2 = LocateMid1(P0, P1)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)

                    AddArcBP(P0, P2, P1)
                    AddLineBP(BottomWristPt, P1)

                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                    End If

                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0)
                    FilledCircleMarking(P1)
                Case 2
                    AddLineBP(BottomWristPt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)

                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

                    AddLineBP(FSideWaist, FArmDepth)
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    P2 = LocateMid1(P0, P1)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0)
                    CircleMarking(P0)
            End Select

            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            ' Grainline runs 3 in from the armpit, from armpit height to 2 past the fin length.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            ' Measured after any WaistFit 3 move, so it reflects the side seam as drawn.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            If giGarmentType <> 5 Then
                ' The princess skirt gets both dart legs and the bust point so the seam continues
                ' below the waist.
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' The side front label is drawn on piece 102, separate from the center front's 100.
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' Each piece gets its own seam allowance with its own color.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            ' Only the side front is moved, 4 to the left, so the two pieces no longer overlap.
            dpP0.X = -4
            dpP0.Y = 0
            SeparatePieces(102, dpP0)

            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If

        Catch ex As Exception
            Dim message = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(message, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Drafts the back split by a seam from the shoulder through a point at armpit height to the
    ''' waist dart, giving a center back piece and a side back piece with the sleeve.
    ''' </summary>
    Friend Sub SheathKimonoShoulderPrincessBack()

        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        ' The back dart legs sit half the dart width either side of the dart point's X, on Y = 0.
        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0
        ' The dart apex is raised to armpit height after the leg X values are set, so the legs
        ' keep their waist spacing.
        BUDartPoint.Y = BArmDepth.Y

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        GetLayer(iLayerNum, colLayerColor, 2)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        dAngle = DEG2RAD(3)

        LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)

        ' The back shoulder is cut to the front shoulder length before the seam point is found
        ' from it.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' Same split rule as the front: half the shoulder length plus ShoulderDartPos from the
        ' neck.
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

        ShoulderLeft.X = ShoulderRight.X
        ShoulderLeft.Y = ShoulderRight.Y

        AddLineBP(NeckPt, ShoulderLeft)

        ' The center back seam runs from the waist up to the apex and then arcs to the shoulder
        ' through a point 0.25 above the apex in Y.
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        ' The side back outline that follows is drawn after GetLayer is called with code 8.
        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(ShoulderRight, TopWristPt)

        ' Re-placed on the tilted sleeve line so the shoulder mark sits on the drawn edge.
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)

        FilledRectangleMarking(ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)

        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        AddLineBP(TopWristPt, BottomWristPt)


        Select Case udtStyle.KimonoStyle
            Case 1
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
                P2 = LocateMid1(P0, P1)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, P1)
                AddLineBP(BottomWristPt, P1)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                End If
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(P1)
            Case 2
                AddLineBP(BottomWristPt, BArmDepth)
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                End If
                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                P2 = LocateMid1(P0, P1)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)
        End Select


        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        Dim wristEaseC, wristEaseD, wristEaseE, wristEaseF As New Point2d, OffsetEase As Double
        OffsetEase = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, OffsetEase / 4, wristEaseC)
        Locate(BottomWristPt, TopWristPt, OffsetEase / 4 - 0.5, wristEaseE)
        Locate(wristEaseC, TopWristPt, 1, wristEaseD)
        Locate(wristEaseC, TopWristPt, 1.5, wristEaseF)

        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim wristEaseG As Double = 4.5
                Locate(wristEaseC, TopWristPt, wristEaseG, wristEaseD)
                LinePt(wristEaseC, wristEaseD, wristEaseG, gdRAngle, wristEaseD)
                DrawDartLeg(wristEaseC, wristEaseD)
            Case "Bias Bound"
                Locate(wristEaseC, TopWristPt, 3, wristEaseD)
                LinePt(wristEaseC, wristEaseD, 3, gdRAngle, wristEaseD)
                Locate(wristEaseC, BottomWristPt, 0.125, wristEaseE)
                DrawDartLeg(wristEaseD, wristEaseE)
                FilledEaseCircleMarking(wristEaseE)
                Locate(wristEaseC, BottomWristPt, -0.125, wristEaseE)
                DrawDartLeg(wristEaseD, wristEaseE)
                DrawDartLeg(wristEaseC, wristEaseD)
            Case Else
                If udtStyle.SleeveCuff > 0 Then

                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                            ' Do Nothing
                        Case 2
                            Locate(wristEaseC, TopWristPt, 3, wristEaseD)
                            LinePt(wristEaseC, wristEaseD, 3, gdRAngle, wristEaseD)
                            Locate(wristEaseC, BottomWristPt, 0.125, wristEaseE)
                            DrawDartLeg(wristEaseD, wristEaseE)
                            FilledEaseCircleMarking(wristEaseE)
                            Locate(wristEaseC, BottomWristPt, -0.125, wristEaseE)
                            DrawDartLeg(wristEaseD, wristEaseE)
                            DrawDartLeg(wristEaseC, wristEaseD)
                        Case Else
                            FilledEaseCircleMarking(wristEaseC)
                            EaseCircleMarking(wristEaseD)
                            EaseRectangleMarking(wristEaseE)
                            EaseRectangleMarking(wristEaseF)
                    End Select
                End If
        End Select

        ' The side back's seam mirrors the center back's: right waist leg up to the apex, then the
        ' same 0.25 bow to the right shoulder point.
        AddLineBP(WaistRightDart, BUDartPoint)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderRight)

        ' Grainline 4 beyond the armpit X, from 2 above armpit height to 2 past the back fin
        ' length.
        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y + 2
        dpP1.X = BArmDepth.X - 4
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)

        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        If giGarmentType <> 5 Then
            DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If

        ' The center back moves 3 further than the side back, e.g. sleeve 20 gives -55 and -52,
        ' leaving a gap between them.
        dpP0.X = -(3 + (udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws a diamond of half-width 1.5 and half-height 2.5 around the origin, marks its corners,
    ''' adds seams and moves it to (5, 1).
    ''' </summary>
    Friend Sub DrawGusset()

        Dim dpP7 As Point2d

        ' Drawn after GetLayer is called with code 13 and stored as piece 129.
        GetLayer(iLayerNum, colLayerColor, 13)
        dpP7.X = 0
        dpP7.Y = 0

        Dim GussetD, GussetW As Double

        ' Full size 3 wide by 5 tall; the top corner gets a diamond mark, the side corners circles
        ' and the bottom a rectangle.
        GussetD = 2.5
        GussetW = 1.5
        dpP0.X = dpP7.X
        dpP0.Y = dpP7.Y + GussetD
        dpP1.X = dpP7.X - GussetW
        dpP1.Y = dpP7.Y
        AddLineBP(dpP0, dpP1)
        DrawDiamondMarking(dpP0)
        CircleMarking(dpP1)
        dpP0.X = dpP7.X
        dpP0.Y = dpP7.Y + GussetD
        dpP1.X = dpP7.X + GussetW
        dpP1.Y = dpP7.Y
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)
        dpP0.X = dpP7.X
        dpP0.Y = dpP7.Y - GussetD
        dpP1.X = dpP7.X - GussetW
        dpP1.Y = dpP7.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = dpP7.X
        dpP0.Y = dpP7.Y - GussetD
        dpP1.X = dpP7.X + GussetW
        dpP1.Y = dpP7.Y
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)

        'Seams?
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            ' This piece is given colFacingFront and False rather than True as the third argument.
            AddSeams(129, colFacingFront, False)
        End If

        dpP0.X = 5
        dpP0.Y = 1
        SeparatePieces(129, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts the peasant front: body and sleeve are split by a line from the neck to the underarm.
    ''' The sleeve goes on layer 120, and a strip as wide as the sleeve ease is added at center
    ''' front. The routine ends by calling SheathPeasantBack, which finishes the sleeve.
    ''' </summary>
    Friend Sub SheathPeasantFront()

        Dim BNeck3, BNeck4, BNeck5 As New Point2d

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Chest width comes straight from the measurement here, e.g. 36 + 4 ease gives 10.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            ' The side waist is set directly, 0.75 inside the hip width, e.g. FHip 10 gives -9.25.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            ' Width of the extra strip at center front and back, e.g. ChestEase 4 gives 6.
            Dim peasantSleeveCEase As Double = udtSetting.ChestEase * 1.5
            ' Overrides what GetSkirtFinLength left in HemAllowance: the hem width when seams are
            ' on, otherwise 0.
            If udtSetting.SeamAll > 0 Then
                HemAllowance = udtSetting.HemWidth
            Else
                HemAllowance = 0
            End If

            ' Neck and shoulder points come from these two calls rather than DrawNecklineFront,
            ' and the next lines read the globals they leave.
            CalcNeckline()
            CalcNeckShoulderPoints(0)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Front neck height, e.g. Cf 16, neck depth 3 and BustAdj 0.5 give 14.
            CfAtNeck = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2

            ' BNeck3 is where the neckline meets the raglan-like line, offset from the neck point
            ' by fixed amounts plus the neck width and height settings.
            BNeck3.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
            BNeck3.Y = CfAtNeck + 0.8125 + udtSetting.FNeckHeight

            ' Layer 120 is selected directly, so the sleeve lines that follow go to the sleeve
            ' piece.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP1.X = gdpFNeckPt.X + 0.25
            dpP1.Y = CfAtNeck + 1.75
            AddArcBP(gdpFNeckPt, dpP1, BNeck3)

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            ' Saved before the back overwrites TopWristPt, because the sleeve alignment in both
            ' routines needs the front wrist height.
            FTopWrist.X = TopWristPt.X
            FTopWrist.Y = TopWristPt.Y

            ' Any other SleeveSeam text leaves BottomWristPt as the previous routine left it
            ' before LinePt uses it.
            Select Case udtStyleText.SleeveSeam
                Case "Tapered"
                    Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
                Case "Straight"
                    Locate(TopWristPt, NeckPt, Depth, BottomWristPt)
            End Select
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            Dim srcToWrist As Double = LINELENGTH(NeckPt, TopWristPt)

            AddLineBP(TopWristPt, BottomWristPt)
            ' Not doubled here; SheathPeasantBack adds the back wrist and the ease to this value.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt)

            ' The sleeve's top edge reaches from the wrist toward the neck for half the hem
            ' circumference plus the ease.
            Locate(BottomWristPt, TopWristPt, udtSetting.SleeveHemCir / 2 + peasantSleeveCEase, P0)
            AddLineBP(P0, TopWristPt)

            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
            Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
            P2 = LocateMid1(P0, P1)
            LegLength = LINELENGTH(FArmDepth, P2)
            Locate(P2, FArmDepth, LegLength / 2, P2)
            ' The sleeve's underarm curve bows 0.25 through P3; the same curve is drawn again on
            ' the body layer later with P4.
            LocatePtArc(P1, P2, P0, 0.25, P3)
            AddArcBP(P1, P3, P2)
            ' The line from BNeck3 down to the curve is the seam shared by sleeve and body.
            AddLineBP(BNeck3, P2)
            FilledRectangleMarking(P2)

            AddLineBP(BottomWristPt, P1)
            FilledCircleMarking(P1)

            ' Back to the front body layer for the center strip and body outline.
            GetLayer(iLayerNum, colLayerColor, 1)
            BNeck4.X = 0
            BNeck4.Y = CfAtNeck

            BNeck5.X = 0
            BNeck5.Y = FrontFinLength

            ' Top edge of the ease strip, from X = 0 to X = peasantSleeveCEase at neck height.
            dpP0.X = BNeck4.X + peasantSleeveCEase
            dpP0.Y = CfAtNeck
            AddLineBP(BNeck4, dpP0)

            ' Center front sits at the strip's outer edge, from one seam allowance above the neck
            ' down to the hem allowance, and is tagged as a mirror line.
            dpP0.X = BNeck4.X + peasantSleeveCEase
            dpP0.Y = CfAtNeck + udtSetting.SeamAll
            dpP1.X = dpP0.X
            dpP1.Y = BNeck5.Y - HemAllowance
            DrawCF(dpP0, dpP1)
            gActiveCAD.Last(glEHandle0)
            SetMirrorLineXData(glEHandle0)
            dpP0.X = BNeck4.X + peasantSleeveCEase
            dpP0.Y = CfAtNeck / 2
            DrawPlaceOnFoldText(dpP0)

            dpP1.X = BNeck5.X + peasantSleeveCEase
            dpP1.Y = BNeck5.Y
            DrawHemline(BNeck5, dpP1)
            ' With seams on, the strip gets a seam line above its top and a hem line at the hem
            ' allowance.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = BNeck4.X
                dpP0.Y = BNeck4.Y + udtSetting.SeamAll
                dpP1.X = BNeck4.X + peasantSleeveCEase
                dpP1.Y = BNeck4.Y + udtSetting.SeamAll
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = BNeck5.X
                dpP0.Y = BNeck5.Y - HemAllowance
                dpP1.X = BNeck4.X + peasantSleeveCEase
                dpP1.Y = BNeck5.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If

            ' The body neckline arcs from the center point to BNeck3 through a point 0.25 left of
            ' center.
            dpP1.X = -0.25
            dpP1.Y = CfAtNeck
            AddArcBP(BNeck4, dpP1, BNeck3)
            DrawBustPt(BustAdj)
            ' The body's underarm curve runs from P0 to P2, bowing 0.25 through P4.
            LocatePtArc(P0, P2, P1, 0.25, P4)
            AddArcBP(P0, P4, P2)
            AddLineBP(BNeck3, P2)
            FilledRectangleMarking(P2)

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            AddLineBP(FSideWaist, P0)
            FilledCircleMarking(P0)

            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip, iLayerNum, colLayerColor)
            End If

            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = Depth - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The sleeve layer is aligned using the neck-to-wrist pair and a target at X =
            ' peasantSleeveCEase running from the wrist height to Y = 0.
            dpP0.X = peasantSleeveCEase
            dpP0.Y = FTopWrist.Y
            dpP1.X = peasantSleeveCEase
            dpP1.Y = 0
            AlignPieces(120, gdpFNeckPt, FTopWrist, dpP0, dpP1)

            ' Closing line across the strip at wrist height, with a seam line above it when seams
            ' are on.
            dpP0.X = 0
            dpP0.Y = FTopWrist.Y
            dpP1.X = peasantSleeveCEase
            dpP1.Y = FTopWrist.Y
            AddLineBP(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = FTopWrist.Y + udtSetting.SeamAll
                dpP1.X = peasantSleeveCEase
                dpP1.Y = FTopWrist.Y + udtSetting.SeamAll
                DrawHemlineSeam(dpP0, dpP1)
            End If

            ' Grainline at X = 0 from 3 below wrist height to Y = -5.
            dpP0.X = 0
            dpP0.Y = FTopWrist.Y - 3
            dpP1.X = 0
            dpP1.Y = -5
            DrawGrainline(dpP0, dpP1)

            ' Called inside this Try, so a failure in the back is reported under this routine's
            ' name.
            SheathPeasantBack()

        Catch ex As Exception
            Dim message = System.Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(message, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Finishes the peasant pattern: draws the back body with its own ease strip, the back half of
    ''' the sleeve on layer 119 joined to the front's layer 120, and moves back and sleeve apart.
    ''' Relies on FTopWrist and gdFinWrist set by SheathPeasantFront.
    ''' </summary>
    Friend Sub SheathPeasantBack()

        Dim BNeck1, BNeck2 As New Point2d
        Dim wristEaseC, wristEaseD, wristEaseE, wristEaseF As New Point2d, OffsetEase As Double

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        'Sleeve
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        ' BChest, computed just above, and BArmDepth below use the same rule as the peasant front.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2
        ' Back neck height, e.g. Cb 17 and neck depth 1 give 16.
        Cb = udtMeas.Cb - udtSetting.BNeckDepth
        ' The side waist sits 0.75 inside the hip, measured in from the body width, e.g. width 20
        ' and BHip 10 give -10.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Dim peasantSleeveCEase As Double = udtSetting.ChestEase * 1.5
        If udtSetting.SeamAll > 0 Then
            HemAllowance = udtSetting.HemWidth
        Else
            HemAllowance = 0
        End If

        GetLayer(iLayerNum, colLayerColor, 2)

        ' BNeck1 and BNeck2 are the center-back top and hem corners at X = -gdBodyWidth.
        BNeck1.X = -gdBodyWidth
        BNeck1.Y = Cb + udtSetting.BNeckHeight

        BNeck2.X = -gdBodyWidth
        BNeck2.Y = BackFinLength

        ' The back ease strip extends outward, to X less than -gdBodyWidth, mirroring the front
        ' strip that extends past X = 0.
        dpP1.X = BNeck1.X - peasantSleeveCEase
        dpP1.Y = BNeck1.Y
        AddLineBP(BNeck1, dpP1)

        ' Center back at the strip's outer edge, from one seam allowance above the neck to the hem
        ' allowance, tagged as a mirror line.
        dpP0.X = BNeck1.X - peasantSleeveCEase
        dpP0.Y = BNeck1.Y + udtSetting.SeamAll
        dpP1.X = dpP0.X
        dpP1.Y = BNeck2.Y - HemAllowance

        DrawCB(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        ' The hemline stops 0.125 short of the strip's outer edge.
        dpP1.X = BNeck1.X - (peasantSleeveCEase - 0.125)
        dpP1.Y = BNeck2.Y
        DrawHemline(dpP1, BNeck2)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = BNeck1.X
            dpP0.Y = BNeck1.Y + udtSetting.SeamAll
            dpP1.X = BNeck1.X - peasantSleeveCEase
            dpP1.Y = BNeck1.Y + udtSetting.SeamAll
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BNeck2.X
            dpP0.Y = BNeck2.Y - HemAllowance
            dpP1.X = BNeck1.X - peasantSleeveCEase
            dpP1.Y = BNeck2.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = BNeck1.X - (peasantSleeveCEase - 0.25)

        dpP0.Y = BNeck1.Y / 2
        DrawPlaceOnFoldText(dpP0)

        ' Straight part of the back neck, 0.5 in plus BNeckWidth; its end is also the start of the
        ' arc below.
        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP1.Y = Cb + udtSetting.BNeckHeight
        AddLineBP(BNeck1, dpP1)
        LegLength = LINELENGTH(BNeck1, dpP1)

        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP0.Y = Cb + udtSetting.BNeckHeight
        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
        dpP1.Y = Cb + udtSetting.BNeckHeight
        ' Back neck length is the arc length plus the straight part.
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt) + LegLength
        ' BMidNeck splits the neck arc: the first half is drawn on the back body and the second
        ' half on the sleeve.
        LocateMidArc(dpP0, dpP1, NeckPt, BMidNeck)

        LocatePtArc(dpP0, dpP1, NeckPt, 0.25, P0)
        AddArcBP(dpP0, P0, BMidNeck)

        ' Sleeve-back lines go on layer 119 until the body curve below.
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)

        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
        dpP0.Y = Cb + udtSetting.BNeckHeight
        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
        dpP1.Y = Cb + udtSetting.BNeckHeight

        LocatePtArc(NeckPt, dpP1, dpP0, 0.25, P1)
        AddArcBP(BMidNeck, P1, NeckPt)

        ' The back sleeve uses the front shoulder length gdFShLth, so front and back sleeve lines
        ' have equal reach.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Select Case udtStyleText.SleeveSeam
            Case "Tapered"
                Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            Case "Straight"
                Locate(TopWristPt, NeckPt, Depth, BottomWristPt)
        End Select

        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        AddLineBP(TopWristPt, BottomWristPt)

        ' Total wrist is front wrist plus back wrist plus ease, e.g. 6 + 6 + 6 = 18.
        gdFinWrist = gdFinWrist + LINELENGTH(TopWristPt, BottomWristPt) + peasantSleeveCEase

        ' Same underarm curve rule as the front, drawn first on the sleeve layer with P3.
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
        Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
        P2 = LocateMid1(P0, P1)
        LegLength = LINELENGTH(BArmDepth, P2)
        Locate(P2, BArmDepth, LegLength / 2, P2)
        LocatePtArc(P1, P2, P0, 0.25, P3)
        AddArcBP(P1, P3, P2)
        AddLineBP(BottomWristPt, P1)
        FilledCircleMarking(P1)

        ' Shared seam from mid-neck down to the underarm curve.
        AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)

        'Wrist Seam allowance finishing-------------------
        OffsetEase = LINELENGTH(TopWristPt, BottomWristPt)
        ' Same wrist-opening layout as SheathKimonoBack, placed on the back sleeve's wrist line.
        Locate(BottomWristPt, TopWristPt, OffsetEase / 4, wristEaseC)
        Locate(BottomWristPt, TopWristPt, OffsetEase / 4 - 0.5, wristEaseE)
        Locate(wristEaseC, TopWristPt, 1, wristEaseD)
        Locate(wristEaseC, TopWristPt, 1.5, wristEaseF)

        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim wristEaseG As Double = 4.5
                Locate(wristEaseC, TopWristPt, wristEaseG, wristEaseD)
                LinePt(wristEaseC, wristEaseD, wristEaseG, gdRAngle, wristEaseD)
                DrawDartLeg(wristEaseC, wristEaseD)
            Case "Bias Bound"
                Locate(wristEaseC, TopWristPt, 3, wristEaseD)
                LinePt(wristEaseC, wristEaseD, 3, gdRAngle, wristEaseD)
                Locate(wristEaseC, BottomWristPt, 0.125, wristEaseE)
                DrawDartLeg(wristEaseD, wristEaseE)
                FilledEaseCircleMarking(wristEaseE)
                Locate(wristEaseC, BottomWristPt, -0.125, wristEaseE)
                DrawDartLeg(wristEaseD, wristEaseE)
                DrawDartLeg(wristEaseC, wristEaseD)
            Case Else
                If udtStyle.SleeveCuff > 0 Then

                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18
                            ' Do Nothing
                        Case 2
                            Locate(wristEaseC, TopWristPt, 3, wristEaseD)
                            LinePt(wristEaseC, wristEaseD, 3, gdRAngle, wristEaseD)
                            Locate(wristEaseC, BottomWristPt, 0.125, wristEaseE)
                            DrawDartLeg(wristEaseD, wristEaseE)
                            FilledEaseCircleMarking(wristEaseE)
                            Locate(wristEaseC, BottomWristPt, -0.125, wristEaseE)
                            DrawDartLeg(wristEaseD, wristEaseE)
                            DrawDartLeg(wristEaseC, wristEaseD)
                        Case Else
                            FilledEaseCircleMarking(wristEaseC)
                            EaseCircleMarking(wristEaseD)
                            EaseRectangleMarking(wristEaseE)
                            EaseRectangleMarking(wristEaseF)
                    End Select
                End If
        End Select

        ' Back to the body layer for the body's underarm curve, side seam and skirt.
        GetLayer(iLayerNum, colLayerColor, 2)
        LocatePtArc(P0, P2, P1, 0.25, P4)
        AddArcBP(P0, P4, P2)

        AddLineBP(BMidNeck, P2)
        FilledCircleMarking(P2)
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If
        AddLineBP(BSideWaist, P0)
        FilledCircleMarking(P0)
        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip, iLayerNum, colLayerColor)
        End If

        ' The back sleeve is aligned to the front wrist height FTopWrist.Y and X = 0, using the
        ' back's own neck and wrist points.
        dpP0.X = 0
        dpP0.Y = FTopWrist.Y
        dpP1.X = 0
        dpP1.Y = 0
        AlignPieces(119, gdpBNeckPt, TopWristPt, dpP0, dpP1)

        dpP0.X = -2
        dpP0.Y = 2
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)

        'Pattern Pieces-------------------------------------------------------------
        ChangeLayers(119, 120, colUSleeve)

        ' Layer 119 is merged into 120 just above, after the back sleeve is labelled, so the seams
        ' below are added to 120 only.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Cb / 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(120, colUSleeve, True)
        End If

        ' Back moves left by FHip; the sleeve moves right by twice FHip and up 10, with both
        ' offsets kept in globals.
        dpP0.X = -FHip
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        dpP0.X = FHip * 2
        dpP0.Y = 10
        SeparatePieces(120, dpP0)
        gdSleeveSloperXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts a straight robe: front panel with a 5-wide overlap, collar, sleeve and markings, all
    ''' from a few measurements. It sets the neck and shoulder globals that KimonoRobeBack then
    ''' reads, and ends by calling it.
    ''' </summary>
    Friend Sub KimonoRobeFront()

        Dim BNeck4, BNeck6, BNeck7 As New Point2d
        ' These locals are separate from the module's CfAtNeck, which this routine leaves
        ' untouched.
        Dim CfAtNeck, FNeck, CfShoulder As Double

        ' Length is at least 18 and stored negative, e.g. 12 gives -18 and 40 gives -40.
        If udtSetting.FinLength < 18 Then
            FrontFinLength = -18
        Else
            FrontFinLength = -udtSetting.FinLength
        End If

        CfAtNeck = udtMeas.Cf + 2.75
        ' Quarter neck plus fixed offsets, e.g. NeckCir 15 gives 4 - 0.5 + 0.375 = 3.875.
        FNeck = (udtMeas.NeckCir + 1) / 4 - 0.5 + 0.375
        ' Hip and chest widths get 3 extra beyond the quarter with ease.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3

        ' Shoulder-to-armhole depth is 67 percent of the neck height, e.g. 20 gives 13.4.
        CfShoulder = CfAtNeck * 0.67
        Depth = udtMeas.Cf / 3 * 2 + 1 - udtMeas.Cb / 2

        ' BHip is used as the front shoulder width, the distance from neck point to shoulder
        ' point.
        BHip = FHip
        ' Overwrites the shared sleeve length setting, e.g. gdShWrist 35 gives 20; later code
        ' reading udtSetting.SleeveLength sees this value.
        udtSetting.SleeveLength = (gdShWrist - 5) / 2 + 5
        gdpFNeckPt.X = -FNeck
        gdpFNeckPt.Y = CfAtNeck
        ' The shoulder is level with the neck, BHip further out.
        gdpFShldPt.X = gdpFNeckPt.X - BHip
        gdpFShldPt.Y = gdpFNeckPt.Y
        gdpBNeckPt.X = -(gdBodyWidth - FNeck)
        gdpBNeckPt.Y = gdpFNeckPt.Y
        ' Back neck top is 1.625 below the neck point height.
        Cb = gdpBNeckPt.Y - 1.625

        'Find Back Neck Distance
        dpP0.X = -gdBodyWidth
        ' Back neck length is measured along the arc from center back through gdpBNeckPt; the
        ' collar length below uses it.
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = Cb
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, gdpBNeckPt)

        'KimonoCollar
        gActiveCAD.SetLayer(-1, 116)
        ' Collar lines go to layer 116 with the collar color.
        gActiveCAD.SetColor(-1, colUCollar)
        ' Collar grainline from 1 inside the neck point toward (6, -12), stopping 3 short of that
        ' end.
        dpP0.X = gdpFNeckPt.X + 1
        dpP0.Y = gdpFNeckPt.Y
        dpP1.X = 6
        dpP1.Y = -12
        Locate(dpP1, dpP0, 3, dpP1)
        DrawGrainline(dpP0, dpP1)

        dpP0.X = 5
        dpP0.Y = -12
        ' The collar's long edge follows the front edge from the neck point to (5, -12).
        AddLineBP(gdpFNeckPt, dpP0)
        ' The negative distance sets the collar end the back neck length from the neck point, away
        ' from (5, -12).
        Locate(gdpFNeckPt, dpP0, -gdBNeckLength, P0)
        ' The collar is 2.5 wide at the back end and 3.5 wide at the (5, -12) end.
        Locate(P0, gdpFNeckPt, 2.5, P1)
        LinePt(P0, P1, 2.5, gdRAngle, P1)
        AddLineBP(P0, gdpFNeckPt)
        AddLineBP(P0, P1)
        dpP0.X = 5
        dpP0.Y = -12
        Locate(dpP0, gdpFNeckPt, 3.5, P2)
        LinePt(dpP0, P2, 3.5, -gdRAngle, P2)
        AddLineBP(dpP0, P2)
        AddLineBP(P1, P2)
        dpP0.X = 5
        dpP0.Y = -12
        ' Arc markings at the wide collar end.
        Locate(dpP0, P2, 0.25, dpP1)
        Locate(P2, P1, 2.5, dpP2)
        DrawArcMarkings(dpP0, dpP1, dpP2)
        CircleMarking(gdpFNeckPt)

        'Collar Marking
        dpP0.X = 0
        ' FindInt is given two points on Y = 0 and the collar edge line; BNeck4 is the result, and
        ' BNeck7 lies 3 from it toward the collar end.
        dpP0.Y = 0
        dpP1.X = -1
        dpP1.Y = 0
        P1.X = 5
        P1.Y = -12
        FindInt(dpP0, dpP1, gdpFNeckPt, P1, BNeck4)
        CircleMarking(BNeck4)
        Locate(BNeck4, P0, 3, BNeck7)
        CircleMarking(BNeck7)

        'Kimono Sleeve
        gActiveCAD.SetLayer(-1, 119)
        ' Sleeve lines go to layer 119 with the sleeve color.
        gActiveCAD.SetColor(-1, colSleeve)
        dpP0.X = gdpFShldPt.X
        dpP0.Y = gdpFNeckPt.Y - CfShoulder
        AddLineBP(dpP0, gdpFShldPt)
        dpP0.X = gdpFShldPt.X - udtSetting.SleeveLength
        dpP0.Y = gdpFShldPt.Y
        AddLineBP(dpP0, gdpFShldPt)
        gActiveCAD.Last(glEHandle0)
        ' The last entity, the sleeve top line, is tagged with a copy count of 3.
        SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = gdpFShldPt.X
        dpP0.Y = gdpFNeckPt.Y - CfShoulder
        dpP1.X = gdpFShldPt.X - 1
        ' The sleeve hem reaches 80 percent of the fin length; LegLength is half that, e.g. fin
        ' -30 gives -24 and 12.
        dpP1.Y = FrontFinLength * 0.8
        LegLength = Math.Abs(FrontFinLength * 0.8 / 2)
        Locate(dpP0, dpP1, LegLength, P0)
        dpP0.X = gdpFShldPt.X - udtSetting.SleeveLength
        dpP0.Y = gdpFShldPt.Y
        dpP1.X = gdpFShldPt.X - udtSetting.SleeveLength
        dpP1.Y = gdpFNeckPt.Y - CfShoulder
        ' A notch 8 down the sleeve's outer edge, and one where the sleeve meets the armhole
        ' depth.
        Locate(dpP0, dpP1, 8, BNeck6)
        dpP0.X = BNeck6.X + 0.25
        dpP0.Y = BNeck6.Y
        DrawNotch(BNeck6, dpP0)
        dpP0.X = gdpFNeckPt.X - BHip - 0.25
        dpP0.Y = gdpFNeckPt.Y - CfShoulder
        dpP1.X = gdpFNeckPt.X - BHip
        dpP1.Y = gdpFNeckPt.Y - CfShoulder
        DrawNotch(dpP0, dpP1)
        dpP0.X = gdpFShldPt.X - udtSetting.SleeveLength
        dpP0.Y = gdpFShldPt.Y
        dpP1.X = gdpFShldPt.X - udtSetting.SleeveLength
        dpP1.Y = P0.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdpFShldPt.X
        dpP0.Y = gdpFNeckPt.Y - CfShoulder
        dpP1.X = gdpFShldPt.X - 1
        dpP1.Y = FrontFinLength * 0.8
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdpFShldPt.X - 1
        dpP0.Y = FrontFinLength * 0.8
        dpP1.X = gdpFShldPt.X - udtSetting.SleeveLength
        dpP1.Y = P0.Y - 0.25
        dpP2.X = gdpFShldPt.X - udtSetting.SleeveLength
        dpP2.Y = P0.Y
        ' The sleeve hem is an arc from the inner lower corner to the outer edge, dipping 0.25
        ' below P0's height.
        AddArcBP(dpP0, dpP1, dpP2)

        ' Front panel lines go to layer code 1; the collar match circles are repeated there.
        GetLayer(iLayerNum, colLayerColor, 1)
        CircleMarking(gdpFNeckPt)
        CircleMarking(BNeck4)
        CircleMarking(BNeck7)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        ' Center front at X = 0 down to the fin length; the overlap reaches X = 5 from Y = -12
        ' down.
        DrawCF(dpP0, dpP1)
        dpP0.X = 5
        dpP0.Y = -12
        dpP1.X = 5
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = 5
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = 5
        dpP0.Y = -12
        AddLineBP(gdpFNeckPt, dpP0)
        AddLineBP(gdpFNeckPt, gdpFShldPt)
        ' The side runs down from the shoulder at X = neck point minus BHip to the hem.
        dpP0.X = gdpFNeckPt.X - BHip
        dpP0.Y = gdpFNeckPt.Y
        dpP1.X = gdpFNeckPt.X - BHip
        dpP1.Y = gdpFNeckPt.Y - CfShoulder
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdpFNeckPt.X - BHip
        dpP0.Y = gdpFNeckPt.Y - CfShoulder
        dpP1.X = gdpFNeckPt.X - BHip
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdpFNeckPt.X - BHip
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = -5
        dpP0.Y = FrontFinLength
        dpP1.X = -4.75
        dpP1.Y = FrontFinLength
        dpP2.X = 5
        dpP2.Y = FrontFinLength + 5
        DrawArcMarkings(dpP0, dpP1, dpP2)
        dpP0.X = gdpFNeckPt.X - BHip + 0.25
        dpP0.Y = gdpFNeckPt.Y - CfShoulder
        dpP1.X = gdpFNeckPt.X - BHip
        dpP1.Y = gdpFNeckPt.Y - CfShoulder
        ' Notches at armhole depth and at Y = 0 on the side; KimonoRobeBack places notches at the
        ' same heights.
        DrawNotch(dpP0, dpP1)
        dpP0.X = gdpFNeckPt.X - BHip
        dpP0.Y = 0
        dpP1.X = gdpFNeckPt.X - BHip + 0.25
        dpP1.Y = 0
        DrawNotch(dpP0, dpP1)

        ' Labels at Y = CfShoulder for the front, collar and sleeve pieces.
        dpP0.X = -8
        dpP0.Y = CfShoulder
        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)
        dpP0.X = gdpFNeckPt.X + 2.5
        dpP0.Y = CfShoulder
        gsPieceName = "Kimono Collar"
        DrawText(dpP0, 116)
        dpP0.X = gdpFNeckPt.X - BHip - 5
        dpP0.Y = CfShoulder
        gsPieceName = "Kimono Sleeve"
        DrawText(dpP0, 119)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(100, colUFront, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If
        ' Collar moves right 5 and sleeve left 7 so they clear the front.
        dpP0.X = 5
        dpP0.Y = 0
        SeparatePieces(116, dpP0)
        dpP0.X = -7
        dpP0.Y = 0
        SeparatePieces(119, dpP0)

        ' The back depends on gdpBNeckPt and gdpFNeckPt set above, so it is called only after
        ' them.
        KimonoRobeBack()

    End Sub

    ''' <summary>
    ''' Drafts the robe back as a rectangle on the fold: neck arc, level shoulder, side with notches
    ''' matching the front, and hem, then moves it aside. Needs the neck globals set by
    ''' KimonoRobeFront.
    ''' </summary>
    Friend Sub KimonoRobeBack()

        ' Same minimum-18, negative-length rule as the front.
        If udtSetting.FinLength < 18 Then
            BackFinLength = -18
        Else
            BackFinLength = -udtSetting.FinLength
        End If

        Depth = udtMeas.Cf / 3 * 2
        ' Recomputed with the same formula as the front's FHip, so back width matches the front.
        BHip = ((udtMeas.HipCir + udtSetting.HipEase) / 4) + 3
        FChest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 3
        ' gdpFNeckPt.Y holds the front's CfAtNeck, so this equals the front's CfShoulder and the
        ' side notches line up.
        Dim CfShoulder As Double = gdpFNeckPt.Y * 0.67
        ' The back neck height here comes from the measurements, not from the 1.625 offset the
        ' front used for the collar length.
        Cb = udtMeas.Cb - udtSetting.BNeckDepth
        ' The back shoulder goes the other way in X from the front's, BHip from the back neck
        ' point.
        gdpBShldPt.X = gdpBNeckPt.X + BHip
        gdpBShldPt.Y = gdpBNeckPt.Y

        'Draw Back Neckline
        GetLayer(iLayerNum, colLayerColor, 2)

        'Draw Center Back Centerline
        dpP0.X = -gdBodyWidth
        ' Center back extends one seam allowance beyond the neck at the top and the hem at the
        ' bottom.
        dpP0.Y = Cb + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = BackFinLength - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        'Foldline text
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = Cb / 2
        DrawFoldlineText(dpP0)

        'Draw Back Neckline
        dpP0.X = -gdBodyWidth
        ' Neck arc from center back, through the point 0.5 in, to the back neck point.
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = Cb
        AddArcBP(dpP0, dpP1, gdpBNeckPt)

        'Draw Back Shoulder Line
        AddLineBP(gdpBNeckPt, gdpBShldPt)
        ' The side drops from the shoulder by CfShoulder to the armhole depth.
        dpP1.X = gdpBNeckPt.X + BHip
        dpP1.Y = gdpBNeckPt.Y - CfShoulder
        AddLineBP(gdpBShldPt, dpP1)

        'Draw Back Bottom
        dpP0.X = -gdBodyWidth
        ' Hem line from center back to the side.
        dpP0.Y = BackFinLength
        dpP1.X = gdpBNeckPt.X + BHip
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)

        'Draw Back SideSeam
        dpP0.X = gdpBNeckPt.X + BHip
        dpP0.Y = gdpBNeckPt.Y - CfShoulder
        dpP1.X = gdpBNeckPt.X + BHip
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdpBNeckPt.X + BHip - 0.25
        dpP0.Y = gdpBNeckPt.Y - CfShoulder
        dpP1.X = gdpBNeckPt.X + BHip
        dpP1.Y = gdpBNeckPt.Y - CfShoulder
        DrawNotch(dpP0, dpP1)
        dpP0.X = gdpBNeckPt.X + BHip - 0.25
        dpP0.Y = 0
        dpP1.X = gdpBNeckPt.X + BHip
        dpP1.Y = 0
        DrawNotch(dpP0, dpP1)

        ' Label 2 in from center back at armhole-depth height.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CfShoulder
        gsPieceName = "Kimono Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' Moves the back left by 20 plus the absolute value of FChest minus FHip plus gdShWrist,
        ' e.g. 13, 14 and 30 give -49.
        dpP0.X = -(20 + Math.Abs(FChest - FHip + gdShWrist))
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

    End Sub

End Module
