' Drafts three sleeve patterns into the active CAD drawing: a shaped two-piece sleeve, a cape
' sleeve hung from the shoulder, and a two-tier lantern sleeve. Each routine reads cap and armhole
' figures from shared module state (caplines, udtSetting, udtMeas, gdFArmLength, gdBArmLength). It
' computes points in a frame where X is 0 on the sleeve centre line and Y grows toward the cap,
' then draws arcs and lines on layer 119 and, for the two-piece styles, layer 120. Working points
' such as dpP0, dpP1, P0 and the CapN points are shared variables that later steps overwrite, so
' each value only holds until its next assignment. The shaped and lantern routines publish cap
' lengths, cap differences, bicep width and the sloper Y offset to globals. Seams are added only
' when udtSetting.SeamAll is positive.
Partial Module modSleeves
#Region "Variable Declarations"
#End Region

    ''' <summary>
    ''' Builds a back panel (layer 119, negative X) and a front panel (layer 120, positive X) that
    ''' share the centre line X = 0; any exception is passed to GeneralError with this method's name
    ''' instead of propagating.
    ''' </summary>
    Friend Sub ShapedTwoPieceSleeve()
        Try
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap height is the mean capline times the CapHeight ratio plus the extra setting,
            ' e.g. BCapline 10, FCapline 9, CapHeight 0.5 and extra 0 give 9.5 × 0.5 = 4.75.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' A cap of 4 or less counts as a shirt sleeve, so the 4.75 example sets gbShirtSleeve
            ' to False.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            ' Each half-bicep is the other leg of a right triangle whose hypotenuse is the capline
            ' and whose height is Cap: sqrt(100 − 22.5625) ≈ 8.80 back and sqrt(81 − 22.5625) ≈
            ' 7.64 front, Bicep ≈ 16.44. If Cap exceeds a capline, Math.Sqrt returns NaN and every
            ' point built from it becomes NaN.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' Elbow takes 1/8 off the measured bicep when the drafted bicep is wider, otherwise
            ' 1/4 off the drafted bicep; it only feeds PtB.X for the Cap2 construction.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - (1 / 8)
            Else
                Elbow = Bicep - (1 / 4)
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            ' With the example halves, CenterBicep = −(8.80 − 8.22) ≈ −0.58, the offset of the
            ' bicep's midpoint from the centre line.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' Wrist is half the hem circumference unless the bicep is not wider than the hem, e.g.
            ' hem 10 and Bicep 16.44 give Wrist 5.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If
            ' The cap guide points come from lines between underarm-level points and the cap top,
            ' with distances taken as eighths or quarters of the bicep widths.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)    ''Cap1
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            ' Cap2 is the FindInt result for lines PtA–PtB and PtC–PtD, then relocated by −0.25
            ' along the line to PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)    ''Cap2
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)   ' Cap3
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)   ' Cap4
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)   ' Cap5
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            ' UArmLength equals SleeveLength, so the wrist points start at Y = 0.
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = BWristPt.Y
            TopCap.X = 0
            TopCap.Y = SlvLength

            Dim VCenterPt As Point2d, BackPt As Point2d, FrontPt As Point2d
            ' The hem is rebuilt from VCenterPt at elbow height: BackPt starts at (4, 0) and
            ' FrontPt at (−4, 0), each is set ShldElbow from the centre, and the wrist points are
            ' then set off at half the hem circumference by LinePt with ±gdRAngle.
            VCenterPt.X = 0 : VCenterPt.Y = ShldElbow
            BackPt.X = 4 : BackPt.Y = BWristPt.Y
            Locate(VCenterPt, BackPt, ShldElbow, BackPt)
            Locate(BackPt, VCenterPt, udtSetting.SleeveHemCir / 2, P0)
            LinePt(BackPt, P0, udtSetting.SleeveHemCir / 2, -gdRAngle, FWristPt)
            LegLength = LINELENGTH(FUarmPt, FElbowPt)
            LegLength = LegLength + LINELENGTH(FElbowPt, FWristPt)
            ' LegLength is the front underarm-to-elbow-to-wrist length; both hem ends are then
            ' relocated by −(SleeveLength − LegLength) so the side seams work out to the sleeve
            ' length setting.
            Locate(BackPt, VCenterPt, -(udtSetting.SleeveLength - LegLength), BackPt)
            Locate(FWristPt, FElbowPt, -(udtSetting.SleeveLength - LegLength), FWristPt)
            FrontPt.X = -4 : FrontPt.Y = BWristPt.Y
            Locate(VCenterPt, FrontPt, ShldElbow, FrontPt)
            Locate(FrontPt, VCenterPt, udtSetting.SleeveHemCir / 2, P0)
            LinePt(FrontPt, P0, udtSetting.SleeveHemCir / 2, gdRAngle, BWristPt)
            Locate(FrontPt, VCenterPt, -(udtSetting.SleeveLength - LegLength), FrontPt)
            Locate(BWristPt, BElbowPt, -(udtSetting.SleeveLength - LegLength), BWristPt)

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP1.X = BUArmPt.X + 1 / 4
            dpP1.Y = BUArmPt.Y
            ' Back cap curve in three parts: an arc from the underarm (with a guide 1/4 inside),
            ' the straight Cap1–Cap3 segment, and an arc into the cap top; their lengths add up to
            ' gdBCapLength.
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            ' The ease mark sits 1.5 along Cap1→Cap3, and the filled notch sits gdBArmBot − BCap1
            ' along the same segment, since BCap1 of the cap is already used by the first arc.
            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -1 / 4
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            gdBCapLength = BCap1 + BCap2 + BCap3

            ' Create Elbow
            Locate(BElbowPt, BUArmPt, 1, P0)
            ' Each elbow bend is a straight line to 1 unit above the elbow, a straight line from 1
            ' unit below it, and an arc through the 0.75 point joining the two ends.
            Locate(BElbowPt, BUArmPt, 0.75, P2)
            AddLineBP(BUArmPt, P0)
            Locate(BElbowPt, BWristPt, 1, P1)
            AddLineBP(P1, BWristPt)
            AddArcBP(P0, P2, P1)

            Locate(VCenterPt, TopCap, 1, P0)
            Locate(VCenterPt, TopCap, 0.75, P2)
            AddLineBP(TopCap, P0)
            Locate(VCenterPt, FrontPt, 1, P1)
            AddLineBP(P1, FrontPt)
            AddArcBP(P0, P2, P1)
            ' The back hem line runs from FrontPt to BWristPt; the front panel uses BackPt to
            ' FWristPt the same way, crossing over after the hem points were built.
            AddLineBP(FrontPt, BWristPt)

            ' Add Grainline
            dpP0.X = -1
            ' The back grainline is at X = −1, from 1 unit above the elbow to 2 units below the
            ' cap top.
            dpP0.Y = BElbowPt.Y + 1
            dpP1.X = -1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 1 / 4
            dpP1.Y = SlvLength
            ' The front cap mirrors the back with three parts (top arc, Cap4–Cap5 line, arc into
            ' FUarmPt); their lengths add up to gdFCapLength.
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 1 / 4
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            EaseCircleMarking(Cap4)

            Locate(FElbowPt, FUarmPt, 1, P0)
            Locate(FElbowPt, FUarmPt, 0.75, P2)
            AddLineBP(FUarmPt, P0)
            Locate(FElbowPt, FWristPt, 1, P1)
            AddLineBP(P1, FWristPt)
            AddArcBP(P0, P2, P1)

            Locate(VCenterPt, TopCap, 1, P0)
            Locate(VCenterPt, TopCap, 0.75, P2)
            AddLineBP(TopCap, P0)
            Locate(VCenterPt, BackPt, 1, P1)
            AddLineBP(P1, BackPt)
            AddArcBP(P0, P2, P1)
            AddLineBP(BackPt, FWristPt)

            ' Cap ease is cap length minus armhole length, scaled by dUnits; e.g. front 0.6 and
            ' back 0.4 at dUnits 1 round to gdCapDiff 1.0.
            FCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
            BCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
            gdCapDiff = Math.Round((FCapDiff + BCapDiff), 2)

            gdSleeveSloperYOffset = SlvLength
            ' gdBicepWidth is the straight distance between the two underarm points, and
            ' gdSleeveOverarmLength is measured from the cap top down to the final back wrist
            ' point.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.X = 1
            dpP0.Y = BElbowPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = 1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            Call DrawText(dpP0, 120)
            dpP0.X = -3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Back"
            Call DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
            dpP0.X = -3
            dpP0.Y = 0
            ' Layer 119 (the back panel) is passed to SeparatePieces with (−3, 0), after both
            ' panels have their seams.
            SeparatePieces(119, dpP0)
            gdSleeveOverarmLength = SlvLength - BWristPt.Y
        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMsg, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a single cape piece on layer 119 from the bodice neck and shoulder points instead of
    ''' from a sleeve block; it has no error handler, so exceptions reach the caller.
    ''' </summary>
    Friend Sub CapeSleeve()
        Dim VCenterPt As Point2d, FNeckPt As Point2d, BNeckPt As Point2d, FShldPt As Point2d, BShldPt As Point2d
        Dim FArmPitPt As Point2d, FArmBotPt As Point2d, BSleevePt As Point2d
        Dim BackPt As Point2d, FrontPt As Point2d
        Dim ptSleeveCurve As Point2d
        Dim dBell As Double
        Dim dAllow As Double

        ' Create Neckline
        dAllow = udtSetting.SeamAll
        Dim dBust As Double
        ' dBust is only filled by BustCupAdjustment for body type 0; otherwise it stays 0 when
        ' passed to CalcNeckShoulderPoints.
        If udtGlobal.BodyType = 0 Then
            BustCupAdjustment(dBust)
        End If
        CalcNeckline()

        CalcNeckShoulderPoints(dBust)
        Dim dBody1Width As Double, dBody2Width As Double   '---' Prepare for Neckline Dart
        GetChest(dBody1Width, dBody2Width)

        GetSleeveCapline(FCapline, BCapline, CapHeight)
        ' Unlike the other two sleeves, this cap height leaves out udtSetting.SleeveCapHeight.
        Cap = ((BCapline + FCapline) / 2) * CapHeight

        dBell = 0 - udtSetting.FinLength
        ' Both centre-back points sit at X = −gdBodyWidth: BackPt at neck depth below Cb, FrontPt
        ' at the negative fin length, which forms the cape's lower edge.
        BackPt.X = -gdBodyWidth : BackPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        FrontPt.X = -gdBodyWidth : FrontPt.Y = dBell
        FNeckPt.X = gdpFNeckPt.X : FNeckPt.Y = gdpFNeckPt.Y   '---- Rotate with Shoulder
        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        FShldPt.X = gdpFShldPt.X : FShldPt.Y = gdpFShldPt.Y
        BShldPt.X = gdpBShldPt.X : BShldPt.Y = gdpBShldPt.Y
        VCenterPt.X = -dBody1Width
        VCenterPt.Y = udtMeas.Cf / 3 * 2

        GetFrontArmholePoints(FShldPt, VCenterPt, BSleevePt, FArmPitPt, FArmBotPt)

        DrawAlternateCenterBack(BackPt, dBell, dAllow, 0, 119, colSleeve)
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)
        dpP0.X = BackPt.X + 1 / 2
        dpP0.Y = BackPt.Y
        AddArcBP(BackPt, dpP0, BNeckPt)
        Dim dShldSeam As Double
        dShldSeam = LINELENGTH(FNeckPt, FShldPt)
        ' The back shoulder line is set to the front shoulder seam length, so the two seams match
        ' when sewn.
        Locate(BNeckPt, BShldPt, dShldSeam, BShldPt)
        AddLineBP(BNeckPt, BShldPt)

        Dim dX As Double, dY As Double
        ' The front shoulder, neck, armpit and sleeve points all move by the same (dX, dY), so
        ' their shape relative to each other is kept while they are brought to the back shoulder.
        dX = Math.Abs(FShldPt.X - BShldPt.X)
        dY = Math.Abs(FShldPt.Y - BShldPt.Y)
        FShldPt.X -= dX
        FShldPt.Y -= dY
        FNeckPt.X -= dX
        FNeckPt.Y -= dY
        FArmPitPt.X -= dX
        FArmPitPt.Y -= dY
        BSleevePt.X -= dX
        BSleevePt.Y -= dY

        Dim dAngle As Double
        ' The armpit and sleeve points are then turned about FShldPt by the angle from CalcAngle,
        ' each placed dShldSeam from the shoulder.
        dAngle = DEG2RAD(180) - CalcAngle(FShldPt, FNeckPt, BNeckPt)
        LinePt(FShldPt, FArmPitPt, dShldSeam, -dAngle, FArmPitPt)
        LinePt(FShldPt, BSleevePt, dShldSeam, -dAngle, BSleevePt)

        AddArcBP(FShldPt, FArmPitPt, BSleevePt)
        CircleMarking(BSleevePt)
        Locate(BSleevePt, FShldPt, 1 / 4, P0)
        ' The cape's outer line starts 1/4 off BSleevePt at a right angle and runs SleeveLength +
        ' Cap, ending at ptSleeveCurve.
        LinePt(BSleevePt, P0, 1 / 4, gdRAngle, ptSleeveCurve)
        Locate(BSleevePt, ptSleeveCurve, udtSetting.SleeveLength + Cap, ptSleeveCurve)
        AddLineBP(BSleevePt, ptSleeveCurve)

        dpP0.X = FrontPt.X + 1 / 4
        dpP0.Y = FrontPt.Y
        ' The hem arc closes the piece from the fin-length corner, with a guide point 1/4 inside,
        ' to the end of the outer line.
        AddArcBP(FrontPt, dpP0, ptSleeveCurve)

        dpP0.X = BackPt.X + 2
        dpP0.Y = BackPt.Y - 4
        gsPieceName = udtStyleText.SleeveStyle
        Call DrawText(dpP0, 119)
        If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

    End Sub

    ''' <summary>
    ''' Builds an upper sleeve (layer 119) with flared sides and a separate lower band (layer 120)
    ''' whose top edge is drafted from the upper hem arc lengths.
    ''' </summary>
    Friend Sub LanternSleeve()
        Try
            gbShirtSleeve = False
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            ' The cap ratio depends on the armhole type; any other type leaves CapHeight with its
            ' earlier value.
            Select Case udtStyle.ArmholeType
                Case e.Dropped
                    CapHeight = 0.7 - gdCapIncrement
                Case e.Sloped
                    CapHeight = 0.5 - gdCapIncrement
                Case e.HalfDropped
                    CapHeight = 0.3 - gdCapIncrement
            End Select
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' SlvLength here also adds ShoulderHeight, raising the cap top above the shaped
            ' sleeve's.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            Cap0.X = 0
            Cap0.Y = SlvLength
            BUArmPt.X = -(BBicep)
            BUArmPt.Y = UArmLength
            BWristPt.X = -(BBicep)
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FWristPt.X = FBicep
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            LegLength = LINELENGTH(BUArmPt, Cap0)
            ' Cap1 and Cap2 are a third of the way from each underarm point toward the cap top and
            ' split each cap curve into two arcs.
            Locate(BUArmPt, Cap0, LegLength / 3, Cap1)
            dpP0.X = Cap1.X
            dpP0.Y = 0
            ' DartAngle comes from INCHtoRAD with Cap1, the point directly below it at Y = 0, and
            ' 2; the sides are later turned by 2.5 times this angle.
            DartAngle = INCHtoRAD((Cap1), dpP0, 2)

            dpP1.X = BUArmPt.X + 1 / 4
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            EaseCircleMarking(Cap1)

            dpP1.X = -1 / 4
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, Cap1)
            BCap2 = LENGTHOFARC(Cap0, dpP1, Cap1)
            gdBCapLength = BCap1 + BCap2

            LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            ' The side seams are cut to 0.75 of the underarm length, and the remaining 0.25 shows
            ' up in the lower band's width.
            Locate(FUarmPt, FWristPt, UArmLength * 0.75, FWristPt)
            Locate(BUArmPt, BWristPt, UArmLength * 0.75, BWristPt)
            LegLength = LINELENGTH(BUArmPt, BWristPt)
            ' The back side is turned by −2.5 × DartAngle and the front by +2.5 × DartAngle, so
            ' both flare outward from the bicep.
            LinePt(BUArmPt, BWristPt, LegLength, -DartAngle * 2.5, BWristPt)
            AddLineBP(BUArmPt, BWristPt)

            LegLength = LINELENGTH(FUarmPt, Cap0)
            Locate(FUarmPt, Cap0, LegLength / 3, Cap2)
            dpP1.X = 1 / 4
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, Cap2)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap2)
            dpP1.X = FUarmPt.X - 1 / 4
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap2, dpP1, FUarmPt)
            FCap2 = LENGTHOFARC(Cap2, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2
            EaseCircleMarking(Cap2)

            dpP0.X = 1 / 4
            dpP0.Y = SlvLength
            LocatePtArc(Cap2, dpP0, Cap0, gdFArmBot - FCap2, dpP0)
            FilledRectangleMarking(dpP0)

            LegLength = LINELENGTH(FUarmPt, FWristPt)
            LinePt(FUarmPt, FWristPt, LegLength, DartAngle * 2.5, FWristPt)
            AddLineBP(FUarmPt, FWristPt)

            ' Both upper hem arcs dip to (0, BWristPt.Y − 1); their lengths, FArmEase and fEase,
            ' drive the lower band's top edge.
            dpP0.X = FWristPt.X - 1 / 4
            dpP0.Y = FWristPt.Y
            dpP1.X = 0
            dpP1.Y = BWristPt.Y - 1
            AddArcBP(FWristPt, dpP0, dpP1)
            Dim fEase As Double, FArmEase As Double
            FArmEase = LENGTHOFARC(FWristPt, dpP0, dpP1)

            dpP0.X = BWristPt.X + 1 / 4
            dpP0.Y = BWristPt.Y - 0.1
            dpP1.X = 0
            dpP1.Y = BWristPt.Y - 1
            AddArcBP(BWristPt, dpP0, dpP1)
            fEase = LENGTHOFARC(BWristPt, dpP0, dpP1)

            ' Units 0 rounds each difference to 2 places; units 1 scales by dUnits and rounds only
            ' the total. Any other value leaves the globals unchanged.
            Select Case udtGlobal.iUnits
                    ' length of the outer cap curve
                Case 0
                    gdCapDiff = Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = Math.Round((gdBCapLength - gdBArmLength), 2)

                    ' Split the difference "Rule of 5/8"
                    CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)

                    ' Calculate total difference
                    gdCapDiff = gdCapDiff + gdBCapDiff

                ' For example, front 0.5 and back 0.3 give CapDiff (0.5 − 0.3)/2 = 0.1 and
                ' gdCapDiff 0.8.
                Case 1
                    ' length of the outer cap curve
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits

                    ' Split the difference "Rule of 5/8"
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)

                    ' Calculate total difference
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)

            End Select
            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)
            dpP0.X = -2
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle + " Upper Sleeve"
            Call DrawText(dpP0, 119)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            Dim ptBackCurveTop As Point2d, ptFrontCurveTop As Point2d, ptBackCurveTopRef As Point2d, ptFrontCurveTopRef As Point2d
            ' back forearm starting point
            ptBackCurveTop.X = -(udtSetting.SleeveHemCir / 2 + (UArmLength * 0.25))
            ptBackCurveTop.Y = 0
            ptBackCurveTopRef.X = -1 / 4 : ptBackCurveTopRef.Y = 8
            ptFrontCurveTopRef.X = 0 : ptFrontCurveTopRef.Y = 8

            ' Each top corner starts at half the hem plus a quarter of the underarm length and is
            ' placed by LocatePtArc using an upper hem arc length, with reference points at height
            ' 8.
            LocatePtArc(ptFrontCurveTopRef, ptBackCurveTopRef, ptBackCurveTop, fEase, ptBackCurveTop)

            ptFrontCurveTop.X = udtSetting.SleeveHemCir / 2 + (UArmLength * 0.25)
            ptFrontCurveTop.Y = 0
            ptBackCurveTopRef.X = 1 / 4 : ptBackCurveTopRef.Y = 8
            LocatePtArc(ptFrontCurveTopRef, ptBackCurveTopRef, ptFrontCurveTop, FArmEase, ptFrontCurveTop)

            ' The band's top arc passes through (0, 8), and its hem arc rises 2 at the centre
            ' between ±half the hem circumference.
            AddArcBP(ptBackCurveTop, ptFrontCurveTopRef, ptFrontCurveTop)

            dpP0.X = -(udtSetting.SleeveHemCir / 2)
            dpP0.Y = 0
            dpP1.X = 0 : dpP1.Y = 2
            dpP2.X = udtSetting.SleeveHemCir / 2
            dpP2.Y = 0
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = -(udtSetting.SleeveHemCir / 2)
            dpP0.Y = 0
            ' Straight sides join each top corner to its hem end.
            AddLineBP(ptBackCurveTop, dpP0)
            dpP0.X = udtSetting.SleeveHemCir / 2
            dpP0.Y = 0
            AddLineBP(ptFrontCurveTop, dpP0)
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            dpP0.X = 0
            dpP0.Y = 8
            dpP1.X = 0
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = -2
            dpP0.Y = 4
            gsPieceName = udtStyleText.SleeveStyle + " Lower Sleeve"
            Call DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = 0
            dpP0.Y = -6
            ' Layer 120 (the lower band) is passed to SeparatePieces with (0, −6).
            SeparatePieces(120, dpP0)

        Catch ex As Exception
            Dim strMsg As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strMsg, ex)
        End Try
    End Sub

End Module
