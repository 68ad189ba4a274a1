' Drafts four sleeve pieces into the active CAD drawing: a pair of circles, an off-shoulder
' sleeve, a gathered puff sleeve and a leg-of-mutton sleeve with a back elbow dart. The three
' shaped sleeves share one skeleton. They derive cap height and back and front bicep halves from
' the armhole lengths, then place cap points Cap1 to Cap5 between the underarm line and the cap
' top. They reshape those points before drawing arcs, lines, markings, grainline, label and
' optional seams. Working points and results are module-level variables, so each routine
' overwrites what the previous one left, and gdBicepWidth, gdSleeveSloperYOffset and gdCapDiff
' reflect whichever routine last set them.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraPrinting
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic.ControlChars
Imports DevExpress.XtraEditors.Filtering.Templates

Partial Module modSleeves

    Friend Sub OffsetCircleSleeve()

        Try

            ' Layer 119 and colSleeve are selected before any circle is added, and the same layer
            ' number is passed to DrawText below.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' 6.28318530717958 is 2π, so this is the radius whose circumference equals the
            ' combined back and front armhole lengths; for 9 + 9 = 18 the radius is about 2.865.
            Dim Radius As Double = (gdBArmLength + gdFArmLength) / 6.28318530717958
            Dim Center, P1 As Point2d
            Center.X = 0
            Center.Y = 0
            P1.X = 0
            P1.Y = Radius
            AddCircleBP(Center, P1)
            ' The second circle is centred one radius below the origin, and its reference point
            ' reuses P1 with X still 0 and Y pushed out by the sleeve length.
            dpP0.X = Center.X
            dpP0.Y = Center.Y - Radius
            P1.Y = udtSetting.SleeveLength + Radius
            AddCircleBP(dpP0, P1)
            ' Seam circles are added only for a positive SeamAll: the inner one uses Radius minus
            ' the allowance, the outer reference adds it, and after each add Last fetches the new
            ' entity into glEHandle0 so only that entity is recolored to colSeams.
            If udtSetting.SeamAll > 0 Then
                P1.Y = Radius - udtSetting.SeamAll
                AddCircleBP(Center, P1)
                gActiveCAD.Last(glEHandle0)
                gActiveCAD.SetColor(glEHandle0, colSeams)
                dpP0.X = Center.X
                dpP0.Y = Center.Y - Radius
                P1.Y = udtSetting.SleeveLength + Radius + udtSetting.SeamAll
                AddCircleBP(dpP0, P1)
                gActiveCAD.Last(glEHandle0)
                gActiveCAD.SetColor(glEHandle0, colSeams)
            End If


            ' The label sits 2 units right of the inner circle's edge, on the X axis.
            dpP0.X = Radius + 2
            dpP0.Y = 0
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            ' This piece has no shaped cap, so both cap-difference globals are reset to 0 for
            ' later readers.
            gdCapDiff = 0
            gdBCapDiff = 0

        Catch ex As Exception
            ' The method name is taken by reflection so GeneralError reports which sleeve routine
            ' failed; entities added before the failure are not removed here.
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)

        End Try

    End Sub
    Friend Sub OffShoulderSleeve()

        Try

            Dim Width As Double

            ' Width is the combined top-of-armhole length that the cap arc between Cap3 and Cap5
            ' is later made to match.
            Width = gdFArmTop + gdBArmTop

            GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap height is the average capline times the height factor from GetSleeveCapline,
            ' plus cap ease.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapEase
            ' Each bicep half is the remaining leg of a right triangle with the capline as
            ' hypotenuse and Cap as height: caplines of 9, factor 0.6 and no ease give Cap 5.4 and
            ' halves of sqrt(81 - 29.16) = 7.2. If Cap exceeds a capline, Math.Sqrt returns NaN
            ' rather than throwing, and NaN flows into every later point.
            BBicep = Math.Sqrt((BCapline ^ 2) - Cap ^ 2)
            FBicep = Math.Sqrt((FCapline ^ 2) - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' The elbow is bounded by the measured bicep: a drafted 14.4 against a measured 13
            ' gives Elbow 12.875, while a drafted 12 gives 11.75.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If

            FElbow = Elbow / 2
            BElbow = Elbow / 2
            ' Y runs upward from the wrist at 0: the underarm line is at UArmLength and the cap
            ' top at UArmLength plus Cap.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = (UArmLength / 2) + 1
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' Cap1 starts seven eighths of the back bicep out on the underarm line and heads
            ' toward a point one eighth of the full bicep left of centre on the cap-top line.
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
            ' The front start point is three quarters of FBicep out, FBicep/2 + FBicep/4.
            dpP0.X = FBicep / 2 + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            ' BCap1 measures the short back arc from the underarm point through a point 0.25
            ' inward to Cap1; Locate then gets the remainder gdBArmBot - BCap1 along Cap1 toward
            ' Cap3, so with 3 and 1.2 it gets 1.8.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Locate(Cap1, Cap3, gdBArmBot - BCap1, Cap3)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            ' The front mirrors the back but measures its arc from Cap4 to the underarm point, and
            ' uses gdFArmBot for the remainder.
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFArmBot - FCap3, Cap5)

            ' LegLength is the cap arc from Cap3 to Cap5 through a point 0.25 below their
            ' midpoint, measured before anything is drawn.
            LocateMid(Cap3, Cap5, P0)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - 0.25
            LegLength = LENGTHOFARC(Cap3, dpP0, Cap5)

            ' Half the difference moves front points by +d and back points by -d, and its sign
            ' covers both branches: Width 10 with LegLength 8 gives d = 1 and spreads them, Width
            ' 8 with LegLength 10 gives -1 and pulls them in, and equal values change nothing.
            If Width > LegLength Then
                Cap5.X = Cap5.X + ((Width - LegLength) / 2)
                Cap4.X = Cap4.X + ((Width - LegLength) / 2)
                FUarmPt.X = FUarmPt.X + ((Width - LegLength) / 2)
                Cap3.X = Cap3.X - ((Width - LegLength) / 2)
                Cap1.X = Cap1.X - ((Width - LegLength) / 2)
                BUArmPt.X = BUArmPt.X - ((Width - LegLength) / 2)
            ElseIf LegLength > Width Then
                Cap5.X = Cap5.X + ((Width - LegLength) / 2)
                Cap4.X = Cap4.X + ((Width - LegLength) / 2)
                FUarmPt.X = FUarmPt.X + ((Width - LegLength) / 2)
                Cap3.X = Cap3.X - ((Width - LegLength) / 2)
                Cap1.X = Cap1.X - ((Width - LegLength) / 2)
                BUArmPt.X = BUArmPt.X - ((Width - LegLength) / 2)
            End If
            ' Outlines are drawn only after the shift, so every arc and line uses the adjusted
            ' points; the circle marks Cap3 on the back and the rectangle marks Cap5 on the front.
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            FilledCircleMarking(Cap3)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            AddLineBP(Cap4, Cap5)
            FilledRectangleMarking(Cap5)

            ' The midpoint is recomputed because Cap3 and Cap5 may have moved since LegLength was
            ' measured.
            LocateMid(Cap3, Cap5, P0)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - 0.25
            AddArcBP(Cap3, dpP0, Cap5)

            ' XOffset and BWristPt are not assigned in this routine, so the seam call and the
            ' grainline start depend on the values already held in module state.
            DrawSleeveUnderarmSeam(SlvLength, XOffset)

            gdSleeveSloperYOffset = SlvLength
            dpP0.X = 0
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 0
            dpP1.Y = Cap5.Y - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = Cap5.Y - 5
            ' This piece is always labelled Left Sleeve, unlike the style-based names of the other
            ' routines.
            gsPieceName = "Left Sleeve"
            DrawText(dpP0, 120)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            ' The overarm length runs from the cap top down to the wrist point's Y.
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)

        End Try

    End Sub
    Friend Sub PuffSleeve()

        Try

            ' The shirt-sleeve flag is cleared before drafting this gathered sleeve.
            gbShirtSleeve = False

            FCapline = gdFArmLength
            BCapline = gdBArmLength
            ' Without GetSleeveCapline, the caplines are the raw armhole lengths and the factor is
            ' 0.7 minus gdCapIncrement; arms of 9 and an increment of 0.1 give Cap 5.4.
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - Cap ^ 2)
            FBicep = Math.Sqrt((FCapline ^ 2) - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            ' Elbow halves come from the elbow-circumference setting here, though Elbow still
            ' positions PtB below.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' Wrist is half the finished opening: cuff type 2 and the listed types with a Tailored
            ' or Bias Bound placket use half the cuff length, the other listed types add 1 first
            ' (cuff 9 gives 4.5 or 5), type 17 adds 1 to the hem, and everything else uses half
            ' the hem.
            If udtStyle.SleeveCuff > 0 Then
                Select Case udtStyle.SleeveCuff
                    Case 2
                        Wrist = udtSetting.SleeveCuffLength / 2
                    Case 1, 4, 12, 13, 14, 19
                        Select Case udtStyleText.SleevePlacket
                            Case "Tailored", "Bias Bound"
                                Wrist = udtSetting.SleeveCuffLength / 2
                            Case Else
                                Wrist = (udtSetting.SleeveCuffLength + 1) / 2
                        End Select
                    Case 17
                        Wrist = (udtSetting.SleeveHemCir + 1) / 2
                    Case Else
                        Wrist = udtSetting.SleeveHemCir / 2
                End Select
            Else
                Wrist = udtSetting.SleeveHemCir / 2
            End If
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -Bicep / 8
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -Bicep / 8
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.X = -Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = FBicep / 2 + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            BWristPt.X = -Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            ' Gathers scales the armhole top by the gather factor and GAmount is a quarter of the
            ' excess: top 10 and factor 1.5 give 15 and 1.25.
            Gathers = (gdBArmTop + gdFArmTop) * udtSetting.SleeveGathers
            GAmount = (Gathers - (gdBArmTop + gdFArmTop)) / 4

            ' Both pivots sit on the wrist line, directly below Cap2 and Cap4.
            Pivot1.X = Cap2.X
            Pivot1.Y = 0
            Pivot2.X = Cap4.X
            Pivot2.Y = 0
            DartAngle = INCHtoRAD(Pivot1, Cap2, GAmount)

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' Every back point passes through LinePt with its own distance from Pivot1 and the
            ' same angle, 1.5 × DartAngle; front points use the negated angle about Pivot2, so the
            ' two halves spread in opposite directions.
            LegLength = LINELENGTH(Pivot1, BUArmPt)
            LinePt(Pivot1, BUArmPt, LegLength, (DartAngle * 3) / 2, BUArmPt)
            LegLength = LINELENGTH(Pivot1, Cap1)
            LinePt(Pivot1, Cap1, LegLength, (DartAngle * 3) / 2, Cap1)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y + 0.1
            AddArcBP(BUArmPt, dpP1, Cap1)
            ' BCap1 is measured only after both arc ends have moved, so it reflects the spread
            ' shape.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(Pivot1, Cap2)
            LinePt(Pivot1, Cap2, LegLength, (DartAngle * 3) / 2, Cap2)
            LegLength = LINELENGTH(Pivot1, Cap3)
            LinePt(Pivot1, Cap3, LegLength, (DartAngle * 3) / 2, Cap3)
            AddLineBP(Cap1, Cap3)
            ' The back notch sits gdBArmBot minus the arc length along Cap1 toward Cap3.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            ' The cap top is raised 2 above SlvLength, and the arcs to Cap3 and Cap5 pass through
            ' points 0.25 either side of centre.
            dpP0.X = 0
            dpP0.Y = SlvLength + 2
            dpP1.X = -0.25
            dpP1.Y = SlvLength + 2
            AddArcBP(dpP0, dpP1, Cap3)
            dpP0.X = 0
            dpP0.Y = SlvLength + 2
            dpP1.X = 0.25
            dpP1.Y = SlvLength + 2
            LegLength = LINELENGTH(Pivot2, Cap5)
            ' Cap5 is moved before its arc is drawn; Cap4 follows, so the straight segment joins
            ' both moved points.
            LinePt(Pivot2, Cap5, LegLength, -(DartAngle * 3) / 2, Cap5)

            AddArcBP(dpP0, dpP1, Cap5)
            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -(DartAngle * 3) / 2, Cap4)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            LegLength = LINELENGTH(Pivot2, FUarmPt)
            LinePt(Pivot2, FUarmPt, LegLength, -(DartAngle * 3) / 2, FUarmPt)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y + 0.1
            AddArcBP(Cap4, dpP1, FUarmPt)
            ' FCap3 is measured after FUarmPt moves, so the front notch offset uses the spread
            ' arc.
            FCap3 = LENGTHOFARC(FUarmPt, dpP1, Cap4)
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            ' Both wrist points are spread like the other points before the seam drawing call.
            LegLength = LINELENGTH(Pivot2, FWristPt)
            LinePt(Pivot2, FWristPt, LegLength, -(DartAngle * 3) / 2, FWristPt)
            LegLength = LINELENGTH(Pivot1, BWristPt)
            LinePt(Pivot1, BWristPt, LegLength, (DartAngle * 3) / 2, BWristPt)

            ' XOffset is zeroed here before the seam call.
            XOffset = 0
            DrawSleeveUnderarmSeam(SlvLength, XOffset)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            ' The notch marks the raised cap top at SlvLength + 2.
            dpP0.X = 0
            dpP0.Y = SlvLength + 2
            dpP1.X = 0
            dpP1.Y = SlvLength + 2 - 0.25
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            gdCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)

        End Try
 
    End Sub
    Friend Sub LegOMuttonSleeve()
        ' These pivots are local, so their values do not outlive this routine.
        Dim Pivot1, Pivot2 As Point2d
        Try

            gbShirtSleeve = False
            ' Each capline gets an extra 0.15 plus cap ease, and the cap height adds
            ' SleeveCapHeight on top of the factor.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Math.Sqrt((BCapline ^ 2) - Cap ^ 2)
            FBicep = Math.Sqrt((FCapline ^ 2) - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = Elbow / 2
            BElbow = Elbow / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' Wrist is a quarter of the hem, and the front wrist sits three quarters of the hem
            ' right of the bicep centre: a hem of 10 puts it at CenterBicep + 7.5.
            Wrist = udtSetting.SleeveHemCir / 4
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -Bicep / 8
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -Bicep / 8
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.X = -Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = FBicep / 2 + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            Cap0.X = 0
            Cap0.Y = SlvLength
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = CenterBicep + (Wrist * 3)
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            ' The front underarm point is re-placed at the back underarm-to-elbow length from
            ' FElbowPt, so both underarm seams start equally long.
            Dim ElbowLength As Double = LINELENGTH(BUArmPt, BElbowPt)
            Locate(FElbowPt, FUarmPt, ElbowLength, FUarmPt)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = 0
            ' DartAngle comes from a span of 8 along the vertical centre line from cap top to
            ' wrist.
            DartAngle = INCHtoRAD(dpP0, dpP1, 8)
            ' Each pivot is 3 units from its underarm point toward the elbow, so the cap rotates
            ' above the elbow.
            Locate(BUArmPt, BElbowPt, 3, Pivot1)
            Locate(FUarmPt, FElbowPt, 3, Pivot2)
            LegLength = LINELENGTH(Pivot1, BUArmPt)
            LinePt(Pivot1, BUArmPt, LegLength, DartAngle, BUArmPt)
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            LegLength = LINELENGTH(Pivot1, Cap1)
            LinePt(Pivot1, Cap1, LegLength, DartAngle, Cap1)
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            LegLength = LINELENGTH(Pivot1, Cap2)
            LinePt(Pivot1, Cap2, LegLength, DartAngle, Cap2)
            LegLength = LINELENGTH(Pivot1, Cap3)
            LinePt(Pivot1, Cap3, LegLength, DartAngle, Cap3)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            ' Cap0 is raised 3 above SlvLength, and the arcs reach Cap3 and Cap5 through points
            ' 0.25 either side of centre.
            Cap0.Y = Cap0.Y + 3
            dpP1.X = -0.25
            dpP1.Y = SlvLength + 3
            AddArcBP(Cap0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(Cap0, dpP1, Cap3)
            ' Each cap length is the sum of its arc, straight segment and top arc, and feeds
            ' gdBCapLength or gdFCapLength.
            gdBCapLength = BCap1 + BCap2 + BCap3
            dpP1.X = 0.25
            dpP1.Y = SlvLength + 3
            LegLength = LINELENGTH(Pivot2, Cap5)
            LinePt(Pivot2, Cap5, LegLength, -DartAngle, Cap5)
            AddArcBP(Cap0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap5)
            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -DartAngle, Cap4)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            LegLength = LINELENGTH(Pivot2, FUarmPt)
            LinePt(Pivot2, FUarmPt, LegLength, -DartAngle, FUarmPt)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)
            AddLineBP(FUarmPt, FElbowPt)
            AddLineBP(FElbowPt, FWristPt)
            ' LegLength now holds the front elbow-to-wrist length, which the back dart leg reuses
            ' below.
            LegLength = LINELENGTH(FElbowPt, FWristPt)

            ' P0 lies Wrist along the line from the origin toward half the back elbow; P1 and P2
            ' are taken from P0 with angles gdRAngle and -gdRAngle.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -(BElbow / 2)
            dpP1.Y = ShldElbow
            Locate(dpP0, dpP1, Wrist, P0)
            LinePt(dpP0, P0, Wrist, gdRAngle, P1)
            LinePt(dpP0, P0, Wrist, -gdRAngle, P2)

            'Build back dart
            AddLineBP(BUArmPt, BElbowPt)
            ' P3 is first placed LegLength from P1 toward BElbowPt, then re-placed at the
            ' apex-to-BElbowPt distance from the dart apex at -BElbow/2, so both dart legs are
            ' equal.
            Locate(P1, BElbowPt, LegLength, P3)
            dpP0.X = -(BElbow - (BElbow / 2))
            dpP0.Y = ShldElbow
            LegLength = LINELENGTH(dpP0, BElbowPt)
            Locate(dpP0, P3, LegLength, P3)
            dpP0.X = -(BElbow - (BElbow / 2))
            dpP0.Y = ShldElbow
            DrawDartLeg(dpP0, BElbowPt)
            DrawDartLeg(dpP0, P3)
            AddLineBP(P1, P3)
            ' The wrist arc runs from P1 through P2 to a point Wrist right of P2, and the front
            ' seam's wrist end is joined to that same point.
            dpP1.X = P2.X + Wrist
            dpP1.Y = P2.Y
            AddArcBP(P1, P2, dpP1)
            dpP1.X = P2.X + Wrist
            dpP1.Y = P2.Y
            AddLineBP(FWristPt, dpP1)
            ' The dart fold mirrors the apex across P3 using π minus the angle at P3; where that
            ' line crosses the apex-to-midpoint line gives Int1, the dart cap point both legs
            ' close to.
            LocateMid(BElbowPt, P3, P0)
            dpP0.X = -(BElbow - (BElbow / 2))
            dpP0.Y = ShldElbow
            dAngle = CalcAngle(dpP0, P3, P1)
            LegLength = LINELENGTH(dpP0, P3)
            LinePt(P3, dpP0, LegLength, 3.14159265358979 - dAngle, P1)
            FindInt(dpP0, P0, P3, P1, Int1)
            AddLineBP(P3, Int1)
            AddLineBP(BElbowPt, Int1)
            dpP0.X = -(BElbow - (BElbow / 2))
            dpP0.Y = ShldElbow
            DrawDartCenter(dpP0, Int1)


            ' The grainline runs from 1 above P2 to 2 below SlvLength.
            dpP0.X = 0
            dpP0.Y = P2.Y + 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            ' The notch marks the raised cap top at SlvLength + 3.
            dpP0.X = 0
            dpP0.Y = SlvLength + 3
            dpP1.X = 0
            dpP1.Y = SlvLength + 3 - 0.25
            DrawNotch(dpP0, dpP1)

            gdCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

        Catch ex As Exception
            Dim st As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)

        End Try

    End Sub

End Module
