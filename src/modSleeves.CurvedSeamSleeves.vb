' Drafts curved-seam sleeve patterns in two or three pieces on the active CAD drawing, with both
' routines sharing one recipe. The cap height and the back and front bicep widths come from the
' caplines filled by GetSleeveCapline. Five cap points are then placed with Locate and FindInt,
' and the back seam points are swung about a pivot at elbow height before the outlines are drawn.
' The cap segment lengths are summed into gdBCapLength and gdFCapLength and compared with
' gdBArmLength and gdFArmLength to set gdCapDiff and the offset of the top notch. Every point,
' size and result is a module-level field shared with the rest of modSleeves, so udtSetting,
' udtMeas and the armhole globals must be filled before either routine runs.
Option Strict Off
Option Explicit On

Partial Module modSleeves

    ''' <summary>
    ''' Draws the back piece on layer 119 and the front piece on layer 120, adds seam allowances
    ''' when udtSetting.SeamAll is positive, then calls SeparatePieces for layer 119. X is negative
    ''' toward the back and positive toward the front, with x = 0 at the cap top.
    ''' </summary>
    Friend Sub TwoPcCurvedSeamSleeve()
        Dim dPt2 As Point2d, dPt1 As Point2d, dPt3 As Point2d, dPt4 As Point2d
        Try

            GetSleeveCapline(FCapline, BCapline, CapHeight)

            ' Cap height is the average capline times CapHeight plus the extra cap height; for
            ' BCapline 8, FCapline 7, CapHeight 0.5 and SleeveCapHeight 0.5 it is 7.5 * 0.5 + 0.5
            ' = 4.25.
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            ' Each bicep half is the horizontal leg of a right triangle whose hypotenuse is the
            ' capline and whose height is Cap: sqrt(64 - 18.06) ≈ 6.78 at the back and sqrt(49 -
            ' 18.06) ≈ 5.56 at the front. A capline shorter than Cap makes Math.Sqrt return NaN,
            ' which then carries into every later point.
            BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            ' Elbow stays just under the bicep: a drafted 12.34 against a measured 12 gives
            ' 11.875, otherwise the drafted width less 1/4. It only sets the x of PtB.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' SlvLength is the y of the cap top. UArmLength, the underarm line, equals the sleeve
            ' length, so the wrist points land at y = 0.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth


            ' Cap1 lies BBicep/8 along the line from a point 1/8 of the back width in from the
            ' back underarm toward the point Bicep/8 left of the cap top.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            ' Cap2 is taken from the lines PtA-PtB and PtC-PtD, then Locate is called with -0.25
            ' toward PtA and writes back into Cap2 itself.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            ' Cap3 uses the same back line from its top end, Bicep/8 along it.
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            ' The front line runs from 3/4 of FBicep on the underarm line to Bicep/8 right of the
            ' top. Cap4 is FBicep/4 along it from the bottom, and Cap5 is Bicep/8 along it from
            ' the top.
            dpP0.X = ((FBicep / 2) + (FBicep / 4))
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = ((FBicep / 2) + (FBicep / 4))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            Wrist = udtSetting.SleeveHemCir / 2
            ' Both elbow halves are half the elbow circumference, so the elbow points sit
            ' symmetrically about x = 0, and each wrist point is 0.5 further out; an elbow
            ' circumference of 12 gives wrist x of -6.5 and 6.5.
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            BWristPt.X = BElbowPt.X - 0.5
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = FElbowPt.X + 0.5
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            LegLength = LINELENGTH(BWristPt, FWristPt)

            ' dPt2 sits a third of the wrist width in from the back wrist, and dPt1 sits the hem
            ' circumference less that third in from the front wrist; a width of 13 and a hem of 10
            ' give dPt2.x ≈ -2.17 and dPt1.x ≈ 0.83.
            dPt2.X = BWristPt.X + (LegLength / 3)
            dPt2.Y = BWristPt.Y
            dPt1.X = FWristPt.X - (udtSetting.SleeveHemCir - (LegLength / 3))
            dPt1.Y = FWristPt.Y
            ' LocateMid of the two gives dPt3 (x ≈ -0.67), which is then raised to elbow height to
            ' serve as the pivot; dAngle is measured at dPt3 between dPt2 and dPt1.
            LocateMid(dPt2, dPt1, dPt3)
            dPt3.Y = BElbowPt.Y
            dAngle = CalcAngle(dPt3, dPt2, dPt1)

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' Each LinePt call gets a point's own distance from dPt3 plus dAngle and writes into
            ' that same point, so the back points are swung about dPt3 at unchanged distance
            ' before any back line uses them.
            LegLength = LINELENGTH(dPt3, BUArmPt)
            LinePt(dPt3, BUArmPt, LegLength, dAngle, BUArmPt)
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap
            LegLength = LINELENGTH(dPt3, dpP1)
            LinePt(dPt3, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(dPt3, Cap1)
            LinePt(dPt3, Cap1, LegLength, dAngle, Cap1)
            ' BCap1, BCap2 and BCap3 are the three back cap segment lengths that are summed into
            ' gdBCapLength.
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            ' The back cap line ends 0.23 right of Cap2, and that end is swung like the other back
            ' points; the ease circle goes 1 unit from it toward Cap1.
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            LegLength = LINELENGTH(dPt3, dpP0)
            LinePt(dPt3, dpP0, LegLength, dAngle, dpP0)
            AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)
            Locate(dpP0, Cap1, 1, dpEasePt)
            EaseCircleMarking(dpEasePt)


            ' P0 lies along Cap1 toward dpP0, at the part of gdBArmBot not already covered by the
            ' arc length BCap1.
            Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)
            LegLength = LINELENGTH(dPt3, BElbowPt)
            LinePt(dPt3, BElbowPt, LegLength, dAngle, BElbowPt)

            ' The back seam arc uses the rotated underarm, elbow and wrist points, so it must come
            ' after all three LinePt calls.
            LegLength = LINELENGTH(dPt3, BWristPt)
            LinePt(dPt3, BWristPt, LegLength, dAngle, BWristPt)
            AddArcBP(BUArmPt, BElbowPt, BWristPt)

            ' dPt4 is taken on the front seam arc through FWristPt, FElbowPt and FUarmPt with 2 as
            ' the distance argument, and it ends the curved seam drawn from dpP0 through dPt3.
            LocatePtArc(FWristPt, FElbowPt, FUarmPt, 2, dPt4)

            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            AddArcBP(dpP0, dPt3, dPt4)

            AddLineBP(BWristPt, FWristPt)

            AddLineBP(dPt4, FWristPt)
            dpP2.X = BWristPt.X + 1.5
            dpP2.Y = BElbowPt.Y - 1
            dpP1.X = BWristPt.X + 1.5
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP2, dpP1)

            ' The layer-120 piece, labelled Sleeve Front, gets its own curved seam from the
            ' unrotated Cap2 end through dPt3 to dPt4.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            AddArcBP(FUarmPt, FElbowPt, dPt4)

            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            AddArcBP(dpP1, dPt3, dPt4)

            ' BCap3 adds the straight run from the Cap2 end to Cap3 to the arc from Cap3 to the
            ' cap top at (0, SlvLength); the middle point 0.25 to the left steers that arc.
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength
            gdBCapLength = BCap1 + BCap2 + BCap3


            ' The front cap mirrors the back: an arc from the top to Cap5, a straight line from
            ' Cap5 to Cap4, and an arc from Cap4 to FUarmPt, giving FCap1 + FCap2 + FCap3.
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
            EaseCircleMarking(Cap4)
            ' The filled marker goes gdFArmBot - FCap3 from Cap4 toward Cap5; an armhole bottom of
            ' 3.5 against an FCap3 of 2.75 puts it 0.75 along.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)


            ' In inches, front excess 0.30 and back excess 0.20 give CapDiff (0.30 - 0.20) / 2 =
            ' 0.05 and a total gdCapDiff of 0.50. In cm, the excesses are scaled by
            ' udtGlobal.dUnits while CapDiff uses the unscaled lengths. Any other iUnits value
            ' leaves all three globals unchanged.
            Select Case udtGlobal.iUnits
                Case 0 'inches

                    gdCapDiff = System.Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = System.Math.Round((gdBCapLength - gdBArmLength), 2)
                    CapDiff = System.Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1 'cm
                    gdCapDiff = CDbl((gdFCapLength - gdFArmLength) * udtGlobal.dUnits)
                    gdBCapDiff = CDbl((gdBCapLength - gdBArmLength) * udtGlobal.dUnits)
                    CapDiff = System.Math.Round((((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2), 3)
                    gdCapDiff = System.Math.Round(CDbl(gdCapDiff + gdBCapDiff), 2)

            End Select


            gdSleeveSloperYOffset = SlvLength

            ' The bicep width is measured from the rotated back underarm to the front underarm.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' The grainline and the top notch both sit at x = -CapDiff, so a CapDiff of 0.05 moves
            ' them 0.05 toward the back.
            dpP0.X = -CapDiff
            dpP0.Y = dPt3.Y + 2
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)


            ' gsPieceName is a shared field, so it is set right before each DrawText call; the
            ' number passed matches the piece's layer.
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, 120)

            dpP0.X = Cap1.X + 0.5
            dpP0.Y = Cap2.Y - 6
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, 119)

            ' Seam allowances come first, then SeparatePieces is called with layer 119 and the
            ' offset (-3, 0).
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)


            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(119, dpP0)

        Catch ex As System.Exception

            ' GeneralError receives this method's name; anything already added to the drawing
            ' stays.
            Dim sMethod As String
            sMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same cap, bicep and pivot construction as TwoPcCurvedSeamSleeve, with
    ''' dCrvWristPt as the pivot, but splits off the lower back seam: layer 119 holds Sleeve Back,
    ''' 120 Mid Sleeve and 101 Sleeve Front.
    ''' </summary>
    Friend Sub ThreePcCurvedSleeve()
        Dim dPt2 As Point2d, dPt1 As Point2d, dCrvWristPt As Point2d, dCrvBackPt As Point2d
        Try

            GetSleeveCapline(FCapline, BCapline, CapHeight)

            ' The cap height, bicep widths and five cap points repeat the two-piece draft exactly,
            ' so both sleeves fit the same armhole only while these steps stay identical.
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            BBicep = System.Math.Sqrt((BCapline ^ 2) - (Cap ^ 2))
            FBicep = System.Math.Sqrt((FCapline ^ 2) - (Cap ^ 2))
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 1 / 8
            Else
                Elbow = Bicep - 1 / 4
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth


            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = ((FBicep / 2) + (FBicep / 4))
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = ((FBicep / 2) + (FBicep / 4))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            Wrist = udtSetting.SleeveHemCir / 2
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            BWristPt.X = BElbowPt.X - 0.5
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = FElbowPt.X + 0.5
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            LegLength = LINELENGTH(BWristPt, FWristPt)

            dPt2.X = BWristPt.X + (LegLength / 3)
            dPt2.Y = BWristPt.Y
            dPt1.X = FWristPt.X - (udtSetting.SleeveHemCir - (LegLength / 3))
            dPt1.Y = FWristPt.Y
            LocateMid(dPt2, dPt1, dCrvWristPt)
            dCrvWristPt.Y = BElbowPt.Y
            dAngle = CalcAngle(dCrvWristPt, dPt2, dPt1)

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            LegLength = LINELENGTH(dCrvWristPt, BUArmPt)
            LinePt(dCrvWristPt, BUArmPt, LegLength, dAngle, BUArmPt)
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap
            LegLength = LINELENGTH(dCrvWristPt, dpP1)
            LinePt(dCrvWristPt, dpP1, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(dCrvWristPt, Cap1)
            LinePt(dCrvWristPt, Cap1, LegLength, dAngle, Cap1)
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            LegLength = LINELENGTH(dCrvWristPt, dpP0)
            LinePt(dCrvWristPt, dpP0, LegLength, dAngle, dpP0)
            AddLineBP(Cap1, dpP0)

            BCap2 = LINELENGTH(Cap1, dpP0)
            Locate(dpP0, Cap1, 1, dpEasePt)
            EaseCircleMarking(dpEasePt)

            Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)

            LegLength = LINELENGTH(dCrvWristPt, BElbowPt)
            LinePt(dCrvWristPt, BElbowPt, LegLength, dAngle, BElbowPt)

            LegLength = LINELENGTH(dCrvWristPt, BWristPt)
            LinePt(dCrvWristPt, BWristPt, LegLength, dAngle, BWristPt)

            ' dCrvBackPt lies a third of the back seam arc's length from BWristPt; the back
            ' piece's seam stops there, and the rest is drawn on the front piece.
            LegLength = LENGTHOFARC(BUArmPt, BElbowPt, BWristPt)
            LocatePtArc(BWristPt, BElbowPt, BUArmPt, LegLength / 3, dCrvBackPt)

            AddArcBP(BUArmPt, BElbowPt, dCrvBackPt)
            ' The curved seam's middle point is 0.25 left of and 1 below the Cap2 end, and it is
            ' swung about the pivot like the other back points.
            dpP2.X = Cap2.X + 0.23
            dpP2.Y = Cap2.Y
            dpP1.X = dpP2.X - 0.25
            dpP1.Y = dpP2.Y - 1
            LegLength = LINELENGTH(dCrvWristPt, dpP1)
            LinePt(dCrvWristPt, dpP1, LegLength, dAngle, dpP1)

            AddArcBP(dpP0, dpP1, dCrvWristPt)
            ' P0 is reused here: first for the rectangle marker at distance 3 along the curved
            ' seam, which the mid piece repeats on its own curve, then as the middle point of the
            ' arc from dCrvBackPt to the pivot.
            LocatePtArc(dpP0, dpP1, dCrvWristPt, 3, P0)
            RectangleMarking(P0)
            LocatePtArc(dCrvBackPt, dCrvWristPt, Cap5, 1, P0)
            AddArcBP(dCrvBackPt, P0, dCrvWristPt)


            dpP2.X = BWristPt.X - 1
            dpP2.Y = BElbowPt.Y + 2
            dpP1.X = BWristPt.X - 1
            dpP1.Y = dCrvBackPt.Y + 1

            DrawGrainline(dpP2, dpP1)


            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            ' Here the back cap's straight run and its top arc sit on the mid piece, which is
            ' where BCap3 and gdBCapLength get completed.
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength
            gdBCapLength = BCap1 + BCap2 + BCap3


            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            ' The mid piece's lower edge runs from Cap5 through a point 1 along the
            ' Cap5-pivot-dCrvBackPt arc to the pivot.
            LocatePtArc(Cap5, dCrvWristPt, dCrvBackPt, 1, P0)
            AddArcBP(Cap5, P0, dCrvWristPt)

            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            dpP1.X = dpP0.X - 0.25
            dpP1.Y = dpP0.Y - 1
            AddArcBP(dpP0, dpP1, dCrvWristPt)
            LocatePtArc(dpP0, dpP1, dCrvWristPt, 3, P0)
            RectangleMarking(P0)

            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            ' On the front piece, the back seam below dCrvBackPt, the arc Cap5-pivot-dCrvBackPt,
            ' the wrist line and the unrotated front seam arc together close the outline.
            AddLineBP(dCrvBackPt, BWristPt)
            AddArcBP(Cap5, dCrvWristPt, dCrvBackPt)
            AddLineBP(BWristPt, FWristPt)

            AddArcBP(FUarmPt, FElbowPt, FWristPt)
            AddLineBP(Cap4, Cap5)
            ' FCap2 and FCap3 are measured on the front piece, so gdFCapLength is complete only
            ' once this layer is drawn.
            FCap2 = LINELENGTH(Cap4, Cap5)


            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3
            EaseCircleMarking(Cap4)
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            Select Case udtGlobal.iUnits
                Case 0 'inches

                    gdCapDiff = System.Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = System.Math.Round((gdBCapLength - gdBArmLength), 2)
                    CapDiff = System.Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case 1 'cm
                    gdCapDiff = CDbl((gdFCapLength - gdFArmLength) * udtGlobal.dUnits)
                    gdBCapDiff = CDbl((gdBCapLength - gdBArmLength) * udtGlobal.dUnits)
                    CapDiff = System.Math.Round((((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2), 3)
                    gdCapDiff = System.Math.Round(CDbl(gdCapDiff + gdBCapDiff), 2)

            End Select

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' Layer 120 is selected again so the centred grainline and notch land on the mid
            ' piece; after that, layer 101 takes a grainline 3 right of dCrvBackPt running down to
            ' y = 0.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.X = -CapDiff
            dpP0.Y = dCrvWristPt.Y + 2
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            dpP0.X = dCrvBackPt.X + 3
            dpP0.Y = dCrvWristPt.Y - 2
            dpP1.X = dCrvBackPt.X + 3
            dpP1.Y = 0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = dCrvWristPt.Y - 3
            gsPieceName = "Sleeve Front"
            DrawText(dpP0, 101)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Mid Sleeve"
            DrawText(dpP0, 120)

            dpP0.X = Cap1.X + 0.5
            dpP0.Y = Cap2.Y - 6
            gsPieceName = "Sleeve Back"
            DrawText(dpP0, 119)

            ' Seams for all three layers come before layer 119 is moved by (-6, 0) and layer 101
            ' by (6, 0); SeparatePieces is not called for layer 120.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)


            dpP0.X = -6
            dpP0.Y = 0
            SeparatePieces(119, dpP0)

            dpP0.X = 6
            dpP0.Y = 0
            SeparatePieces(101, dpP0)


        Catch ex As System.Exception

            Dim sMethod As String
            sMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)

        End Try
    End Sub

End Module
