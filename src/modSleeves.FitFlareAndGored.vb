' Draws two flared sleeve patterns into the active CAD document, using a frame where X = 0 is the
' sleeve centre line, the back half lies at negative X and the front at positive X, and Y runs
' from the hem (0) up to the cap top (SlvLength). Both routines size the cap and bicep from
' GetSleeveCapline the same way, build cap guide points, trace the cap on the chosen armhole
' shape, then store cap lengths and ease in the shared globals gdFCapLength, gdBCapLength,
' gdCapDiff and CapDiff. FitFlareSleeve cuts the sleeve at the elbow into an upper piece (layer
' 119) and a flared lower piece (layer 120). FlaredGoredSleeve splits it lengthwise into back, mid
' and front gores (layers 119, 120, 101) that each flare at the hem. Both read gdFArmLength,
' gdBArmLength, gdFArmBot and gdBArmBot, which must hold the armhole values before either is
' called.
Option Strict Off
Option Explicit On

Imports System.Math

Imports DevExpress.XtraEditors
Imports Microsoft.VisualBasic.DateAndTime
Imports DevExpress.XtraPrinting.Native.ExportOptionsPropertiesNames

Partial Friend Module modSleeves

    ''' <summary>
    ''' Builds an upper sleeve that ends at the elbow line and a lower sleeve that flares from the
    ''' elbow to the hem. The elbow points are module-wide and are widened for gathers only after
    ''' the upper piece is drawn, so that piece keeps its narrower elbow.
    ''' </summary>
    Friend Sub FitFlareSleeve()

        Try

            gbShirtSleeve = False
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap height is the mean capline scaled by CapHeight plus the style's extra cap
            ' height.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' Each bicep half is the horizontal leg of a right triangle whose hypotenuse is the
            ' capline and whose vertical leg is Cap. For example, BCapline 10 and Cap 6 give
            ' BBicep 8. If Cap exceeds a capline, Sqrt returns NaN and every point built from it
            ' is NaN.
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' Elbow only positions PtB for the Cap2 intersection. It follows the measured bicep
            ' when the drafted bicep is wider than it, otherwise the drafted bicep.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' SlvLength is the Y of the cap top, and UArmLength is the Y of the underarm line, so
            ' the hem sits at Y = 0.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

            UArmLength = udtSetting.SleeveLength

            ' CenterBicep is the midpoint of the bicep line. With BBicep 8 and FBicep 4.5 it is
            ' -(8 - 6.25) = -1.75, halfway between -8 and 4.5.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4

            ' Everything up to the second SetLayer belongs to the upper sleeve on layer 119.
            gACtivecad.SetLayer(-1, 119)
            gActivecad.SetColor(-1, colSleeve)

            'find cap locating points
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = (UArmLength)
            dpP1.X = -(Bicep / 8)
            dpP1.Y = (SlvLength)
            Distance = BBicep / 8
            ' Cap1 to Cap5 are the cap shaping points. Each comes from Locate on a guide line
            ' running between the underarm line and a point Bicep/8 off centre at the cap top, on
            ' the back side for Cap1 to Cap3 and the front side for Cap4 and Cap5.
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = (UArmLength)
            PtB.X = -(Elbow / 4)
            PtB.Y = (ShldElbow)
            PtC.X = -(Bicep / 8)
            PtC.Y = (SlvLength)
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = (UArmLength)
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = (SlvLength)
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = (UArmLength)
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = (UArmLength)
            dpP1.X = Bicep / 8
            dpP1.Y = (SlvLength)
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = (SlvLength)
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = (UArmLength)
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            'assign new sleeve construction points
            BUArmPt.X = -(BBicep)
            BUArmPt.Y = UArmLength

            BElbowPt.X = -(BElbow)
            BElbowPt.Y = ShldElbow

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            ' Types 1 and 2 trace a two-part cap and measure each half. Type 3 traces one arc. Any
            ' other value draws no cap and leaves the cap lengths as they were.
            Select Case udtStyle.ArmholeType
                Case 1, 2 'half moon and t-shaped sleeve 

                    'Cap1 to Bicep corner
                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    ' The back cap is the sum of three measured segments: a corner arc from the
                    ' underarm up to Cap1, the straight run Cap1 to Cap3, and the arc from Cap3 to
                    ' the cap top.
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)

                    ' Placing the circle at gdBArmBot - BCap1 along the straight segment puts it
                    ' gdBArmBot of cap length from the underarm, since BCap1 is already used by
                    ' the corner arc.
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    dpP0.X = 0
                    dpP0.Y = (SlvLength)
                    dpP1.X = -0.25
                    dpP1.Y = (SlvLength)
                    ' The middle point sits 0.25 off centre at cap-top height, so the arc leaves
                    ' the top level before turning down to Cap3. The front arc to Cap5 mirrors it
                    ' at +0.25.
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = 0
                    dpP0.Y = (SlvLength)
                    dpP1.X = 0.25
                    dpP1.Y = (SlvLength)
                    AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)

                    EaseCircleMarking(Cap4)

                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

                    gdFCapLength = FCap1 + FCap2 + FCap3

                    ' The front marker is placed like the back circle, at gdFArmBot of cap length
                    ' measured from the front underarm.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)

                ' A square armhole gets one arc over the whole cap, so its full length goes to
                ' gdFCapLength and the back length is zero.
                Case 3 'square shaped 
                    dpP0.X = 0
                    dpP0.Y = (SlvLength)
                    AddArcBP(BUArmPt, dpP0, FUarmPt)

                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0

            End Select

            ' Straight sides from each underarm down to the elbow, plus the elbow line, close the
            ' upper piece.
            AddLineBP(BUArmPt, BElbowPt)
            AddLineBP(FUarmPt, FElbowPt)
            AddLineBP(BElbowPt, FElbowPt)

            ' Ease is cap length minus armhole length for each half. In inches, front 9.6 - 9.1 =
            ' 0.5 and back 10.0 - 9.6 = 0.4 give CapDiff 0.05 and a total gdCapDiff of 0.9. For
            ' centimetres gdCapDiff is scaled by dUnits. Any other unit setting leaves all three
            ' values as they were.
            Select Case udtGlobal.iUnits
                Case Units.InchesDecimal
                    gdCapDiff = Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case Units.Centimeters
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Round(((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2, 3)
                    gdCapDiff = Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            If udtStyle.ArmholeType = 3 Then
                CapDiff = 0
                gdCapDiff = 0
            End If

            dpP0.X = 0
            dpP0.Y = (FElbowPt.Y + 1)
            dpP1.X = 0
            dpP1.Y = (SlvLength - 2)
            DrawGrainline(dpP0, dpP1)

            ' The shoulder notch is moved off centre by CapDiff. A positive value, where the front
            ' has more ease than the back, moves it toward the back.
            dpP0.X = -(CapDiff)
            dpP0.Y = (SlvLength)
            dpP1.X = -(CapDiff)
            dpP1.Y = (SlvLength - 0.25)
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = (SlvLength) - 3
            gsPieceName = udtStyleText.SleeveStyle & " Upper Sleeve"
            DrawText(dpP0, 119)

            ' Seam allowances are added only when a seam width is set, and only to the layer just
            ' finished.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)

            gACtivecad.SetLayer(-1, 120)
            gActivecad.SetColor(-1, colUSleeve)

            ' The lower sleeve's hem points are later replaced by LinePt output, so their starting
            ' values here do not reach the drawn hem.
            CenterBicep = -(BBicep - Bicep / 2)
            Wrist = Bicep / 2

            BWristPt.X = CenterBicep - Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FWristPt.X = CenterBicep + Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            ' Hem shape 3 widens the elbow line on each side by half its length times
            ' SleeveGathers. A 10-wide elbow with gathers 0.5 moves each end out 2.5, giving 15.
            ' The widened points stay in the globals after return.
            If udtStyle.SleeveHemShape = 3 Then
                LegLength = LINELENGTH(BElbowPt, FElbowPt)
                dpP0.X = BElbowPt.X - (LegLength * udtSetting.SleeveGathers) / 2
                dpP1.X = FElbowPt.X + (LegLength * udtSetting.SleeveGathers) / 2
                BElbowPt.X = dpP0.X
                FElbowPt.X = dpP1.X
            End If

            AddLineBP(BElbowPt, FElbowPt)

            dpP0.X = 0
            dpP0.Y = 2
            dpP1.X = 0
            dpP1.Y = (SlvLength)
            ' The flare angle comes from INCHtoRAD, given SleeveFlare and a vertical reference
            ' line on the centre.
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)

            dpP1.X = FElbowPt.X
            dpP1.Y = (BUArmPt.Y - (udtSetting.SleeveLength))
            LegLength = LINELENGTH(FElbowPt, dpP1)
            ' The front leg keeps the length of a vertical drop from elbow to hem and is turned by
            ' dAngle. The back leg uses -dAngle so the two flare out symmetrically.
            LinePt(FElbowPt, dpP1, LegLength, dAngle, FWristPt)
            AddLineBP(FElbowPt, FWristPt)

            dpP1.X = BElbowPt.X
            dpP1.Y = (BUArmPt.Y - (udtSetting.SleeveLength))
            LegLength = LINELENGTH(BElbowPt, dpP1)
            LinePt(BElbowPt, dpP1, LegLength, -dAngle, BWristPt)

            AddLineBP(BElbowPt, BWristPt)
            dpP1.X = 0
            dpP1.Y = (FWristPt.Y - 0.25)
            ' The hem is an arc through a centre point 0.25 below the front hem point, so it dips
            ' slightly at the middle.
            AddArcBP(FWristPt, dpP1, BWristPt)

            ' These two globals are set from the sleeve frame for use beyond this routine.
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = 0
            dpP0.Y = (FElbowPt.Y - 1)
            dpP1.X = 0
            dpP1.Y = (FWristPt.Y + 1)
            DrawGrainline(dpP0, dpP1)
            ' The lower piece gets both a straight grainline and a bias line at -gd45Angle along
            ' the same reference.
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            dpP0.X = -1
            dpP0.Y = FWristPt.Y + 3
            gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
            DrawText(dpP0, 120)

            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = 0
            dpP0.Y = -4
            ' Layer 120 is passed to SeparatePieces with an offset of (0, -4), so the lower piece
            ' is moved apart from the upper piece.
            SeparatePieces(120, dpP0)


        Catch ex As Exception
            ' Errors are passed to GeneralError under this method's name and are not rethrown, so
            ' anything already drawn stays in the document.
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Same cap and bicep setup as FitFlareSleeve. The sleeve is then divided into three gores that
    ''' meet the hem at points a third of the hem circumference apart, each widened at the hem for
    ''' flare.
    ''' </summary>
    Friend Sub FlaredGoredSleeve()

        Dim P2 As Point2d, P3 As Point2d

        Try

            gbShirtSleeve = False
            GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

            UArmLength = udtSetting.SleeveLength

            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' Here the half-width is SleeveHemCir / 2, so the two hem points are a full hem
            ' circumference apart, centred under CenterBicep.
            Wrist = udtSetting.SleeveHemCir / 2

            'find cap and sleeve construction
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = (UArmLength)
            dpP1.X = -(Bicep / 8)
            dpP1.Y = (SlvLength)
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = (UArmLength)

            PtB.X = -(Elbow / 4)
            PtB.Y = (ShldElbow)

            PtC.X = -(Bicep / 8)
            PtC.Y = (SlvLength)
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = (UArmLength)
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = (SlvLength)
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = (UArmLength)
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = (UArmLength)
            dpP1.X = Bicep / 8
            dpP1.Y = (SlvLength)
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = (SlvLength)
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = (UArmLength)
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            'assign new sleeve construction points
            BUArmPt.X = -(BBicep)
            BUArmPt.Y = UArmLength

            BElbowPt.X = -(BElbow)
            BElbowPt.Y = (ShldElbow)

            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            FElbowPt.X = FElbow
            FElbowPt.Y = (ShldElbow)

            BWristPt.X = CenterBicep - Wrist
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            FWristPt.X = CenterBicep + Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            'get avg sleeve circumference points at sleeve hem
            Locate(BWristPt, FWristPt, udtSetting.SleeveHemCir / 3, P2)
            Locate(FWristPt, BWristPt, udtSetting.SleeveHemCir / 3, P3)

            Select Case udtStyle.ArmholeType
                Case 1, 2 'half moon and t-shaped sleeve 
                    ' The back gore runs from the back underarm over the cap to Cap3 and down to
                    ' P2, on layer 119.
                    gACtivecad.SetLayer(-1, 119)
                    gActivecad.SetColor(-1, colSleeve)

                    'Cap1 to Bicep corner
                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)

                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    'get sleeve back location line
                    Locate(BWristPt, BUArmPt, UArmLength - udtSetting.SleeveElbowDepth, P0)
                    AddLineBP(BUArmPt, P0)
                    Locate(P2, Cap3, UArmLength - udtSetting.SleeveElbowDepth, P1)
                    AddLineBP(Cap3, P1)

                    ' Each hem corner moves outward by SleeveFlare / 3, so every gore gains two
                    ' thirds of SleeveFlare at the hem. A flare of 3 widens each gore by 2 and the
                    ' whole sleeve by 6.
                    dpP0.X = BWristPt.X - udtSetting.SleeveFlare / 3
                    dpP0.Y = BWristPt.Y
                    dpP1.X = P2.X + udtSetting.SleeveFlare / 3
                    dpP1.Y = P2.Y

                    AddLineBP(P0, dpP0)
                    AddLineBP(P1, dpP1)

                    ' The circle on the back/mid seam and the rectangle on the mid/front seam are
                    ' computed from the same points on both neighbouring gores, so the marks line
                    ' up when the gores are joined.
                    CircleMarking(P1)
                    AddLineBP(dpP0, dpP1)


                    ' The grainline runs down the middle of the gore's flare points, from 4 below
                    ' the cap top to a Y derived from gdShWrist and the sleeve length.
                    LocateMid(P0, P1, dpP0)
                    dpP0.Y = SlvLength - 4
                    dpP1.X = dpP0.X
                    dpP1.Y = gdShWrist - (udtSetting.SleeveLength - 2)
                    DrawGrainline(dpP0, dpP1)

                    dpP0.X = dpP0.X - 2
                    dpP0.Y = SlvLength - 6
                    gsPieceName = udtStyleText.SleeveStyle & " Back Sleeve"
                    DrawText(dpP0, 119)

                    ' The mid gore holds the cap top, between Cap3 and Cap5. Its arcs finish the
                    ' back cap length and start the front one.
                    gACtivecad.SetLayer(-1, 120)
                    gActivecad.SetColor(-1, colUSleeve)

                    dpP0.X = 0
                    dpP0.Y = (SlvLength)
                    dpP1.X = -0.25
                    dpP1.Y = (SlvLength)
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)

                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = 0
                    dpP0.Y = (SlvLength)
                    dpP1.X = 0.25
                    dpP1.Y = (SlvLength)
                    AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

                    ' These repeat the seam break points of the back and front gores, so the mid
                    ' gore's sides match them exactly.
                    Locate(P2, Cap3, UArmLength - udtSetting.SleeveElbowDepth, P0)
                    AddLineBP(Cap3, P0)
                    CircleMarking(P0)

                    Locate(P3, Cap5, UArmLength - udtSetting.SleeveElbowDepth, P1)
                    AddLineBP(Cap5, P1)
                    RectangleMarking(P1)

                    dpP0.X = P2.X - udtSetting.SleeveFlare / 3
                    dpP0.Y = P2.Y
                    dpP1.X = P3.X + udtSetting.SleeveFlare / 3
                    dpP1.Y = P3.Y

                    AddLineBP(P0, dpP0)
                    AddLineBP(P1, dpP1)
                    AddLineBP(dpP0, dpP1)


                    dpP0.X = 0
                    dpP0.Y = (SlvLength - 2)
                    dpP1.X = 0
                    dpP1.Y = (BWristPt.Y + 1)
                    DrawGrainline(dpP0, dpP1)

                    dpP0.X = -1
                    dpP0.Y = (SlvLength) - 3
                    gsPieceName = udtStyleText.SleeveStyle & " Mid Sleeve"
                    DrawText(dpP0, 120)

                    ' The front gore runs from Cap5 down the front cap to the front underarm and
                    ' to the front hem point, on layer 101.
                    gACtivecad.SetLayer(-1, 101)
                    gActivecad.SetColor(-1, colUCFront)

                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)

                    EaseCircleMarking(Cap4)

                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

                    gdFCapLength = FCap1 + FCap2 + FCap3

                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)

                    Locate(FWristPt, FUarmPt, UArmLength - udtSetting.SleeveElbowDepth, P0)
                    AddLineBP(FUarmPt, P0)
                    Locate(P3, Cap5, UArmLength - udtSetting.SleeveElbowDepth, P1)
                    AddLineBP(Cap5, P1)
                    RectangleMarking(P1)

                    dpP0.X = FWristPt.X + udtSetting.SleeveFlare / 3
                    dpP0.Y = FWristPt.Y
                    dpP1.X = P3.X - udtSetting.SleeveFlare / 3
                    dpP1.Y = P3.Y

                    AddLineBP(P0, dpP0)
                    AddLineBP(P1, dpP1)

                    AddLineBP(dpP0, dpP1)

                    LocateMid(P0, P1, dpP0)
                    dpP0.Y = SlvLength - 4
                    dpP1.X = dpP0.X
                    dpP1.Y = BWristPt.Y + 1
                    DrawGrainline(dpP0, dpP1)

                    dpP0.Y = SlvLength - 6
                    gsPieceName = udtStyleText.SleeveStyle & " Front Sleeve"
                    DrawText(dpP0, 101)


                ' For a square armhole no gores are drawn, only the single cap arc on the layer
                ' currently active.
                Case 3 'square shaped 
                    dpP0.X = 0
                    dpP0.Y = (SlvLength)
                    AddArcBP(BUArmPt, dpP0, FUarmPt)

                    'find arm critical points 

                    LocatePtArc(BUArmPt, dpP0, FUarmPt, gdBArmBot, dpP1)
                    FilledRectangleMarking(dpP1)

                    LocatePtArc(FUarmPt, dpP0, BUArmPt, gdFArmBot, dpP1)
                    FilledRectangleMarking(dpP1)

                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0
            End Select


            Select Case udtGlobal.iUnits
                Case Units.InchesDecimal
                    gdCapDiff = Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case Units.Centimeters
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Round(((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2, 3)
                    gdCapDiff = Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            ' The square cap has no back half, so its ease is reported as zero. The mid panel's
            ' shoulder notch needs CapDiff, so it is drawn only now.
            If udtStyle.ArmholeType = 3 Then
                CapDiff = 0
                gdCapDiff = 0
            ElseIf udtStyle.ArmholeType = 1 OrElse udtStyle.ArmholeType = 2 Then
                ' The shoulder notch on the mid gore needs the ease split, so it is added after
                ' CapDiff is known.
                gACtivecad.SetLayer(-1, 120)
                dpP0.X = -(CapDiff)
                dpP0.Y = (SlvLength)
                dpP1.X = -(CapDiff)
                dpP1.Y = (SlvLength - 0.25)
                DrawNotch(dpP0, dpP1)
            End If

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' Each gore layer gets seam allowances separately, using the same condition.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            dpP0.X = -6
            dpP0.Y = 0
            ' The back gore is passed an offset of 6 to the left and the front gore 6 to the
            ' right, while the mid gore stays in place.
            SeparatePieces(119, dpP0)

            dpP0.X = 6
            dpP0.Y = 0
            SeparatePieces(101, dpP0)

        Catch ex As Exception
            Dim sName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sName, ex)
        End Try

    End Sub


End Module
