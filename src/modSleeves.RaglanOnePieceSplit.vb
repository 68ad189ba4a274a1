' Drafts sleeve pattern pieces for raglan and split sleeve styles from body measurements, settings
' and bodice points held in module-level variables, and draws them into the active CAD document.
' Each routine computes a cap height and bicep half-widths. It then builds cap and underarm points
' in a frame where x is negative on the back side and positive on the front, and y rises to the
' cap top at SlvLength. Drawing calls use the layer and colour set just before them, so the order
' of SetLayer, drawing and AddSeams matters. Results such as gdSleeveSloperYOffset and
' gdBicepWidth are left in shared globals, and any exception goes to GeneralError with the
' routine's name, read through reflection.
Imports System.Reflection

Partial Module modSleeves

#Region "   Body variables"

#End Region


#Region "   Princess Sleeve variables"

#End Region

    ''' <summary>
    ''' Builds a one-piece raglan sleeve on layer 119. The back and front underarm curves are
    ''' rotated about the cap top, and the bodice raglan points are moved and rotated onto the
    ''' sleeve. The section marked classic elbow is drawn between them, and a detachable lower
    ''' sleeve can go on layer 126.
    ''' </summary>
    Friend Sub RaglanOnePieceSleeve()

        Dim A As Double
        Dim B As Double
        Dim C As Point2d
        Dim D As Point2d
        Dim E As Point2d
        Dim N As Point2d
        Dim O As Point2d
        Dim S As Point2d
        Dim X As Point2d
        Dim Y As Point2d
        Dim Z As Point2d
        Dim dpFMid As Point2d
        Dim dpBMid As Point2d

        Try

            ' Each capline is the bodice armhole length on that side plus 0.15 and the cap ease
            ' setting.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase

            CapHeight = 0.7 - gdCapIncrement
            ' Cap height is the mean capline times CapHeight plus the cap height setting, and each
            ' bicep half is the other leg of a right triangle whose hypotenuse is the capline.
            ' Example: both caplines 10, CapHeight 0.7 and a zero setting give Cap = 7 and BBicep
            ' = √(100 − 49) ≈ 7.14. If Cap exceeds a capline, Math.Sqrt returns NaN.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' Elbow feeds only PtB below. It comes from the measured bicep when the drafted bicep
            ' is wider, otherwise from the drafted bicep less 0.25.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            ' The cap top sits at SlvLength, Cap above the underarm line; this routine also adds
            ' the shoulder height setting.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

            UArmLength = udtSetting.SleeveLength
            ' CenterBicep is the x shift that would centre the bicep on x = 0; it is zero when
            ' both halves match and is later applied to the moved bodice points.
            CenterBicep = -(BBicep - (Bicep / 2))

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4

            ' find point cap 1
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            ' Cap1 is BBicep/8 from the point one eighth of the back half in from the underarm
            ' corner, with (−Bicep/8, SlvLength) as the second point.
            Locate(dpP0, dpP1, Distance, Cap1)

            'find intersection
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            ' FindInt gets PtA–PtB, from the back bicep midpoint toward the elbow depth, and
            ' PtC–PtD, the same pair used for Cap1. Its result in Cap2 is then passed to Locate
            ' with a distance of −0.25 and PtA as the second point.
            FindInt(PtA, PtB, PtC, PtD, Cap2)

            ' locate cap2
            Locate(Cap2, PtA, -0.25, Cap2)
            'locate cap 3
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            ' Cap3 and Cap5 are Bicep/8 from the cap-side points (±Bicep/8, SlvLength). Cap4 is
            ' FBicep/4 from the point three quarters across the front half.
            Locate(dpP0, dpP1, Distance, Cap3)
            'locate cap 4
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            'locate cap5
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)


            ' locate elbow points
            BUArmPt.X = -BBicep
            ' The underarm corners sit at ±each bicep half on UArmLength, and the elbow points at
            ' ±half the elbow circumference on ShldElbow.
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow


            'Add underarm
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            ' BCap1 is the back underarm curve length from BUArmPt to Cap1, with its control point
            ' 0.25 toward centre. Locate then gets the remaining gdBLowerArmLength − BCap1 to
            ' place Cap2 from Cap1 toward Cap3.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Locate(Cap1, Cap3, gdBLowerArmLength - BCap1, Cap2)


            ' Rotate Dart
            DartPoint.X = 0
            DartPoint.Y = SlvLength
            ' The back underarm point, Cap1 and Cap2 are each swung −10° about the cap top (0,
            ' SlvLength). Each LinePt call gets that point's own current distance from the pivot.
            dAngle = DEG2RAD(10)

            LegLength = LINELENGTH(BUArmPt, DartPoint)
            LinePt(DartPoint, BUArmPt, LegLength, -dAngle, BUArmPt)

            LegLength = LINELENGTH(Cap1, DartPoint)
            LinePt(DartPoint, Cap1, LegLength, -dAngle, Cap1)

            LegLength = LINELENGTH(Cap2, DartPoint)
            LinePt(DartPoint, Cap2, LegLength, -dAngle, Cap2)

            ' After the rotation, Cap2 is re-placed on the curve through the three back points at
            ' gdBLowerArmLength and marked with a filled circle, the back notch.
            LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)
            FilledCircleMarking(Cap2)
            AddArcBP(BUArmPt, Cap1, Cap2)

            'move back sloopers to sleeve
            A = Cap2.X - gdpBMidArm.X
            B = Cap2.Y - gdpBMidArm.Y
            DartPoint.X = Cap2.X
            DartPoint.Y = Cap2.Y

            dpP1.X = gdpBShldPt.X + A
            dpP1.Y = gdpBShldPt.Y + B
            dpP2.X = 0
            dpP2.Y = SlvLength + 0.25
            dAngle = CalcAngle(Cap2, dpP1, dpP2)

            C.X = gdpBShldPt.X + A
            C.Y = gdpBShldPt.Y + B
            LegLength = LINELENGTH(DartPoint, C)
            LinePt(DartPoint, C, LegLength, dAngle, C)

            D.X = gdpBNeckPt.X + A
            D.Y = gdpBNeckPt.Y + B
            LegLength = LINELENGTH(DartPoint, D)
            LinePt(DartPoint, D, LegLength, dAngle, D)

            E.X = gdpRaglanBMidNeck.X + A
            E.Y = gdpRaglanBMidNeck.Y + B
            LegLength = LINELENGTH(DartPoint, E)
            LinePt(DartPoint, E, LegLength, dAngle, E)

            N.X = gdpBMidChest.X + A
            N.Y = gdpBMidChest.Y + B
            LegLength = LINELENGTH(DartPoint, N)
            LinePt(DartPoint, N, LegLength, dAngle, N)

            ' Neck points shift by the full CenterBicep and the mid-chest point by half of it.
            D.X = D.X + CenterBicep
            E.X = E.X + CenterBicep
            N.X = N.X + CenterBicep / 2


            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            ' The front mirrors the back: FCap3 is the front underarm curve length, Cap6 completes
            ' gdFLowerArmLength from Cap4 toward Cap5, and the front points turn +13°.
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFLowerArmLength - FCap3, Cap6)


            'Rotate Dart
            DartPoint.X = 0
            DartPoint.Y = SlvLength
            dAngle = DEG2RAD(13)

            LegLength = LINELENGTH(FUarmPt, DartPoint)
            LinePt(DartPoint, FUarmPt, LegLength, dAngle, FUarmPt)


            LegLength = LINELENGTH(Cap4, DartPoint)
            LinePt(DartPoint, Cap4, LegLength, dAngle, Cap4)


            LegLength = LINELENGTH(Cap6, DartPoint)
            LinePt(DartPoint, Cap6, LegLength, dAngle, Cap6)

            LocatePtArc(FUarmPt, Cap4, Cap6, gdFLowerArmLength, Cap6)
            ' A filled rectangle marks the front notch, as the circle marks the back.
            FilledRectangleMarking(Cap6)
            AddArcBP(FUarmPt, Cap4, Cap6)

            'move front sloopers to sleeve
            A = Cap6.X - gdpFMidArm.X
            B = Cap6.Y - gdpFMidArm.Y
            DartPoint.X = Cap6.X
            DartPoint.Y = Cap6.Y

            dpP1.X = gdpFShldPt.X + A
            dpP1.Y = gdpFShldPt.Y + B
            dpP2.X = 0
            dpP2.Y = SlvLength + 1.25
            dAngle = CalcAngle(Cap6, dpP1, dpP2)

            O.X = gdpFShldPt.X + A
            O.Y = gdpFShldPt.Y + B
            LegLength = LINELENGTH(DartPoint, O)
            LinePt(DartPoint, O, LegLength, dAngle, O)

            S.X = gdpFNeckPt.X + A
            S.Y = gdpFNeckPt.Y + B
            LegLength = LINELENGTH(DartPoint, S)
            LinePt(DartPoint, S, LegLength, dAngle, S)

            X.X = gdpRaglanFMidNeck.X + A
            X.Y = gdpRaglanFMidNeck.Y + B
            LegLength = LINELENGTH(DartPoint, X)
            LinePt(DartPoint, X, LegLength, dAngle, X)

            Y.X = gdpFMidChest.X + A
            Y.Y = gdpFMidChest.Y + B
            LegLength = LINELENGTH(DartPoint, Y)
            LinePt(DartPoint, Y, LegLength, dAngle, Y)


            S.X = S.X + CenterBicep
            X.X = X.X + CenterBicep
            Y.X = Y.X + CenterBicep / 2

            S.Y = S.Y
            ' The front raglan edge is a line from S to X, then a curve through Y to Cap6.
            AddLineBP(S, X)
            AddArcBP(X, Y, Cap6)

            'add classic elbow
            O.X = O.X + CenterBicep
            C.X = C.X + CenterBicep

            ' Example: O.X = 2 and C.X = −2 give LegLength 2 and Z.X = 0.
            LegLength = (Math.Abs(O.X - C.X) / 2)
            Z.X = O.X - LegLength
            Z.Y = O.Y

            LocateMid(S, Z, dpFMid)

            ' D is set at the same distance from Z as S, so both legs of the shaping are equal;
            ' dpFMid and dpBMid are the leg midpoints.
            LegLength = LINELENGTH(Z, S)
            Locate(Z, D, LegLength, D)
            LocateMid(D, Z, dpBMid)

            AddLineBP(S, dpFMid)
            ' Z drops 2 before the shared control point is set, so dpP1 sits 1.75 below O and both
            ' curves end at the lowered Z.
            Z.Y = O.Y - 2

            dpP1.X = Z.X
            dpP1.Y = Z.Y + 0.25
            AddArcBP(dpFMid, dpP1, Z)

            AddLineBP(D, dpBMid)
            AddArcBP(dpBMid, dpP1, Z)

            ' The back raglan edge runs as a line from D to E, then a curve through N to Cap2.
            AddLineBP(D, E)
            AddArcBP(E, N, Cap2)
            DrawSleeveUnderarmSeam(SlvLength, XOffset)

            'Add grainline
            dpP0.X = 0
            dpP0.Y = SlvLength - 3
            dpP1.X = 0
            dpP1.Y = SlvLength - 8
            ' The bias grainline runs from 3 to 8 below the cap top on x = 0.
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)


            'Add identification
            dpP0.X = O.X + 1
            dpP0.Y = O.Y - 5
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            ' Seam allowances are added only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If


            ' A detachable sleeve labels layer 126 at 4 above FWristPt, adds its seams and passes
            ' (0, −5) to SeparatePieces.
            If udtStyle.SleeveDetachable Then
                dpP0.X = -1
                dpP0.Y = FWristPt.Y + 4
                gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
                DrawText(dpP0, 126)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(126, colSleeveShort, True)
                End If
                dpP0.X = 0
                dpP0.Y = -5
                SeparatePieces(126, dpP0)
            End If

            ' Cap differences are zeroed here. gdBicepWidth is measured between the rotated
            ' underarm points, so it can differ from Bicep.
            gdCapDiff = 0
            gdBCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

        Catch ex As Exception

            ' Steps after a failing one do not run, so the globals set at the end keep their
            ' earlier values.
            Dim ProcName As String = MethodBase.GetCurrentMethod().Name

            GeneralError(ProcName, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Builds a simpler one-piece raglan sleeve on layer 119. Each bicep half is half the measured
    ''' bicep, not derived from the capline, and the cap top opens into a wedge between curves
    ''' running to neck-width points.
    ''' </summary>
    Friend Sub RaglanOnePieceSleeveNEW()

        Dim pA As Point2d
        Dim C As Point2d
        Dim D As Point2d
        Dim dpBM As Point2d
        Dim dpFM As Point2d
        Dim dpUArmMid As Point2d


        Try
            ' Arm length totals are rebuilt from upper plus lower parts, replacing the shared
            ' values that SplitSleeve also reads.
            gdFArmLength = gdFUpperArmLength + gdFLowerArmLength
            gdBArmLength = gdBUpperArmLength + gdBLowerArmLength

            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase

            ' Same cap formula with a 0.65 factor: caplines of 10 and zero settings give Cap =
            ' 6.5.
            CapHeight = 0.65 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength

            BBicep = udtMeas.Bicep / 2
            FBicep = udtMeas.Bicep / 2
            Bicep = FBicep + BBicep
            CenterBicep = -(BBicep - (Bicep / 2))

            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            ' ShldElbow here uses half the elbow depth setting.
            ShldElbow = UArmLength - (udtSetting.SleeveElbowDepth * 0.5)


            pA.X = 0
            pA.Y = SlvLength

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            ' C and D lie half of each neck length plus 0.25 out from x = 0 at the cap top. dpBM
            ' and dpFM sit 0.25 either side of centre, a 0.5 gap.
            C.X = pA.X - 0.25 - (gdBNeckLength / 2)
            C.Y = pA.Y
            D.X = pA.X + 0.25 + (gdFNeckLength / 2)
            D.Y = pA.Y
            dpBM.X = pA.X - 0.25
            dpBM.Y = pA.Y
            dpFM.X = pA.X + 0.25
            dpFM.Y = pA.Y

            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            'Add underarm  
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)


            ' dpUArmMid starts midway between the underarm corners, e.g. (−7, 10) and (7, 10) give
            ' (0, 10). Locate then moves it by half gdBLowerArmLength, with pA as the second
            ' point.
            LocateMid(BUArmPt, FUarmPt, dpUArmMid)


            Locate(dpUArmMid, pA, gdBLowerArmLength / 2, dpUArmMid)

            'Add Back
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y + 0.1
            ' C is re-placed on the curve from BUArmPt through a control point 0.25 in and 0.1 up,
            ' using the back arm length plus 0.1. The drawn arc bends through a point 0.25 below
            ' C, and P0 at gdBLowerArmLength on it gets the back circle.
            LocatePtArc(BUArmPt, dpP1, C, gdBArmLength + 0.1, C)
            dpP1.X = C.X
            dpP1.Y = C.Y - 0.25
            AddArcBP(BUArmPt, dpP1, C)
            LocatePtArc(BUArmPt, dpP1, C, gdBLowerArmLength, P0)
            FilledCircleMarking(P0)

            ' Lines from dpBM and dpFM to dpUArmMid form the wedge; the arcs from each to C and D
            ' finish the top edge.
            AddLineBP(dpBM, dpUArmMid)
            dpP1.X = dpBM.X - 0.25
            dpP1.Y = dpBM.Y + 0.1
            AddArcBP(dpBM, dpP1, C)

            'Add Front
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y + 0.1
            ' The front repeats the back with mirrored control points and front lengths; P0 is
            ' reused and gets the rectangle marking.
            LocatePtArc(FUarmPt, dpP1, D, gdFArmLength + 0.1, D)
            dpP1.X = D.X
            dpP1.Y = D.Y - 0.25
            AddArcBP(FUarmPt, dpP1, D)
            LocatePtArc(FUarmPt, dpP1, D, gdFLowerArmLength, P0)

            FilledRectangleMarking(P0)


            AddLineBP(dpFM, dpUArmMid)
            dpP1.X = dpFM.X + 0.25
            dpP1.Y = dpFM.Y
            AddArcBP(dpFM, dpP1, D)

            DrawSleeveUnderarmSeam(SlvLength, 0)

            'Add grainline
            dpP0.X = 0
            ' The grainline runs from 0.25 to 2 below dpUArmMid.
            dpP0.Y = dpUArmMid.Y - 0.25
            dpP1.X = 0
            dpP1.Y = dpUArmMid.Y - 2

            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)


            'Add identification
            dpP0.X = 0
            dpP0.Y = FUarmPt.Y - 0.5
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

            ' Unlike the other routines, the sloper offset is set halfway down the cap, and the
            ' cap differences are left as they were.
            gdSleeveSloperYOffset = SlvLength - (Cap / 2)
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)


        Catch ex As Exception

            Dim ProcName As String = MethodBase.GetCurrentMethod().Name

            GeneralError(ProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Drafts a two-piece sleeve: a back piece on layer 119 and a front piece on layer 120 sharing
    ''' the BCap–P0 seam. Cap lengths on each side are summed and compared with the armhole lengths.
    ''' </summary>
    Friend Sub SplitSleeve()

        Dim BCap As Point2d

        Try


            ' GetSleeveCapline supplies both caplines and the height factor; the bicep halves use
            ' the right-triangle rule above.
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)

            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            SlvLength = Cap + udtSetting.SleeveLength

            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))

            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' Bicep 14 with hem 10 gives Wrist 5; Bicep 9 with hem 10 gives 4.5.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

            '   find point cap 1
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            'find intersection
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)

            ' locate cap2
            Locate(Cap2, PtA, -0.25, Cap2)
            'locate cap 3
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            'locate cap 4
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            'locate cap5
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)


            ' locate elbow points
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            GetWristPts(0, BWristPt, FWristPt)

            'Add underarm
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' The control point's y, SlvLength − Cap, equals UArmLength.
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            Locate(Cap1, dpP0, gdBArmBot - BCap1, BCap)
            AddLineBP(Cap1, BCap)

            BCap2 = LINELENGTH(Cap1, BCap)

            ' Armhole type 3 gets neither the ease mark 1.5 from Cap1 nor the circle notch at
            ' BCap; the front matches this below.
            If Not udtStyle.ArmholeType = 3 Then
                Locate(Cap1, Cap3, 1.5, dpEasePt)
                EaseCircleMarking(dpEasePt)

                FilledCircleMarking(BCap)
            End If

            AddLineBP(BUArmPt, BWristPt)

            ' locate back wrist point
            Locate(BWristPt, FWristPt, Wrist * 2 / 3, P0)
            P0.X = P0.X - 0.5
            AddLineBP(BWristPt, P0)
            AddLineBP(BCap, P0)

            dpP0.X = BWristPt.X + 0.5
            dpP0.Y = BUArmPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = BWristPt.Y + 2

            DrawGrainline(dpP0, dpP1)

            'Add top arm front
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, BCap)
            BCap3 = LENGTHOFARC(dpP0, dpP1, BCap)
            gdBCapLength = BCap1 + BCap2 + BCap3

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            AddLineBP(Cap4, Cap5)

            FCap2 = LINELENGTH(Cap4, Cap5)

            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)

            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            If Not udtStyle.ArmholeType = 3 Then
                EaseCircleMarking(Cap4)
                ' The front notch is gdFArmBot − FCap3 from Cap4, with Cap5 as the second point.
                Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                FilledRectangleMarking(dpP1)

            End If

            AddLineBP(FUarmPt, FWristPt)

            ' locate back wrist point
            AddLineBP(P0, FWristPt)

            ' The BCap–P0 seam is drawn again, now on layer 120, closing the front outline.
            AddLineBP(BCap, P0)

            'update table 
            Select Case udtGlobal.iUnits
                Case 0
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' The front grainline, still on layer 120, runs at x = 1 from 1 above the wrist to 2
            ' below the cap top.
            dpP0.X = 1
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 1
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)


            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)

            'Add  Identification
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, 120)
            dpP0.X = Cap1.X
            dpP0.Y = Cap2.Y - 5
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, 119)


            ' Each layer gets seams in its own colour before SeparatePieces receives layer 119 and
            ' (−3, 0).
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(119, dpP0)

        Catch ex As Exception

            Dim ProcName As String = MethodBase.GetCurrentMethod().Name

            GeneralError(ProcName, ex)

        End Try

    End Sub


End Module
