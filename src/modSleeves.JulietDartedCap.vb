' Drafts two sleeve patterns from the armhole lengths and style settings, drawing directly into
' the active CAD document. Both routines work out a cap height and the back and front bicep
' half-widths from the armhole lengths with right-triangle math. They then place five guide points
' on the cap and swing them about pivots by a small angle before drawing arcs, lines, notches,
' grainlines, labels and seam allowances. JulietSleeve yields an upper piece on layer 120 and a
' lower piece on layer 119, while DartedCapSleeve yields one piece on layer 119 with three crown
' darts. Both read and overwrite shared point and length variables, so each step relies on the
' values the previous steps left.
Imports System.Math
Imports DevExpress.XtraEditors.LabelControl
Imports cyneRia.modStructures
Imports cyneRia.modGlobals
Imports cyneRia.modEnumerations
Imports cyneRia.modFunctionCalls
Imports cyneRia.modMarkings
Imports cyneRia.modText
Imports cyneRia.modErrorCodes
Imports cyneRia.modCalc
Imports cyneRia.modBodyBlock
Imports cyneRia.modSCADPrimitives
Imports cyneRia.modLayerConstants
Imports cyneRia.modPatterns
Imports cyneRia.PLEATERLib


Partial Module modSleeves
    ''' <summary>
    ''' Builds a two-piece sleeve: the upper piece is the cap outline turned about points 3 units
    ''' below each underarm, and the lower piece holds an elbow dart and the wrist hem. Negative x
    ''' is the back, positive x the front and y points up, with the wrist at y 0.
    ''' </summary>
    Friend Sub JulietSleeve()
        Dim Arm2FElbowPt As Point2d
        Dim Arm2BElbowPt As Point2d
        Dim BackPoint As Point2d
        Try
            gbShirtSleeve = False
            ' Each capline adds 0.15 plus the ease to its armhole length and serves as the
            ' hypotenuse of a triangle whose height is Cap and whose base is that side's bicep
            ' half.
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase


            CapHeight = 0.7 - gdCapIncrement

            ' Example: caplines of 10 and 10 with gdCapIncrement 0.1 give CapHeight 0.6 and Cap 6
            ' plus SleeveCapHeight.
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight

            ' Pythagoras: a capline of 10 with Cap 6 gives 8. Cap must stay below both caplines,
            ' because Math.Sqrt of a negative number returns NaN and every point built from it
            ' would follow.
            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' Elbow is held under the measured bicep: Bicep 13 with a measured 12 gives 11.875,
            ' while Bicep 11 with a measured 12 gives 10.75.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = Elbow / 2
            BElbow = Elbow / 2

            ' The cap top sits Cap plus ShoulderHeight above the underarm line, and the underarm
            ' line is SleeveLength above the wrist at y 0.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength


            ' Equals (FBicep - BBicep) / 2, the x midway between the back and front underarm
            ' points; BBicep 8 and FBicep 6 give -1, the midpoint of -8 and 6.
            CenterBicep = -(BBicep - Bicep / 2)

            ' The elbow line is half the lower-arm length plus 1.
            ShldElbow = UArmLength / 2 + 1

            Wrist = udtSetting.SleeveHemCir / 4

            ' Cap1 lies BBicep/8 up the back guide line, which runs from seven-eighths of the back
            ' bicep on the underarm line to Bicep/8 left of centre at the cap top.
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength

            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow

            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            ' Cap2 is where the line from the back bicep midpoint toward the elbow point crosses
            ' the back guide line; the negative distance then pushes it 0.25 past that crossing,
            ' away from PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            ' Cap3 is Bicep/8 down the back guide from its top end, and Cap4 and Cap5 repeat this
            ' on the front guide line, which starts at three-quarters of the front bicep.
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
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

            ' Wrist is a quarter of the hem circumference, so this front wrist point lies three
            ' such quarters right of the bicep centre, on y 0.
            FWristPt.X = CenterBicep + Wrist * 3
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = 0
            ' INCHtoRAD takes the centre line from the cap top to the wrist and 8 to give the turn
            ' angle; back points use it as given and front points use it negated.
            DartAngle = INCHtoRAD(dpP0, dpP1, 8)

            ' The pivots lie 3 units from each underarm point toward its elbow point, and the
            ' upper piece ends at them.
            Locate(BUArmPt, BElbowPt, 3, Arm2BElbowPt)
            Locate(FUarmPt, FElbowPt, 3, Arm2FElbowPt)
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            LegLength = LINELENGTH(Arm2BElbowPt, BUArmPt)
            ' LinePt keeps the point's distance from the pivot, turns it by DartAngle and writes
            ' the result over the same variable, so every later use sees only the turned point.
            LinePt(Arm2BElbowPt, BUArmPt, LegLength, DartAngle, BUArmPt)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            LegLength = LINELENGTH(Arm2BElbowPt, Cap1)
            LinePt(Arm2BElbowPt, Cap1, LegLength, DartAngle, Cap1)
            ' The back underarm curve runs from BUArmPt through a point 0.25 inside it to Cap1,
            ' and its length starts the running back cap total.
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(Arm2BElbowPt, Cap2)
            LinePt(Arm2BElbowPt, Cap2, LegLength, DartAngle, Cap2)

            LegLength = LINELENGTH(Arm2BElbowPt, Cap3)
            LinePt(Arm2BElbowPt, Cap3, LegLength, DartAngle, Cap3)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            ' The back notch goes gdBArmBot minus the underarm arc length along the straight Cap1
            ' to Cap3 segment, which puts it gdBArmBot from the underarm measured along the cap.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            ' Lifting the crown 3 units raises the top of the upper piece, and the grainline,
            ' notch and label positioned from SlvLength + 3 follow this lifted top.
            Cap0.Y = Cap0.Y + 3

            dpP1.X = -0.25
            dpP1.Y = SlvLength + 3
            AddArcBP(Cap0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(Cap0, dpP1, Cap3)
            ' The back cap length is the sum of the underarm arc, the straight segment and the
            ' crown arc; gdFCapLength is built the same way for the front.
            gdBCapLength = BCap1 + BCap2 + BCap3


            dpP1.X = 0.25
            dpP1.Y = SlvLength + 3

            LegLength = LINELENGTH(Arm2FElbowPt, Cap5)
            LinePt(Arm2FElbowPt, Cap5, LegLength, -DartAngle, Cap5)
            AddArcBP(Cap0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap5)

            LegLength = LINELENGTH(Arm2FElbowPt, Cap4)
            LinePt(Arm2FElbowPt, Cap4, LegLength, -DartAngle, Cap4)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)

            LegLength = LINELENGTH(Arm2FElbowPt, FUarmPt)
            LinePt(Arm2FElbowPt, FUarmPt, LegLength, -DartAngle, FUarmPt)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y

            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2 + FCap3

            ' The front notch is gdFArmBot minus the front underarm arc length, measured from Cap4
            ' toward Cap5.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            AddLineBP(FUarmPt, Arm2FElbowPt)
            AddLineBP(BUArmPt, Arm2BElbowPt)

            ' For the upper piece's bottom edge, PetalCap bows 1 unit above the pivots and
            ' PuffSleeve dips to a point 4 below their midpoint; other styles draw no edge here.
            Select Case udtStyle.SleeveStyle
                Case Is = SleeveStylesTwo.PetalCap
                    dpP1.X = 0
                    dpP1.Y = Arm2BElbowPt.Y + 1
                    AddArcBP(Arm2BElbowPt, dpP1, Arm2FElbowPt)
                Case Is = SleeveStylesTwo.PuffSleeve
                    LocateMid(Arm2BElbowPt, Arm2FElbowPt, BackPoint)
                    BackPoint.Y = BackPoint.Y - 4
                    AddLineBP(Arm2BElbowPt, BackPoint)
                    AddLineBP(Arm2FElbowPt, BackPoint)
            End Select


            dpP0.X = 0
            dpP0.Y = SlvLength - 1
            dpP1.X = 0
            dpP1.Y = Arm2BElbowPt.Y + 2

            DrawGrainline(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = SlvLength + 3
            dpP1.X = 0
            dpP1.Y = SlvLength + 3 - 0.25
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Upper Sleeve"
            DrawText(dpP0, 120)
            ' Switching to layer 119 starts the lower piece, and the same bottom edge is drawn
            ' again so both pieces share that seam line.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            Select Case udtStyle.SleeveStyle
                Case Is = SleeveStylesTwo.PetalCap
                    dpP1.X = 0
                    dpP1.Y = Arm2BElbowPt.Y + 1
                    AddArcBP(Arm2BElbowPt, dpP1, Arm2FElbowPt)
                Case Is = SleeveStylesTwo.PuffSleeve
                    LocateMid(Arm2BElbowPt, Arm2FElbowPt, BackPoint)
                    BackPoint.Y = BackPoint.Y - 4
                    AddLineBP(Arm2BElbowPt, BackPoint)
                    AddLineBP(Arm2FElbowPt, BackPoint)
            End Select

            AddLineBP(Arm2FElbowPt, FElbowPt)
            AddLineBP(FElbowPt, FWristPt)

            ' The length of the front side from the elbow to the wrist is kept to size the
            ' matching back seam.
            LegLength = LINELENGTH(FElbowPt, FWristPt)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -(BElbow / 2)
            dpP1.Y = ShldElbow
            ' P1 and P2 lie Wrist from the origin, turned by plus and minus gdRAngle from the line
            ' toward the back elbow; they frame the wrist hem arc, which ends Wrist to the right
            ' of P2.
            Locate(dpP0, dpP1, Wrist, P0)
            LinePt(dpP0, P0, Wrist, gdRAngle, P1)
            LinePt(dpP0, P0, Wrist, -gdRAngle, P2)
            AddLineBP(Arm2BElbowPt, BElbowPt)
            ' P3 starts at the front side's length from P1 toward the back elbow point, then
            ' slides along the line from the dart apex so that both dart legs equal the distance
            ' from the apex to BElbowPt.
            Locate(P1, BElbowPt, LegLength, P3)
            ' The dart apex is at -BElbow/2 on the elbow line, halfway between the centre and the
            ' back elbow point.
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            LegLength = LINELENGTH(dpP0, BElbowPt)
            Locate(dpP0, P3, LegLength, P3)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            DrawDartLeg(dpP0, BElbowPt)
            DrawDartLeg(dpP0, P3)
            AddLineBP(P1, P3)
            dpP1.X = P2.X + Wrist
            dpP1.Y = P2.Y
            AddArcBP(P1, P2, dpP1)
            dpP1.X = P2.X + Wrist
            dpP1.Y = P2.Y
            AddLineBP(FWristPt, dpP1)
            LocateMid(BElbowPt, P3, P0)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            ' The angle from CalcAngle swings a line from P3 by PI minus that angle, and where it
            ' meets the dart centre line through the midpoint of the legs gives Int1, the peak the
            ' seam edge takes across the dart.
            dAngle = CalcAngle(dpP0, P3, P1)
            LegLength = LINELENGTH(dpP0, P3)
            LinePt(P3, dpP0, LegLength, PI - dAngle, P1)
            FindInt(dpP0, P0, P3, P1, Int1)
            AddLineBP(P3, Int1)
            AddLineBP(BElbowPt, Int1)
            dpP0.X = -(BElbow - BElbow / 2)
            dpP0.Y = ShldElbow
            DrawDartCenter(dpP0, Int1)

            ' Where the grainline starts depends on the style: at pivot height for PetalCap, or 1
            ' below the dip point for PuffSleeve.
            Select Case udtStyle.SleeveStyle
                Case Is = SleeveStylesTwo.PetalCap
                    dpP0.X = 0
                    dpP0.Y = Arm2BElbowPt.Y
                Case Is = SleeveStylesTwo.PuffSleeve
                    dpP0.X = 0
                    dpP0.Y = BackPoint.Y - 1
            End Select
            dpP1.X = 0
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = ShldElbow - 3
            gsPieceName = udtStyleText.SleeveStyle & " Lower Sleeve"
            DrawText(dpP0, 119)

            ' The results go to shared state: a cap difference of zero, a sloper offset equal to
            ' the cap top height, and the bicep width measured between the turned underarm points.
            gdCapDiff = 0

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' Seam allowances are added to a layer only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If
            dpP0.X = 0
            dpP0.Y = 3
            SeparatePieces(120, dpP0)
        Catch ex As Exception
            Dim st As String
            ' The error is reported with this routine's own name.
            st = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(st, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Builds a one-piece sleeve whose cap points turn about the underarm points, with one dart at
    ''' the crown centre and one dart midway along each side of the crown.
    ''' </summary>
    Friend Sub DartedCapSleeve()
        Try
            gbShirtSleeve = False
            ' Unlike JulietSleeve, the caplines carry only the ease, with no extra 0.15.
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase


            CapHeight = 0.7 - gdCapIncrement

            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight

            BBicep = Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            ' Elbow widths come from the elbow circumference setting, split equally between front
            ' and back; Elbow from above only positions PtB for Cap2.
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength


            CenterBicep = -(BBicep - Bicep / 2)

            ' The elbow line sits SleeveElbowDepth below the underarm line.
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' The wrist half-width is half the hem, held to at most half the bicep: Bicep 12 with
            ' a hem of 10 gives 5, and with a hem of 14 gives 6.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)

            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            Cap0.X = 0
            ' The crown rises 1.25 above the cap top, the same depth as the centre crown dart
            ' drawn from it.
            Cap0.Y = SlvLength + 1.25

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
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            dpP1.X = 0
            dpP1.Y = BUArmPt.Y
            DartAngle = INCHtoRAD(BUArmPt, dpP1, 2)

            Dim BackPoint1 As Point2d
            ' The back pivot is a copy of the back underarm point, so the turn moves the cap
            ' points while the underarm corner stays where it is.
            BackPoint1.X = BUArmPt.X
            BackPoint1.Y = BUArmPt.Y

            Pivot2.X = FUarmPt.X
            Pivot2.Y = FUarmPt.Y
            Dim BackPoint As Point2d
            BackPoint.X = 0
            BackPoint.Y = UArmLength + 1.25

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y

            LegLength = LINELENGTH(BackPoint1, Cap1)
            LinePt(BackPoint1, Cap1, LegLength, DartAngle, Cap1)
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            LegLength = LINELENGTH(BackPoint1, Cap2)
            LinePt(BackPoint1, Cap2, LegLength, DartAngle, Cap2)

            LegLength = LINELENGTH(BackPoint1, Cap3)
            LinePt(BackPoint1, Cap3, LegLength, DartAngle, Cap3)

            ' The lower back cap is a single arc through Cap1, Cap2 and Cap3, and the back notch
            ' is placed along this arc at gdBArmBot minus the underarm arc length.
            AddArcBP(Cap1, Cap2, Cap3)
            LocatePtArc(Cap1, Cap2, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            dpP1.X = -0.25
            dpP1.Y = Cap0.Y
            LegLength = LENGTHOFARC(Cap0, dpP1, Cap3)

            ' For an upper arc of length L, the dart edges sit at L/2 ± 0.625, making the dart
            ' 1.25 wide, and the helper points sit at L/2 ± 0.875; L 6 puts the edges at 2.375 and
            ' 3.625.
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 - 0.625, P0)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 + 0.625, P1)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 - 0.875, P2)
            LocatePtArc(Cap0, dpP1, Cap3, LegLength / 2 + 0.875, P3)

            ' The arc midpoint replaces dpP1. The side dart apex is 1.25 from it toward (0,
            ' UArmLength + 1.25), and the dart cap P4 lies 1/8 past it in the other direction.
            LocateMidArc(Cap0, dpP1, Cap3, dpP1)

            dpP0.X = 0
            dpP0.Y = UArmLength + 1.25
            Locate(dpP1, dpP0, 1.25, BackPoint)
            DrawDartLeg(P0, BackPoint)
            DrawDartLeg(P1, BackPoint)

            Locate(dpP1, dpP0, -1 / 8, P4)
            AddLineBP(P0, P4)
            AddLineBP(P1, P4)

            ' The upper arc is drawn again as two arcs that stop at the dart edges, one from Cap3
            ' to P1 and one from P0 to the crown dart's edge at -5/8, so the curve leaves the dart
            ' opening clear.
            AddArcBP(Cap3, P3, P1)
            dpP0.X = -5 / 8
            dpP0.Y = Cap0.Y
            AddArcBP(P0, P2, dpP0)


            ' The crown dart has its edges at ±5/8 on the crown line, its apex 1.25 below, and a
            ' cap peak 1/8 above.
            dpP0.X = -5 / 8
            dpP0.Y = Cap0.Y
            dpP1.X = 0
            dpP1.Y = Cap0.Y - 1.25
            dpP2.X = 5 / 8
            dpP2.Y = Cap0.Y
            DrawDartLeg(dpP0, dpP1)
            DrawDartLeg(dpP2, dpP1)
            dpP1.X = 0
            dpP1.Y = Cap0.Y + 1 / 8
            AddLineBP(dpP0, dpP1)
            AddLineBP(dpP2, dpP1)

            dpP1.X = 5 / 8
            dpP1.Y = Cap0.Y

            ' The front mirrors the back: Cap5 turns by the negated angle about the front underarm
            ' point, and the front upper arc gets the same 1.25-wide side dart.
            LegLength = LINELENGTH(Pivot2, Cap5)
            LinePt(Pivot2, Cap5, LegLength, -DartAngle, Cap5)
            dpP1.X = 1 / 4
            dpP1.Y = Cap0.Y
            LegLength = LENGTHOFARC(Cap0, dpP1, Cap5)

            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 - 0.625, P0)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 + 0.625, P1)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 - 0.875, P2)
            LocatePtArc(Cap0, dpP1, Cap5, LegLength / 2 + 0.875, P3)

            LocateMidArc(Cap0, dpP1, Cap5, dpP1)
            dpP0.X = 0
            dpP0.Y = UArmLength + 1.25
            Locate(dpP1, dpP0, 1.25, BackPoint)
            DrawDartLeg(P0, BackPoint)
            DrawDartLeg(P1, BackPoint)

            Locate(dpP1, dpP0, -1 / 8, P4)
            AddLineBP(P0, P4)
            AddLineBP(P1, P4)

            AddArcBP(Cap5, P3, P1)

            dpP0.X = 5 / 8
            dpP0.Y = Cap0.Y
            AddArcBP(P0, P2, dpP0)


            ' Cap4 turns last, and then the front underarm curve and notch are drawn from it in
            ' the same way as in JulietSleeve.
            LegLength = LINELENGTH(Pivot2, Cap4)
            LinePt(Pivot2, Cap4, LegLength, -DartAngle, Cap4)
            AddLineBP(Cap4, Cap5)
            dpP1.X = FUarmPt.X - 1 / 4
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            XOffset = 0
            DrawSleeveUnderarmSeam(SlvLength, XOffset)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1

            ' The grainline runs from 2 below the cap top to 1 above the wrist line.
            DrawGrainline(dpP0, dpP1)

            gdCapDiff = 0

            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            ' This routine draws only layer 119, so only that layer receives allowances.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodInfo.GetCurrentMethod.Name

            GeneralError(st, ex)

        End Try
    End Sub
End Module
