' Drafts sleeve pattern pieces on CAD layer 119 through gActiveCAD. From cap-line lengths it
' derives a cap height, then back and front bicep half-widths as right-triangle legs. It places
' cap, underarm, elbow and wrist points, draws the outline as arcs and lines, and sums the drawn
' segment lengths. The results are written to globals (gdFCapLength, gdBCapLength, gdCapDiff,
' gdSleeveSloperYOffset, gdBicepWidth) for other pattern code to read. The module-level fields
' below are scratch state shared by the drafting subs, and each sub overwrites the ones it uses.
Option Explicit On

Imports cyneRia.modLayerConstants
Imports cyneRia.modStructures
Imports cyneRia.modGlobals
Imports cyneRia.modFunctions
Imports cyneRia.modErrorCodes
Imports cyneRia.modCalc
Imports cyneRia.modMarkings
Imports cyneRia.modText
Imports cyneRia.modCal
Imports cyneRia.modArrays
Imports cyneRia.modFunctionCalls
Imports System.Reflection

Partial Module modSleeves
    ''' <summary>
    ''' Working points and lengths shared by the subs. Y rises toward the cap top; back points have
    ''' negative X and front points positive X, with the sleeve centre at X = 0.
    ''' </summary>
    Private TopCap As Point2d
    Private XOffset As Double
    Private Ph0, Ph1, Ph2, Ph3, Ph4 As Point2d
    Private BCapDiff, FCapDiff As Double
    Private MidWrist As Point2d
    Private FCapUnderInt As Point2d, BCapUnderInt As Point2d
    Private FElbowUnderInt As Point2d, BElbowUnderInt As Point2d
    Private FWristUnderInt As Point2d, BWristUnderInt As Point2d
    Private BUarmLength1, BUarmLength2 As Double
    Private dpP0, dpP1, dpP2, dpEasePt As Point2d
    Private Pivot1, Pivot2, DartPoint, DartBottom As Point2d
    Private FUarmPt, BUArmPt, FElbowPt, BElbowPt As Point2d
    Private FWristPt, BWristPt, MidHem As Point2d
    Private Cap0 As Point2d
    Private BCap1, BCap2, BCap3 As Double
    Private FCap1, FCap2, FCap3 As Double
    Private UArmLength, CapDiff, dAngle, SlvLength, Distance As Double
    Private BCapline, FCapline, FBicep, BBicep, Bicep, Cap, BElbow, FElbow As Double
    Private Wrist, Elbow, ShldElbow, CenterBicep As Double
    Private PtA, PtB, PtD, PtC As Point2d
    Private Cap1, Cap2, Cap3, Cap4, Cap5, Cap6, Int1 As Point2d
    Private Gathers, GAmount, CapHeight, DartAngle, LegLength As Double
    Private P0, P1, P2, P3, P4, P5, P6 As Point2d

    'Description - Draws the Fitted Long Sleeve at a starting point (x,y)
    'Modified - 6/30/98 - Revised fullness calcs. to start forward elbow ease
    'at the underarm and out to the hem.
    'Modified - 11/22/1999 - Changed FINDINT command for Cap4 to avoid incorrect
    '   intersections of lines PtC to Cap1 & PtB to PtA on some sleeves.
    'Modified - 9/04/2001 - Modified cap notations at top of sleeve for both the
    '   cyneria defined layers and Aldrich SE cap draft to rectify cap
    '   imbalance caused when using Aldrich SE cap style in standard pattern mode.
    Friend Sub FittedSleeve()
        ' Any exception is reported through GeneralError and not rethrown, so a failed draft
        ' leaves part of the outline and stale globals behind.
        Try
            'determine the capheight percent based on cap lines
            GetSleeveCapline(FCapline, BCapline, CapHeight)

            'compute the cap height in inches
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            ' The cap height is the mean cap line times the height fraction, plus a fixed setting.
            ' For example, front 8, back 9, fraction 0.3 and setting 0.5 give 8.5 × 0.3 + 0.5 =
            ' 3.05, and anything of 4 or less flags a shirt sleeve.
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            'bicep value compute and is used for Post_Blazer patterns
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
            ' Each half-width is the horizontal leg of a right triangle with the cap line as
            ' hypotenuse and Cap as height. For example, back 9 and Cap 3.05 give √(81 − 9.30) ≈
            ' 8.47. A Cap longer than the cap line produces NaN.
            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep
            'compute elbow and wrist
            'cap is calculated base on using 1/2 of the bicep.
            'Modification-7/20/99 to give real measurement for computer to run the design.
            '**********************
            If Bicep > udtMeas.Bicep Then
                ' Elbow only sets the X of PtB. It is the measured bicep less 1/8 when the drafted
                ' bicep exceeds it, otherwise the drafted bicep less 1/4.
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' The cap top sits Cap plus ShoulderHeight above the underarm line at UArmLength, and
            ' the elbow line sits SleeveElbowDepth below that underarm line.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' This equals (FBicep − BBicep) / 2, the midpoint between the two underarm points. For
            ' example, back 8.47 and front 7.5 give −0.485.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' Layer and colour are set before any geometry, so every added arc and line lands on
            ' the sleeve layer that DrawText and AddSeams later use.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            'Cap1, 2, 3, 4, 5, 6 are the points that define the cap shape
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            ' Cap1 is located BBicep/8 along the back diagonal that runs from 7/8 of the back
            ' half-width at underarm level to Bicep/8 behind the centre at the cap top.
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
            ' Cap3 is located on the same back diagonal, starting from its top end, at the
            ' distance Bicep/8.
            Locate(dpP0, dpP1, Distance, Cap3)

            dpP0.X = FBicep / 2 + FBicep / 4
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            ' Cap4 and Cap5 mirror the back construction on the front diagonal, which runs from
            ' 3/4 of the front half-width at underarm level to Bicep/8 ahead of the centre.
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            'Calculating the places of the arm holes including the under arm.
            BUArmPt.X = -BBicep
            ' The underarm points sit at each bicep half-width, and the elbow points sit at half
            ' the elbow setting on each side.
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            'Changed from angle based to X and Y coordinates
            DrawMarkings(FUarmPt, BUArmPt)
            'Drawing armhole for fitted blouse.
            Select Case udtStyle.ArmholeType
                'borrowed from Armhole type 7.  all curve and the back
                Case 1, 2
                    ' For the back cap, an arc runs from the underarm point to Cap1, shaped by a
                    ' point 1/4 inside it. A straight line follows from Cap1 to Cap3, and a top
                    ' arc runs to the cap centre. The three measured lengths sum to gdBCapLength.
                    dpP1.X = BUArmPt.X + 1 / 4
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)

                    ' The back match mark lies the rest of the bodice's lower back armhole beyond
                    ' the first arc, measured from Cap1 along the straight segment. A gdBArmBot
                    ' shorter than BCap1 gives a negative distance.
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = -1 / 4
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    dpP1.X = 1 / 4
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    EaseCircleMarking(Cap4)
                    dpP1.X = FUarmPt.X - 1 / 4
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3

                    ' The front match mark follows the same rule from Cap4 using gdFArmBot. It is
                    ' drawn as a rectangle, where the back one is a circle, so the two sides can
                    ' be told apart.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)
                    '************
                    'This section added so the measured wrist numbers will work for the
                    '	Aldrich SE modified cap and the original cap.
                Case 3
                    '*************************************************
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    ' This style uses one arc over the whole cap, so all of it is stored as front
                    ' length and the back length is zero.
                    AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0
                    '****************************************
            End Select
            'Option for cap ease at arm length.  Not essential at this point.
            XOffset = 0
            ' Zero cap ease offset is passed to the underarm seam drawing.
            DrawSleeveUnderarmSeam(SlvLength, XOffset)

            Select Case udtGlobal.iUnits
                Case 0
                    ' Each side's ease is cap length minus bodice armhole length. CapDiff is half
                    ' the front-minus-back difference, and gdCapDiff then becomes the total. For
                    ' example, front 0.5 and back 0.6 give CapDiff −0.05 and total 1.1.
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff += gdBCapDiff

                Case 1
                    ' Only the reported ease is scaled by dUnits. CapDiff stays in drafting units
                    ' because it positions the notch.
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round(((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2, 3)
                    gdCapDiff = Math.Round((gdCapDiff + gdBCapDiff), 2)
            End Select
            ' With a single arc the back length is zero, so the ease figures are forced to zero
            ' and the top notch stays on the centre line.
            If udtStyle.ArmholeType = 3 Then
                CapDiff = 0
                gdCapDiff = 0
            End If

            gdSleeveSloperYOffset = SlvLength
            'Added for passing to EaseFromArm
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' A detachable sleeve gets a short grainline that ends SleeveShortLen below its 2-inch
            ' start. Otherwise the grainline runs down to 1 above the back wrist point.
            If udtStyle.SleeveDetachable Then
                dpP0.X = 0
                dpP0.Y = SlvLength - 2
                dpP1.X = 0
                dpP1.Y = SlvLength - (udtDefault.SleeveShortLen + 2)
                DrawGrainline(dpP0, dpP1)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength - 2
                dpP1.X = 0
                dpP1.Y = BWristPt.Y + 1
                DrawGrainline(dpP0, dpP1)
            End If

            ' The top notch is shifted by −CapDiff, toward the side with less ease. The −0.05
            ' example places it at X = 0.05.
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            ' gsPieceName is set immediately before each DrawText call, once for each piece layer.
            gsPieceName = udtStyleText.SleeveStyle + " Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            'add text and seam for short sleeve
            If udtStyle.SleeveDetachable Then
                ' The lower sleeve is labelled 4 above the front wrist on layer 126 and seamed in
                ' its own colour, and SeparatePieces is then called with an offset of (0, −5).
                dpP0.X = -1
                dpP0.Y = FWristPt.Y + 4
                gsPieceName = udtStyleText.SleeveStyle + " Lower Sleeve"
                DrawText(dpP0, 126)
                If udtSetting.SeamAll > 0 Then
                    AddSeams(126, colSleeveShort, True)
                End If
                dpP0.X = 0
                dpP0.Y = -5
                SeparatePieces(126, dpP0)
            End If


        Catch ex As Exception
            ' The current method's name is obtained by reflection so that GeneralError can report
            ' where the failure happened.
            Dim st As String = MethodInfo.GetCurrentMethod.Name

            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a one-piece caftan sleeve toward negative X from a vertical centre line at X = 0. It
    ''' has no error handler, and its local P0 and P1 hide the module fields.
    ''' </summary>
    Friend Sub CaftanSleeve()
        Dim P0, P1 As Point2d
        gActiveCAD.SetLayer(-1, 119)
        gActiveCAD.SetColor(-1, colSleeve)
        P0.X = 0 : P0.Y = gdpFShldPt.Y
        P1.X = 0 : P1.Y = -udtSetting.FinLength
        ' The sleeve extends past the shoulder by the sleeve length less the front shoulder
        ' length.
        SlvLength = udtSetting.SleeveLength - gdFShLth
        AddLineBP(P0, P1)
        dpP1.X = -SlvLength : dpP1.Y = P0.Y
        AddLineBP(P0, dpP1)
        dpP0.X = -SlvLength : dpP0.Y = P0.Y
        ' The hem edge drops half the hem circumference from the top line.
        dpP1.X = -SlvLength : dpP1.Y = P0.Y - udtSetting.SleeveHemCir / 2
        AddLineBP(dpP0, dpP1)
        dpP0.X = -SlvLength : dpP0.Y = P0.Y - udtSetting.SleeveHemCir / 2
        dpP1.X = -(SlvLength - 1 / 4) : dpP1.Y = P0.Y - udtSetting.SleeveHemCir / 2
        ' An arc curves from the hem corner to a point halfway back and SlvLength/3 lower. For
        ' example, SlvLength 20 and hem 12 run from (−20, y−6) to (−10, y−12.67), and a line then
        ' closes back to P1.
        dpP2.X = -(SlvLength - SlvLength / 2) : dpP2.Y = P0.Y - (udtSetting.SleeveHemCir / 2 + SlvLength / 3)
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(SlvLength - SlvLength / 2) : dpP0.Y = P0.Y - (udtSetting.SleeveHemCir / 2 + SlvLength / 3)
        AddLineBP(dpP0, P1)
        dpP0.X = -3 : dpP0.Y = SlvLength - 3
        gsPieceName = "Sleeve"
        DrawText(dpP0, 119)
        If udtSetting.SeamAll > 0 Then
            AddSeams(119, colSleeve, True)
        End If


    End Sub
    'Description - Draws the Mock Two Piece Sleeve (Vintage Look)
    'Created - 10/21/2004
    Friend Sub MockTwoPcSleeve()
        'Locations for the computed cap lines
        Dim P0, P1, P2 As Point2d
        ' Draws a vintage mock two-piece sleeve. The cap lines come straight from the armhole
        ' lengths plus cap ease, and the height fraction is 1/2 less gdCapIncrement.
        Try

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            CapHeight = 1 / 2 - gdCapIncrement

            'compute the cap height in inches
            Cap = (BCapline + FCapline) / 2 * CapHeight + udtSetting.SleeveCapHeight
            If Cap <= 4 Then
                gbShirtSleeve = True
            Else
                gbShirtSleeve = False
            End If
            'bicep value compute and is used for Post_Blazer patterns
            BBicep = Math.Sqrt(Math.Pow(BCapline, 2) - Math.Pow(Cap, 2))
            FBicep = Math.Sqrt(Math.Pow(FCapline, 2) - Math.Pow(Cap, 2))
            Bicep = BBicep + FBicep
            'compute elbow and wrist
            'cap is calculated base on using 1/2 of the bicep.
            'Modification-7/20/99 to give real measurement for computer to run the design.
            '**********************
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' There is no shoulder height term, so the cap top is exactly Cap above the underarm
            ' line.
            SlvLength = Cap + udtSetting.SleeveLength
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            'Calculating the places of the arm holes including the under arm.
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            Wrist = udtSetting.SleeveHemCir / 2

            Cap0.X = 0 : Cap0.Y = SlvLength
            LegLength = LINELENGTH(BUArmPt, Cap0)
            ' P2 is located a third of LegLength along the back leg from the underarm point toward
            ' the cap top. The arc below P2 is only measured for gdBCapLength and never drawn, so
            ' the back outline starts at P2.
            Locate(BUArmPt, Cap0, LegLength / 3, P2)
            dpP1.X = BUArmPt.X + 1 / 4
            dpP1.Y = BUArmPt.Y
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, P2)
            dpP1.X = -1 / 4 : dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, P2)
            BCap2 = LENGTHOFARC(Cap0, dpP1, P2)

            gdBCapLength = BCap1 + BCap2

            ' The horizontal width cut off at the back is repeated outside the front underarm
            ' point as P1, so both mock seams sit equally far from the bicep line.
            Dim BackOffset As Double = Math.Abs(BUArmPt.X - P2.X)

            dpP1.X = 1 / 4 : dpP1.Y = SlvLength
            ' The front cap is two arcs joined at the midpoint between the cap top and the front
            ' underarm point.
            LocateMid(Cap0, FUarmPt, Cap1)
            AddArcBP(Cap0, dpP1, Cap1)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap1)

            dpP2.X = FUarmPt.X - 1 / 4
            dpP2.Y = FUarmPt.Y
            AddArcBP(Cap1, dpP2, FUarmPt)
            FCap2 = LENGTHOFARC(Cap1, dpP2, FUarmPt)
            gdFCapLength = FCap1 + FCap2

            P1.X = FUarmPt.X + BackOffset
            P1.Y = P2.Y
            dpP1.X = FUarmPt.X + 1 / 4
            dpP1.Y = FUarmPt.Y
            AddArcBP(FUarmPt, dpP1, P1)

            'wrist band shape
            BWristPt.X = CenterBicep - Wrist
            ' The wrist points are centred on CenterBicep with half the hem circumference on each
            ' side, then relocated SleeveLength along each underarm seam direction.
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = CenterBicep + Wrist
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            'now lengthen to finish the length
            Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
            Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)

            ' P0 lies directly below P2, so the back seam is vertical while the front seam slants
            ' from P1 to the wrist.
            P0.X = P2.X : P0.Y = BWristPt.Y
            AddLineBP(P2, P0)
            AddLineBP(P1, FWristPt)
            'Add hem arc
            dpP1.X = 2 : dpP1.Y = FWristPt.Y + 1 / 4
            dpP2.X = 0 : dpP2.Y = FWristPt.Y
            AddArcBP(FWristPt, dpP1, dpP2)
            ' The hem is two arcs meeting at X = 0. Their summed lengths replace the straight
            ' wrist width stored just above.
            gdFinWrist = LENGTHOFARC(FWristPt, dpP1, dpP2)

            dpP0.X = P0.X : dpP0.Y = FWristPt.Y
            dpP1.X = -2 : dpP1.Y = FWristPt.Y - 1 / 4
            dpP2.X = 0 : dpP2.Y = FWristPt.Y
            AddArcBP(P0, dpP1, dpP2)
            gdFinWrist = gdFinWrist + LENGTHOFARC(P0, dpP1, dpP2)

            ' In this draft both sides are always scaled by dUnits, and no offset notch is
            ' computed.
            FCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
            BCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
            gdCapDiff = Math.Round((FCapDiff + BCapDiff), 2)

            'Added for passing to EaseFromArm
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = 0
            dpP0.Y = SlvLength - 2
            dpP1.X = 0
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
        Catch ex As Exception
            Dim st As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub
End Module
