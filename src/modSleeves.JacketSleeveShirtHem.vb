' Drafts the sleeve hem and placket markings for a shirt sleeve, and the two-piece jacket sleeve:
' an upper sleeve on layer 120 and a matching under sleeve on layer 119. All three routines take
' their inputs from shared settings (udtStyle, udtStyleText, udtSetting, udtGlobal) and from
' module-level geometry, and they reuse the scratch points dpP0–dpP2 and P0–P2 between steps.
' JacketUpperSleeve builds the cap, bicep, elbow and wrist points, stores seam and cap lengths in
' module variables, and then calls JacketUnderSleeve. JacketUnderSleeve reshapes copies of those
' points into the under sleeve, totals both cap curves against the armhole and sets CapDiff.
' JacketUpperSleeve uses CapDiff afterwards to place the crown notch.
Partial Module modSleeves

#Region " PRIVATE DECLARES "

#End Region

#Region " SHIRTSLEEVE DRAFTING "

    ''' <summary>
    ''' Works out a slit point and three notch points along the wrist, then marks them according to
    ''' the placket and cuff style. Errors are reported through GeneralError and are not passed on
    ''' to the caller.
    ''' </summary>
    Friend Sub DrawShirtSleeveHem()

        Try

            Dim dLength As Double, dX1 As Double
            Dim dpSlit As Point2d, dpNotch1 As Point2d, dpNotch2 As Point2d, dpNotch3 As Point2d

            ' Only shape 3 and the Case Else branch work on a curve. Shape 1 measures the straight
            ' chord between the two wrist points, and in shapes 1 and 3 the points are only
            ' located, with nothing added to the drawing.
            Select Case udtStyle.SleeveHemShape
                Case 1                  'ROUNDED POINT
                    'LINE FOR HEM LINE
                    dLength = LINELENGTH(FWristPt, BWristPt)
                    ' The slit sits a quarter of the wrist length in from the back wrist. For a
                    ' 10" wrist that gives a slit at 2.5, notch2 at 2.0, and notch1 and notch3 at
                    ' 1 and 1.5 past the slit toward the front (3.5 and 4.0).
                    Locate(BWristPt, FWristPt, dLength / 4, dpSlit)
                    Locate(BWristPt, FWristPt, dLength / 4 - 0.5, dpNotch2)
                    Locate(dpSlit, FWristPt, 1, dpNotch1)
                    Locate(dpSlit, FWristPt, 1.5, dpNotch3)
                Case 3
                    'CURVED POINT
                    LocateMid(BWristPt, FWristPt, P0)
                    ' Dropping the midpoint 0.5 below the wrist line turns it into the middle
                    ' control point of a curved hem, and the same quarter-length rules are then
                    ' measured along that arc.
                    P0.Y = P0.Y - 0.5
                    dLength = LENGTHOFARC(FWristPt, P0, BWristPt)
                    LocatePtArc(BWristPt, P0, FWristPt, dLength / 4, dpSlit)
                    LocatePtArc(BWristPt, P0, FWristPt, dLength / 4 - 0.5, dpNotch2)
                    LocatePtArc(dpSlit, P0, FWristPt, 1, dpNotch1)
                    LocatePtArc(dpSlit, P0, FWristPt, 1.5, dpNotch3)
                Case Else
                    'Draw the curved sleeve hem.
                    dpP1.X = 2
                    dpP1.Y = FWristPt.Y + 0.25
                    dpP2.X = 0
                    dpP2.Y = FWristPt.Y
                    AddArcBP(FWristPt, dpP1, dpP2)
                    dLength = LENGTHOFARC(FWristPt, dpP1, dpP2)

                    ' The back arc starts at the back wrist's X but at the front wrist's Y, so
                    ' both halves share one hem level.
                    dpP0.X = BWristPt.X
                    dpP0.Y = FWristPt.Y
                    dpP1.X = -2
                    dpP1.Y = FWristPt.Y - 0.25
                    dpP2.X = 0
                    dpP2.Y = FWristPt.Y
                    AddArcBP(dpP0, dpP1, dpP2)
                    dX1 = LENGTHOFARC(dpP0, dpP1, dpP2)
                    ' These marks use fixed distances along the back arc from its back-wrist end:
                    ' slit at 2, notch2 at 1.5, notch1 at 3 and notch3 at 3.5.
                    LocatePtArc(dpP0, dpP1, dpP2, 2, dpSlit)
                    LocatePtArc(dpP0, dpP1, dpP2, 3, dpNotch1)
                    LocatePtArc(dpP0, dpP1, dpP2, 1.5, dpNotch2)
                    LocatePtArc(dpP0, dpP1, dpP2, 3.5, dpNotch3)
            End Select


            ' The placket text setting takes priority. Cuff numbers are checked only when the
            ' placket is neither "Tailored" nor "Bias Bound".
            Select Case udtStyleText.SleevePlacket

                Case "Tailored"
                    Dim dSlashLength As Double = 4.5
                    ' The slash line runs straight up from one seam allowance below the slit to
                    ' 4.5 above it.
                    dpP0.X = dpSlit.X
                    dpP0.Y = dpSlit.Y - udtSetting.SeamAll
                    dpP1.X = dpSlit.X
                    dpP1.Y = dpSlit.Y + dSlashLength
                    DrawDartLeg(dpP0, dpP1)
                    dpP0.X = dpSlit.X
                    ' The label is placed at the fixed height Y = 2.5 over the slit and turned by
                    ' gdRAngle.
                    dpP0.Y = 2.5
                    gsPieceName = "Slash Line"
                    DrawTextToAngle(dpP0, gdRAngle)

                Case "Bias Bound"
                    ' Two legs start 0.125 to either side of the slit and meet 3 above it, and a
                    ' centre leg is added from the slit itself.
                    dpP0.X = dpSlit.X + 0.125
                    dpP0.Y = dpSlit.Y
                    dpP1.X = dpSlit.X
                    dpP1.Y = dpSlit.Y + 3
                    DrawDartLeg(dpP0, dpP1)
                    dpP0.X = dpSlit.X - 0.125
                    dpP0.Y = dpSlit.Y
                    dpP1.X = dpSlit.X
                    dpP1.Y = dpSlit.Y + 3
                    DrawDartLeg(dpP0, dpP1)
                    ' dpP0 still holds the left base point here, so the filled ease circle marks
                    ' the back side of the opening.
                    FilledEaseCircleMarking(dpP0)
                    dpP1.X = dpSlit.X
                    dpP1.Y = dpSlit.Y + 3
                    DrawDartLeg(dpSlit, dpP1)

                Case Else
                    ' A cuff value of zero or less gets no markings. The cuff cases listed without
                    ' code also draw nothing.
                    If udtStyle.SleeveCuff > 0 Then
                        Select Case udtStyle.SleeveCuff
                            Case 3                  '3" CUFF
                            Case 5                  'WIDE CUFF STRAIGHT
                            Case 6                  'BARREL CUFF
                            Case 7                  'SHIRT CUFF WITH DART
                            Case 8                  'SWIM CUFF
                            Case 9                  'NEMETH CUFF
                            Case 10                 'CONTOUR CUFF
                            Case 11                 'BUTTON CUFF
                            Case 15                 'HIDDEN CUFF
                            Case 16                 'SOLID BUTTON CUFF
                            Case 18                 'TABBED BUTTON CUFF

                            ' Cuff 2 gets the same three-leg placket as "Bias Bound".
                            Case 2
                                'PLACKET LINE ON THREE INCH CUFF
                                dpP0.X = dpSlit.X + 0.125
                                dpP0.Y = dpSlit.Y
                                dpP1.X = dpSlit.X
                                dpP1.Y = dpSlit.Y + 3
                                DrawDartLeg(dpP0, dpP1)
                                dpP0.X = dpSlit.X - 0.125
                                dpP0.Y = dpSlit.Y
                                dpP1.X = dpSlit.X
                                dpP1.Y = dpSlit.Y + 3
                                DrawDartLeg(dpP0, dpP1)
                                FilledEaseCircleMarking(dpP0)
                                dpP1.X = dpSlit.X
                                dpP1.Y = dpSlit.Y + 3
                                DrawDartLeg(dpSlit, dpP1)

                            Case Else
                                ' Any other positive cuff number marks the slit with a filled
                                ' circle and the three notches with a circle and two rectangles.
                                FilledEaseCircleMarking(dpSlit)
                                EaseCircleMarking(dpNotch1)
                                EaseRectangleMarking(dpNotch2)
                                EaseRectangleMarking(dpNotch3)
                        End Select

                    End If
            End Select

            ' This test reads the text form of the hem shape, not the number, so pleat marks are
            ' drawn on the Case Else arc geometry whichever numeric branch ran above.
            If udtStyleText.SleeveHemShape = "Pleated" Then
                dpP1.X = 2
                dpP1.Y = (FWristPt.Y + 0.25)
                dpP2.X = 0
                dpP2.Y = FWristPt.Y
                ' The front pleat marks go 1 and SleevePleatWidth + 1 along the front arc,
                ' measured from the centre point (0, FWristPt.Y). With a width of 1.5 they fall at
                ' 1 and 2.5, and each gets a 1-unit mark straight up.
                LocatePtArc(dpP2, dpP1, FWristPt, 1, P0)
                LocatePtArc(dpP2, dpP1, FWristPt, udtSetting.SleevePleatWidth + 1, P1)

                dpP0.X = P0.X
                dpP0.Y = P0.Y + 1
                DrawMarkings(P0, dpP0)

                dpP0.X = P1.X
                dpP0.Y = P1.Y + 1
                DrawMarkings(P1, dpP0)

                ' The back arc is rebuilt in reverse order so its distances also run out from the
                ' centre. With a width of 1.5 the back marks fall at 0.25 and 1.75.
                dpP0.X = 0
                dpP0.Y = FWristPt.Y
                dpP1.X = -2
                dpP1.Y = FWristPt.Y - 0.25
                dpP2.X = BWristPt.X
                dpP2.Y = FWristPt.Y
                LocatePtArc(dpP0, dpP1, dpP2, 0.25, P0)
                LocatePtArc(dpP0, dpP1, dpP2, udtSetting.SleevePleatWidth + 0.25, P1)

                dpP0.X = P0.X
                dpP0.Y = P0.Y + 1
                DrawMarkings(P0, dpP0)

                dpP0.X = P1.X
                dpP0.Y = P1.Y + 1
                DrawMarkings(P1, dpP0)
            End If

        Catch exError As Exception
            ' Only the method name and the exception go to GeneralError, and execution ends here
            ' without rethrowing.
            Dim sErrorDescription As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sErrorDescription, exError)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the upper sleeve on layer 120 and leaves the seam lengths in module variables for
    ''' JacketUnderSleeve. It must call that method before drawing the crown notch, because CapDiff
    ''' is set there.
    ''' </summary>
    Friend Sub JacketUpperSleeve()

        Try
            'A UPPER SLEEVE DRAFT

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' Each cap line is the armhole length plus 0.15 and the cap ease. These are the slant
            ' lengths from the crown down to each underarm point.
            FCapline = (gdFArmLength + 0.15 + udtSetting.SleeveCapEase)
            BCapline = (gdBArmLength + 0.15 + udtSetting.SleeveCapEase)

            CapHeight = 0.5
            ' Cap height is half the average cap line plus SleeveCapHeight. With arm lengths of
            ' 9.0 and 9.5, ease 0.5 and a height setting of 0, this gives 9.65 front, 10.15 back
            ' and Cap = 9.9 × 0.5 = 4.95.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            ' Each bicep half is the horizontal leg of a right triangle with the cap line as
            ' hypotenuse. The example gives about 8.86 back and 8.28 front. If Cap exceeds a cap
            ' line, Math.Sqrt returns NaN rather than throwing.
            BBicep = System.Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = System.Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep

            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            ' This is the X offset of the bicep midpoint from x = 0, which equals (FBicep −
            ' BBicep) / 2. Back points use negative X and front points positive X.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' With a hem circumference of 11, Wrist = (11 − 1) / 4 = 2.5.
            Wrist = (udtSetting.SleeveHemCir - 1) / 4

            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8                           'distance between the two points being defined
            ' Cap1 lies BBicep/8 up the line from a point at seven-eighths of the back bicep
            ' toward the crown point at x = −Bicep/8.
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            ' Cap2 is the crossing of the line from the back bicep midpoint to the elbow and the
            ' back cap line. It is then moved 0.25 along the line to PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            ' Cap3 lies on the same back cap line as Cap1, but Bicep/8 down from the crown end.
            Locate(dpP0, dpP1, Distance, Cap3)

            'ALL ARMHOLE DRAFTING
            'Creating the Back Underarm of the Armhole
            dpP1.X = BUArmPt.X + 0.25                       'Arm control points
            dpP1.Y = BUArmPt.Y
            ' BCap1 here is the underarm curve from BUArmPt to Cap1. The point placed gdBArmBot −
            ' BCap1 along Cap1→Cap3 makes that curve plus the offset equal the back armhole bottom
            ' length.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Locate(Cap1, Cap3, gdBArmBot - BCap1, BCapUnderInt)

            'LOCATED THE ELBOW/ARMHOLE POINT APPROXIMATELY AT THE ELBOW LINE
            dpP1.X = BUArmPt.X + 0.25                       'Arm control point
            dpP1.Y = BUArmPt.Y
            ' The back seam at the elbow sits 1 to the front of the back underarm seam point.
            BElbowUnderInt.X = BCapUnderInt.X + 1
            BElbowUnderInt.Y = ShldElbow

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            ' Cap4 mirrors Cap3 on the front side, Bicep/8 down from the crown point at x =
            ' +Bicep/8.
            Locate(dpP0, dpP1, Distance, Cap4)

            'Creating the Front Underarm of the Armhole
            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            ' The front underarm seam point lies FBicep/4 up the front cap line from
            ' three-quarters of the front bicep.
            Locate(dpP0, dpP1, Distance, FCapUnderInt)

            dpP1.X = FUarmPt.X - 0.25                       'Arm control points
            dpP1.Y = FUarmPt.Y
            ' FCap3 is later replaced by JacketUnderSleeve before it is summed into gdFCapLength.
            FCap3 = LENGTHOFARC(FCapUnderInt, dpP1, FUarmPt)

            FElbowUnderInt.X = FCapUnderInt.X - 0.125
            FElbowUnderInt.Y = ShldElbow
            BWristUnderInt.X = -1.5
            BWristUnderInt.Y = -0.375

            ' The upper sleeve takes 0.6 of the hem circumference at the wrist and the under
            ' sleeve takes 0.4. For a hem of 11, X = 6.6 − 1.5 = 5.1, giving a wrist chord of
            ' about 6.61.
            FWristUnderInt.X = (udtSetting.SleeveHemCir * 0.6) - 1.5
            FWristUnderInt.Y = 0

            LegLength = LINELENGTH(BWristUnderInt, FWristUnderInt)
            ' These two steps keep the wrist line's length and turn it by −gdRAngle from the back
            ' seam direction, so the hem is set square to the back seam.
            Locate(BWristUnderInt, BElbowUnderInt, LegLength, FWristUnderInt)
            LinePt(BWristUnderInt, FWristUnderInt, LegLength, -gdRAngle, FWristUnderInt)

            AddLineBP(Cap3, BCapUnderInt)
            FilledCircleMarking(BCapUnderInt)

            ' BCap1 is reused here as the straight back cap segment, which is the value later
            ' summed into gdBCapLength.
            BCap1 = LINELENGTH(Cap3, BCapUnderInt)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            ' The back crown arc runs from the crown top (0, SlvLength) to Cap3, and its length
            ' becomes BCap2.
            AddArcBP(dpP0, dpP1, Cap3)
            BCap2 = LENGTHOFARC(dpP0, dpP1, Cap3)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap4)
            ' FCap1 is the front crown arc to Cap4, the first part of gdFCapLength.
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap4)

            AddLineBP(Cap4, FCapUnderInt)
            ' The rectangle notch sits where the front cap line plus FCap3 adds up to gdFArmBot,
            ' matching the front armhole bottom.
            Locate(FCapUnderInt, Cap4, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            FCap2 = LINELENGTH(FCapUnderInt, Cap4)
            ' The front seam passes through the midpoint of its two ends, shifted 0.5 toward the
            ' back, which gives the seam its curve.
            LocateMid(FCapUnderInt, FWristUnderInt, FElbowUnderInt)  'SHIFT THE ELBOW SEAM LINE .5"
            FElbowUnderInt.X = FElbowUnderInt.X - 0.5
            AddArcBP(FCapUnderInt, FElbowUnderInt, FWristUnderInt)

            MidWrist.X = FWristUnderInt.X - 0.25
            MidWrist.Y = FWristUnderInt.Y

            DrawHemlineCurve(BWristUnderInt, MidWrist, FWristUnderInt)
            RectangleMarking(FElbowUnderInt)

            'Jacket Chart - May adjust for other styles
            LegLength = LENGTHOFARC(BCapUnderInt, BElbowUnderInt, BWristUnderInt)
            ' The two match circles sit LegLength/2 − 3 from each end of the back seam. An 18"
            ' seam puts them 6 from each end. Their straight distances are saved for the under
            ' sleeve.
            LocatePtArc(BCapUnderInt, BElbowUnderInt, BWristUnderInt, LegLength / 2 - 3, P0)
            CircleMarking(P0)
            BUarmLength1 = LINELENGTH(BCapUnderInt, P0)
            LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, LegLength / 2 - 3, P0)
            CircleMarking(P0)
            BUarmLength2 = LINELENGTH(P0, BWristUnderInt)

            ' The vent top P0 is 4 along the back seam from the wrist. P1 and P2 are 2-unit
            ' offsets turned square to form the vent edges.
            LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, 4, P0)
            Locate(P0, BWristUnderInt, 2, P1)
            LinePt(P0, P1, 2, -gdRAngle, P1)
            Locate(BWristUnderInt, P0, 2, P2)
            LinePt(BWristUnderInt, P2, 2, gdRAngle, P2)

            DrawHemlineSeam(P0, P1)
            DrawHemlineSeam(P1, P2)
            DrawMarkings(P0, BWristUnderInt)
            ' Without seam allowance, the vent's lower edge is drawn as the hemline.
            If udtSetting.SeamAll = 0 Then DrawHemline(P2, BWristUnderInt)

            If udtSetting.SeamAll > 0 Then
                'JACKET SLEEVE FRONT BOTTOM SEAM
                Locate(P2, P1, -udtSetting.SleeveHemWidth, Ph3)
                Locate(FWristUnderInt, FElbowUnderInt, udtSetting.SeamAll, Ph4)
                Locate(FElbowUnderInt, FWristUnderInt, udtSetting.SeamAll, Ph1)
                LinePt(FWristUnderInt, Ph4, udtSetting.SeamAll, -gdRAngle, Ph4)
                LinePt(FElbowUnderInt, Ph1, udtSetting.SeamAll, gdRAngle, Ph1)
                Locate(Ph4, Ph1, -udtSetting.SleeveHemWidth, Ph0)
                ' Ph1 is reused here as the front wrist point pushed a hem width past the front
                ' seam's lower end.
                Locate(FWristUnderInt, FElbowUnderInt, -udtSetting.SleeveHemWidth, Ph1)
                'JACKET SLEEVE BACK BOTTOM SEAM
                Locate(BWristUnderInt, BElbowUnderInt, -udtSetting.SleeveHemWidth, Ph2)
                DrawHemlineSeam(P2, Ph3)
                DrawHemlineSeam(Ph3, Ph2)
                DrawHemlineSeam(Ph1, Ph0)
                DrawHemlineSeam(Ph0, Ph4)
                dpP0.X = Ph1.X - 0.25
                dpP0.Y = Ph1.Y
                DrawHemlineSeamCurve(Ph2, dpP0, Ph1)
            End If
            ' The back seam is drawn only down to the vent top P0, and the vent outline covers the
            ' rest.
            AddArcBP(BCapUnderInt, BElbowUnderInt, P0)

            dpP0.X = 0
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = gdShWrist - 3
            gsPieceName = "Upper Sleeve"
            DrawText(dpP0, 120)

            ' JacketUnderSleeve recomputes this total with its own FCap3, so this value is
            ' temporary.
            gdFCapLength = FCap1 + FCap2 + FCap3
            gdSleeveSloperYOffset = SlvLength

            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            ' JacketUnderSleeve switches to layer 119 and sets CapDiff, so the layer reset and the
            ' notch must come after this call.
            JacketUnderSleeve(Cap1, FUarmPt, BUArmPt, FCapUnderInt, BCapUnderInt, FElbowUnderInt, BElbowUnderInt, FWristUnderInt, BWristUnderInt, MidWrist)

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            ' The crown notch is shifted from x = 0 by CapDiff. For example, CapDiff 0.1 puts it
            ' at x = 0.1, sharing the ease imbalance between front and back.
            dpP0.X = CapDiff
            dpP0.Y = SlvLength
            dpP1.X = CapDiff
            dpP1.Y = SlvLength - 0.25

            DrawNotch(dpP0, dpP1)

        Catch exError As Exception
            Dim sErrorDescription As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sErrorDescription, exError)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the under sleeve on layer 119 from the upper sleeve's points, totals both cap curves
    ''' and sets the cap differences. It has no Try block, so its errors reach JacketUpperSleeve's
    ''' handler, and the crown notch is then skipped.
    ''' </summary>
    Friend Sub JacketUnderSleeve(ByVal Cap1 As Point2d, ByVal FUArmPt As Point2d, ByVal BUArmPt As Point2d, ByVal FCapUnderInt As Point2d, ByVal BCapUnderInt As Point2d, ByVal FElbowUnderInt As Point2d, ByVal BElbowUnderInt As Point2d, ByVal FWristUnderInt As Point2d, ByVal BWristUnderInt As Point2d, ByVal MidBWrist As Point2d)

        'This is under sleeve to match upper sleeve
        Dim adjustfront As Double
        Dim dBArmLength As Double
        Dim adjustback As Double
        ' The front seam length is taken before any point is moved, and the under sleeve's front
        ' seam is later cut to this length.
        Dim FLength As Double = LENGTHOFARC(FCapUnderInt, FElbowUnderInt, FWristUnderInt)

        'ALL ARMHOLE DRAFTING
        'CREATING THE FRONT UNDERARM OF THE ARMHOLE
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)
        ' Same cap formulas as JacketUpperSleeve. They rely on the same settings being unchanged
        ' between the two calls.
        FCapline = (gdFArmLength + 0.15 + udtSetting.SleeveCapEase)
        BCapline = (gdBArmLength + 0.15 + udtSetting.SleeveCapEase)
        CapHeight = 0.5
        Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
        UArmLength = udtSetting.SleeveLength

        ' The under sleeve's front elbow moves 1.5 toward the back, and its back elbow moves 0.5
        ' toward the front.
        FElbowUnderInt.X = FElbowUnderInt.X - 1.5
        BElbowUnderInt.X = BElbowUnderInt.X + 0.5

        BWristUnderInt.X = -1.5
        BWristUnderInt.Y = -0.375

        FWristUnderInt.X = (udtSetting.SleeveHemCir * 0.4) - 1.5
        FWristUnderInt.Y = 0

        LegLength = LINELENGTH(BWristUnderInt, FWristUnderInt)
        Locate(BWristUnderInt, BElbowUnderInt, LegLength, FWristUnderInt)
        LinePt(BWristUnderInt, FWristUnderInt, LegLength, -gdRAngle, FWristUnderInt)

        dpP0.X = 0
        dpP0.Y = UArmLength
        dpP1.X = 0.25
        dpP1.Y = UArmLength

        ' The net result is FCapUnderInt.X = FUArmPt.X − original FCapUnderInt.X. For example, 8.3
        ' and 6.2 give 2.1, moving the gap between them beside the centre line.
        adjustfront = FUArmPt.X - FCapUnderInt.X
        adjustfront = FCapUnderInt.X - adjustfront
        FCapUnderInt.X = FCapUnderInt.X - adjustfront

        ' This re-finds the front underarm point at FLength along the new front curve from the
        ' wrist, so both front seams have equal length.
        LocatePtArc(FWristUnderInt, FElbowUnderInt, FCapUnderInt, FLength, FCapUnderInt)
        AddArcBP(dpP0, dpP1, FCapUnderInt)                   'FRONT UnderArm
        ' This FCap3 is the value that goes into gdFCapLength.
        FCap3 = LENGTHOFARC(dpP0, dpP1, FCapUnderInt)

        AddArcBP(FCapUnderInt, FElbowUnderInt, FWristUnderInt)
        'Create adjusted front sleeve rectangle
        LocateMidArc(FCapUnderInt, FElbowUnderInt, FWristUnderInt, dpP2)
        RectangleMarking(dpP2)

        dpP0.X = 0
        dpP0.Y = UArmLength
        dpP1.X = -0.25
        dpP1.Y = UArmLength
        ' The net result is BCapUnderInt.X = |BCapUnderInt.X| − |BUArmPt.X|. For example, −6 and
        ' −8.86 give −2.86.
        adjustback = System.Math.Abs(BCapUnderInt.X) - System.Math.Abs(BUArmPt.X)
        adjustback = BCapUnderInt.X - adjustback
        BCapUnderInt.X = BCapUnderInt.X - adjustback
        ' Cap1 gets the same rule: its new X is |Cap1.X| − |BUArmPt.X|.
        dBArmLength = System.Math.Abs(Cap1.X) - System.Math.Abs(BUArmPt.X)
        dBArmLength = Cap1.X - dBArmLength
        Cap1.X = Cap1.X - dBArmLength
        AddArcBP(dpP0, dpP1, Cap1)


        AddLineBP(Cap1, BCapUnderInt)
        LegLength = LINELENGTH(Cap1, BCapUnderInt)
        ' BCap3 is the under sleeve's back underarm arc plus the straight line to the back seam.
        ' It is added to the upper sleeve's BCap1 and BCap2.
        BCap3 = LENGTHOFARC(dpP0, dpP1, Cap1) + LegLength
        MidWrist.X = FWristUnderInt.X - 0.25
        MidWrist.Y = FWristUnderInt.Y

        DrawHemlineCurve(BWristUnderInt, MidWrist, FWristUnderInt)
        'Jacket Chart - May adjust for other styles
        LegLength = LENGTHOFARC(BCapUnderInt, BElbowUnderInt, BWristUnderInt)
        ' The straight distances saved by JacketUpperSleeve are used here as distances along this
        ' back seam curve.
        LocatePtArc(BCapUnderInt, BElbowUnderInt, BWristUnderInt, BUarmLength1, P0)
        CircleMarking(P0)
        LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, BUarmLength2, P0)
        CircleMarking(P0)
        ' The vent and hem allowance are built exactly as on the upper sleeve.
        LocatePtArc(BWristUnderInt, BElbowUnderInt, BCapUnderInt, 4, P0)
        Locate(P0, BWristUnderInt, 2, P1)
        LinePt(P0, P1, 2, -gdRAngle, P1)
        Locate(BWristUnderInt, P0, 2, P2)
        LinePt(BWristUnderInt, P2, 2, gdRAngle, P2)

        DrawHemlineSeam(P0, P1)
        DrawHemlineSeam(P1, P2)
        DrawMarkings(P0, BWristUnderInt)
        If udtSetting.SeamAll = 0 Then DrawHemlineSeam(P2, BWristUnderInt)

        If udtSetting.SeamAll > 0 Then
            'JACKET SLEEVE FRONT BOTTOM SEAM
            Locate(P2, P1, -udtSetting.SleeveHemWidth, Ph3)
            Locate(FWristUnderInt, FElbowUnderInt, udtSetting.SeamAll, Ph4)
            Locate(FElbowUnderInt, FWristUnderInt, udtSetting.SeamAll, Ph1)
            LinePt(FWristUnderInt, Ph4, udtSetting.SeamAll, -gdRAngle, Ph4)
            LinePt(FElbowUnderInt, Ph1, udtSetting.SeamAll, gdRAngle, Ph1)
            Locate(Ph4, Ph1, -udtSetting.SleeveHemWidth, Ph0)
            Locate(FWristUnderInt, FElbowUnderInt, -udtSetting.SleeveHemWidth, Ph1)
            'JACKET SLEEVE BACK BOTTOM SEAM
            Locate(BWristUnderInt, BElbowUnderInt, -udtSetting.SleeveHemWidth, Ph2)
            DrawHemlineSeam(P2, Ph3)
            DrawHemlineSeam(Ph3, Ph2)
            DrawHemlineSeam(Ph1, Ph0)
            DrawHemlineSeam(Ph0, Ph4)
            dpP0.X = Ph1.X - 0.25
            dpP0.Y = Ph1.Y
            DrawHemlineSeamCurve(Ph2, dpP0, Ph1)
        End If

        ' The back seam again stops at the vent top P0.
        AddArcBP(BCapUnderInt, BElbowUnderInt, P0)

        dpP0.X = 0
        dpP0.Y = UArmLength
        ' This circle marks the centre of the underarm curve at x = 0.
        CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = UArmLength - 2
        dpP1.X = 0
        ' MidBWrist is used only for the grainline's lower end. The hem curve uses the module's
        ' MidWrist set above.
        dpP1.Y = MidBWrist.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' The front total combines the upper sleeve's crown arc and cap line with this sleeve's
        ' underarm arc. The back total combines the upper's BCap1 and BCap2 with BCap3.
        gdFCapLength = FCap1 + FCap2 + FCap3
        gdBCapLength = BCap1 + BCap2 + BCap3

        'BALANCED TO BEST ADVANTAGE ACROSS JACKET AND LINING TO GET IT AS CLOSE AS POSSIBLE
        Select Case udtGlobal.iUnits
            Case 0                                                      'INCHES
                gdFCapDiff = System.Math.Round((gdFCapLength - gdFArmLength), 2)
                gdBCapDiff = System.Math.Round((gdBCapLength - gdBArmLength), 2)
                ' For example, a front cap 0.3 over its armhole and a back cap 0.1 over give
                ' CapDiff 0.1 and gdCapDiff 0.4.
                CapDiff = System.Math.Round((gdFCapDiff - gdBCapDiff) / 2, 3)   'BALANCED TO BEST ADVANTAGE ACROSS JACKET AND LINING TO GET IT AS CLOSE AS POSSIBLE
                gdCapDiff = gdFCapDiff + gdBCapDiff
            Case 1                                                      'CENTIMETERS
                ' Differences are scaled by dUnits for centimetres. CapDiff stays in drawing units.
                gdCapDiff = ((gdFCapLength - gdFArmLength) * udtGlobal.dUnits)
                gdBCapDiff = ((gdBCapLength - gdBArmLength) * udtGlobal.dUnits)
                CapDiff = System.Math.Round(((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2, 3)    'BALANCED TO BEST ADVANTAGE ACROSS JACKET AND LINING TO GET IT AS CLOSE AS POSSIBLE
                gdCapDiff = System.Math.Round(gdCapDiff + gdBCapDiff, 2)
        End Select

        If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

        ' The flip runs after the seams are added and before the label is drawn.
        FlipSelected(119)

        dpP0.X = -1
        dpP0.Y = gdShWrist - 8
        gsPieceName = "Under Sleeve"
        DrawText(dpP0, 119)

        ' SeparatePieces gets the offset (15, 0) for layer 119 as the last step.
        dpP0.X = 15
        dpP0.Y = 0
        SeparatePieces(119, dpP0)

    End Sub

#End Region

End Module
