Option Strict Off
Option Explicit On

Imports cyneRia.modStructures
Imports cyneRia.modGlobals
Imports cyneRia.modLayerConstants
Imports cyneRia.modFunctionCalls
Imports cyneRia.modErrorCodes

Partial Module modSleeves

#Region "Module Level Variables"

#End Region

#Region "Bishop Sleeve Code"

    ''' <summary>
    ''' Bishop sleeve: side seams shortened to three quarters and flared, with a wrist opening that
    ''' dips one unit below the wrist line, plus an optional placket slash or cuff marks. The centre
    ''' line is x = 0, the back lies at negative x and the front at positive x.
    ''' </summary>
    Friend Sub BishopSleeve()

        Dim PlacketPt As Point2d
        Dim PlacketEndPt As Point2d

        Try
            gbShirtSleeve = False


            'Initial Sleeve calculations
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            ' Each capline is the armhole seam length plus cap ease, and it becomes the hypotenuse
            ' of the triangle solved below.
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            ' Armhole types outside 1 to 3 leave CapHeight at whatever an earlier draft stored in
            ' it.
            Select Case udtStyle.ArmholeType
                Case 1
                    'Princess Armhole
                    CapHeight = 0.7 - gdCapIncrement
                Case 2
                    'Fitted Armhole
                    CapHeight = 0.5 - gdCapIncrement
                Case 3
                    'Standard Armhole
                    CapHeight = 0.3 - gdCapIncrement
            End Select

            ' Cap is the vertical rise used for the triangle: the average capline times the
            ' fraction, plus any extra cap height. Example: front 8 and back 8.5 with 0.5 ease
            ' give 8.5 and 9, and the standard fraction 0.3 with no increment or extra gives Cap =
            ' 8.75 * 0.3 = 2.625.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' This is the horizontal leg of the right triangle with hypotenuse = capline and
            ' height = Cap. Continuing the example, BBicep = sqrt(81 - 6.89) ≈ 8.61 and FBicep ≈
            ' 8.08, so Bicep ≈ 16.69. Cap must stay below each capline, because a negative base
            ' raised to 0.5 yields NaN.
            BBicep = ((BCapline ^ 2) - (Cap ^ 2)) ^ 0.5
            FBicep = ((FCapline ^ 2) - (Cap ^ 2)) ^ 0.5
            Bicep = BBicep + FBicep
            ' The cap top ends up Cap + ShoulderHeight above the underarm points, which sit at y =
            ' SleeveLength.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength


            'Set the critical points for the sleeve
            'Top of sleeve
            Cap0.X = 0
            Cap0.Y = SlvLength
            'Bottom Of Cap 1 front and back
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BWristPt.X = -BBicep
            ' Subtracting SleeveLength from the underarm height puts both wrist points on y = 0,
            ' the wrist line.
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FWristPt.X = FBicep
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            Dim MidFac As Double
            ' MidFac scales the flare angle. Sleeves shorter than half the default wrist length
            ' get 1.5, and all others get 2.5.
            If UArmLength < udtDefault.SleeveWristLen / 2 Then
                MidFac = 1.5
            Else
                MidFac = 2.5
            End If

            ' Everything that follows goes on layer 119 in the sleeve colour, and DrawText and
            ' AddSeams below use the same layer number.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            'Back
            LegLength = LINELENGTH(BUArmPt, Cap0)
            ' Cap1 sits a third of the way up the straight underarm-to-top line. It splits the
            ' back cap into two arcs and carries the ease mark.
            Locate(BUArmPt, Cap0, LegLength / 3, Cap1)
            dpP0.X = Cap1.X
            dpP0.Y = 0#
            ' DartAngle comes from INCHtoRAD applied to the vertical from Cap1 down to y = 0 with
            ' the value 2. Scaled by MidFac, it sets how far each side seam swings.
            DartAngle = INCHtoRAD(Cap1, dpP0, 2)
            dpP1.X = BUArmPt.X + (1 * 0.25)
            dpP1.Y = BUArmPt.Y
            ' Each cap arc gets a guide point a quarter unit in from its end at the same height.
            ' LENGTHOFARC is called with the same three points, so the measured length matches the
            ' drawn curve.
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            EaseCircleMarking(Cap1)
            dpP1.X = -(1 * 0.25)
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, Cap1)
            BCap2 = LENGTHOFARC(Cap0, dpP1, Cap1)
            ' The back cap length is the sum of both arcs, and comparing it with gdBArmLength
            ' gives the back ease below.
            gdBCapLength = BCap1 + BCap2
            ' The back notch lies gdBArmBot from the underarm. The lower arc already supplies
            ' BCap1, so only the remainder is measured along the upper arc from Cap1.
            LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            ' Both wrist points are pulled up to three quarters of the underarm-to-wrist distance.
            ' Since that distance equals UArmLength, they land at y = UArmLength * 0.25.
            Locate(FUarmPt, FWristPt, UArmLength * 0.75, FWristPt)
            Locate(BUArmPt, BWristPt, UArmLength * 0.75, BWristPt)
            LegLength = LINELENGTH(BUArmPt, BWristPt)
            ' The back seam keeps its length but is rotated by -DartAngle * MidFac. The front uses
            ' the positive angle, so the two seams turn in opposite directions.
            LinePt(BUArmPt, BWristPt, LegLength, -(DartAngle * MidFac), BWristPt)
            AddLineBP(BUArmPt, BWristPt)
            LegLength = LINELENGTH(FUarmPt, Cap0)
            ' The front mirrors the back, but its arcs are drawn top-down, so FCap1 is the upper
            ' arc and FCap2 the lower one.
            Locate(FUarmPt, Cap0, LegLength / 3, Cap2)
            dpP1.X = (1 * 0.25)
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, Cap2)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap2)
            dpP1.X = FUarmPt.X - (1 * 0.25)
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap2, dpP1, FUarmPt)
            FCap2 = LENGTHOFARC(Cap2, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2
            EaseCircleMarking(Cap2)
            dpP0.X = (1 * 0.25)
            dpP0.Y = SlvLength
            ' The front notch is placed gdFArmBot from the underarm like the back one. It is
            ' marked with a filled rectangle instead of a circle so front and back can be told
            ' apart.
            LocatePtArc(Cap2, dpP0, Cap0, gdFArmBot - FCap2, dpP0)
            FilledRectangleMarking(dpP0)
            LegLength = LINELENGTH(FUarmPt, FWristPt)
            LinePt(FUarmPt, FWristPt, LegLength, DartAngle * MidFac, FWristPt)
            AddLineBP(FUarmPt, FWristPt)

            'Wrist Opening
            dpP0.X = FWristPt.X - (1 * 0.25)
            ' The wrist edge is two arcs meeting at (0, BWristPt.Y - 1), one unit below the back
            ' wrist point. The back guide point also drops 0.1, and the two lengths together
            ' become gdFinWrist.
            dpP0.Y = FWristPt.Y
            dpP1.X = 0#
            dpP1.Y = BWristPt.Y - 1
            AddArcBP(FWristPt, dpP0, dpP1)
            Dim FinWrist As Double = LENGTHOFARC(FWristPt, dpP0, dpP1)
            dpP0.X = BWristPt.X + (1 * 0.25)
            dpP0.Y = BWristPt.Y - 0.1
            dpP1.X = 0#
            dpP1.Y = BWristPt.Y - 1
            AddArcBP(BWristPt, dpP0, dpP1)
            Dim BinWrist As Double = LENGTHOFARC(BWristPt, dpP0, dpP1)

            ' English units round each ease to two decimals before halving, while metric converts
            ' with dUnits first. Example: front cap 9.00 against armhole 8.00 and back cap 9.30
            ' against 8.50 give 1.00 and 0.80, so CapDiff = (1.00 - 0.80) / 2 = 0.1 and the total
            ' ease is 1.8.
            Select Case udtGlobal.iUnits
                Case UnitType.English
                    gdCapDiff = Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = Math.Round((gdBCapLength - gdBArmLength), 2)
                    CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    ' gdCapDiff is overwritten with the total only after CapDiff has been taken
                    ' from its front-only value, so the order of these lines matters.
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case UnitType.Metric
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            'Draw the grainline
            dpP0.X = 0.0#
            ' The grainline runs along x = 0 from two units below the cap top to one unit above
            ' the back wrist point.
            dpP0.Y = SlvLength - 2
            dpP1.X = 0.0#
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            gdFinWrist = FinWrist + BinWrist

            ' A placket takes priority, and the cuff marks are drawn only when no placket is
            ' chosen.
            If udtStyle.SleevePlacket > SleevePlacket.None Then
                'Add the wrist closure
                dpP1.X = (BWristPt.X + (1 * 0.25))
                dpP1.Y = (BWristPt.Y - 0.1)
                dpP0.X = 0.0#
                dpP0.Y = BWristPt.Y - 1
                ' The opening sits on the back wrist arc, a third of the finished wrist minus 0.5
                ' from the back seam, so a 9-unit wrist puts it 2.5 along. PlacketEndPt lies 0.25
                ' further on a straight line toward the arc's lowest point.
                LocatePtArc(BWristPt, dpP1, dpP0, gdFinWrist / 3 - 0.5, PlacketPt)
                Locate(PlacketPt, dpP0, 0.25, PlacketEndPt)

                ' The choice is made on the placket's display text, and texts other than these two
                ' draw no placket lines.
                Select Case udtStyleText.SleevePlacket
                    Case "Tailored"
                        ' A tailored placket is one 4.5-unit vertical slash up from PlacketPt,
                        ' labelled at its midpoint half a unit to the right. The label text is put
                        ' in gsPieceName just before the draw call, as for the piece label at the
                        ' end.
                        Dim PlacketLength As Double = 4.5
                        dpP1.X = PlacketPt.X
                        dpP1.Y = PlacketPt.Y + PlacketLength

                        DrawDartLeg(PlacketPt, dpP1)
                        dpP0.X = PlacketPt.X + 0.5
                        dpP0.Y = PlacketPt.Y + (PlacketLength / 2)

                        gsPieceName = "Slash Line"
                        DrawTextToAngle(dpP0, gdRAngle)

                    Case "Bias Bound"
                        ' A bias-bound opening draws three legs, from PlacketPt, from a point
                        ' 0.125 to its right and from PlacketEndPt, all meeting at one apex three
                        ' units above the front wrist point.
                        dpP1.X = PlacketPt.X
                        dpP1.Y = FWristPt.Y + 3
                        DrawDartLeg(PlacketPt, dpP1)
                        dpP0.X = PlacketPt.X + 0.125
                        dpP0.Y = PlacketPt.Y
                        dpP1.X = PlacketPt.X
                        dpP1.Y = FWristPt.Y + 3
                        DrawDartLeg(dpP0, dpP1)
                        dpP1.X = PlacketPt.X
                        dpP1.Y = FWristPt.Y + 3
                        DrawDartLeg(PlacketEndPt, dpP1)
                End Select
            Else
                If udtStyle.SleeveCuff > SleeveCuff.None Then

                    'Add the wrist closure
                    dpP1.X = (BWristPt.X + (1 * 0.25))
                    dpP1.Y = (BWristPt.Y - 0.1)
                    dpP0.X = 0.0#
                    dpP0.Y = BWristPt.Y - 1
                    ' For a cuff, the opening is marked by two circles on the wrist arc, the
                    ' second one unit further along than the first.
                    LocatePtArc(BWristPt, dpP1, dpP0, gdFinWrist / 3 - 0.5, PlacketPt)
                    LocatePtArc(PlacketPt, dpP1, dpP0, 1, PlacketEndPt)
                    CircleMarking(PlacketPt)
                    CircleMarking(PlacketEndPt)
                End If
            End If


            'Save the Sleeve Slopers YOffset for manipulating the slopers
            gdSleeveSloperYOffset = SlvLength

            'Get the bicep width
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            'Add text
            dpP0.X = -2
            ' The piece label goes two units left of centre and three below the cap top, using the
            ' style text followed by " Sleeve".
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            ' Seam allowance lines are added only when SeamAll is positive, on the same layer and
            ' in the same colour.
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)


        Catch ex As Exception
            ' Any exception is reported with this sub's name and swallowed, and globals assigned
            ' before the failure keep their new values.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region

#Region "Bell Sleeve Code"

    ''' <summary>
    ''' Bell sleeve: the same cap and bicep construction as the bishop sleeve. Here the side seams
    ''' run the full length to y = 0 before flaring, and the hem is a single arc guided through (0,
    ''' -1).
    ''' </summary>
    Friend Sub BellSleeve()

        Try
            gbShirtSleeve = False


            'Initial Sleeve calculations
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            Select Case udtStyle.ArmholeType
                Case 1
                    'Princess Armhole
                    CapHeight = 0.7 - gdCapIncrement
                Case 2
                    'Fitted Armhole
                    CapHeight = 0.5 - gdCapIncrement
                Case 3
                    'Standard Armhole
                    CapHeight = 0.3 - gdCapIncrement
            End Select

            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = ((BCapline ^ 2) - (Cap ^ 2)) ^ 0.5

            FBicep = ((FCapline ^ 2) - (Cap ^ 2)) ^ 0.5
            Bicep = BBicep + FBicep
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength


            'Set the critical points for the sleeve
            'Top of sleeve
            Cap0.X = 0
            Cap0.Y = SlvLength
            'Bottom Of Cap 1 front and back
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BWristPt.X = -BBicep
            ' Unlike the bishop sleeve, the wrist points are not shortened, so the flare rotation
            ' acts on the full sleeve length.
            BWristPt.Y = 0
            FUarmPt.X = FBicep
            FUarmPt.Y = BUArmPt.Y
            FWristPt.X = FBicep
            FWristPt.Y = BWristPt.Y
            Dim MidFac As Double

            If UArmLength < udtDefault.SleeveWristLen / 2 Then
                MidFac = 1.5
            Else
                MidFac = 2.5
            End If

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            'Back
            LegLength = LINELENGTH(BUArmPt, Cap0)
            Locate(BUArmPt, Cap0, LegLength / 3, Cap1)
            dpP0.X = Cap1.X
            dpP0.Y = 0#
            DartAngle = INCHtoRAD(Cap1, dpP0, 2)
            dpP1.X = BUArmPt.X + (1 * 0.25)
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            EaseCircleMarking(Cap1)
            dpP1.X = -(1 * 0.25)
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, Cap1)
            BCap2 = LENGTHOFARC(Cap0, dpP1, Cap1)
            gdBCapLength = BCap1 + BCap2
            LocatePtArc(Cap1, dpP1, Cap0, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)
            LegLength = LINELENGTH(BUArmPt, BWristPt)
            ' The back and front seams rotate by equal and opposite multiples of DartAngle and
            ' keep their full lengths.
            LinePt(BUArmPt, BWristPt, LegLength, -(DartAngle * MidFac), BWristPt)
            AddLineBP(BUArmPt, BWristPt)
            LegLength = LINELENGTH(FUarmPt, Cap0)
            Locate(FUarmPt, Cap0, LegLength / 3, Cap2)
            dpP1.X = (1 * 0.25)
            dpP1.Y = SlvLength
            AddArcBP(Cap0, dpP1, Cap2)
            FCap1 = LENGTHOFARC(Cap0, dpP1, Cap2)
            dpP1.X = FUarmPt.X - (1 * 0.25)
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap2, dpP1, FUarmPt)
            FCap2 = LENGTHOFARC(Cap2, dpP1, FUarmPt)
            gdFCapLength = FCap1 + FCap2
            EaseCircleMarking(Cap2)
            dpP0.X = (1 * 0.25)
            dpP0.Y = SlvLength
            LocatePtArc(Cap2, dpP0, Cap0, gdFArmBot - FCap2, dpP0)
            FilledRectangleMarking(dpP0)
            LegLength = LINELENGTH(FUarmPt, FWristPt)
            LinePt(FUarmPt, FWristPt, LegLength, DartAngle * MidFac, FWristPt)
            AddLineBP(FUarmPt, FWristPt)

            'Wrist Opening
            dpP1.X = 0.0#
            dpP1.Y = BWristPt.Y - 1
            ' One arc joins the two flared wrist points. The finished wrist length is measured on
            ' that arc with the same guide point, after the Y offset is saved.
            AddArcBP(BWristPt, dpP1, FWristPt)

            'Save the Sleeve Slopers YOffset for manipulating the slopers
            gdSleeveSloperYOffset = SlvLength
            gdFinWrist = LENGTHOFARC(BWristPt, dpP1, FWristPt)

            ' The ease bookkeeping matches the bishop sleeve, including reusing gdCapDiff for the
            ' total only after CapDiff is taken.
            Select Case udtGlobal.iUnits
                Case UnitType.English
                    gdCapDiff = Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = Math.Round((gdBCapLength - gdBArmLength), 2)
                    CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case UnitType.Metric
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            'Draw the grainline
            dpP0.X = 0.0#
            dpP0.Y = SlvLength - 2
            dpP1.X = 0.0#
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)
            'Add text
            dpP0.X = -2
            dpP0.Y = SlvLength - 3
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region

#Region "Cap Sleeve Code"

    ''' <summary>
    ''' Cap sleeve: a short sleeve with about one unit of side seam below the underarm. Fitted and
    ''' princess armholes build each half of the cap as arc, straight line, arc, while a standard
    ''' armhole gets a single arc.
    ''' </summary>
    Friend Sub CapSleeve()

        Try
            gbShirtSleeve = False


            'Initial Sleeve calculations
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase
            ' For each armhole type, the cap fractions here are 0.1 lower than in the other
            ' sleeves.
            Select Case udtStyle.ArmholeType
                Case 1
                    'Princess Armhole
                    CapHeight = 0.6 - gdCapIncrement
                Case 2
                    'Fitted Armhole
                    CapHeight = 0.4 - gdCapIncrement
                Case 3
                    'Standard Armhole
                    CapHeight = 0.2 - gdCapIncrement
            End Select

            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            BBicep = ((BCapline ^ 2) - (Cap ^ 2)) ^ 0.5
            FBicep = ((FCapline ^ 2) - (Cap ^ 2)) ^ 0.5
            Bicep = BBicep + FBicep
            ' Cap is lowered by 0.5 only after the bicep widths are solved, so the top sits half a
            ' unit below the triangle used for the widths.
            Cap = Cap - 0.5
            ' Elbow is kept near the measured bicep: 0.125 below it when the drafted bicep is
            ' larger, otherwise 0.25 below the drafted bicep.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' CenterBicep equals (FBicep - BBicep) / 2, the x of the bicep midpoint. For example,
            ' back 8.6 and front 8.1 give -0.25.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' Wrist is half the drafted bicep, so each wrist point starts Bicep / 2 from centre
            ' before being pulled up toward the underarm.
            Wrist = Bicep / 2

            ' Cap1 and Cap3 lie on one straight line from (-7/8 BBicep, underarm height) to
            ' (-Bicep/8, top). Cap1 is BBicep/8 from the lower end and Cap3 is Bicep/8 from the
            ' upper end, and the back cap's straight section runs between them.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            ' Cap2 is where the line from mid-back at underarm height to a quarter-elbow point at
            ' elbow height crosses the Cap1 line. It is then shifted by Locate with distance -0.25
            ' relative to PtA.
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

            ' Cap4 and Cap5 are found the same way on the front line from (3/4 FBicep, underarm
            ' height) to (Bicep/8, top). Cap4 is FBicep/4 from the lower end and Cap5 is Bicep/8
            ' from the upper end.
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

            'Set the critical points for the sleeve
            'Bottom Of Cap 1 front and back
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            'Elbow point
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            'Bottom of cap 2 side
            BWristPt.X = -(Wrist)
            BWristPt.Y = 0
            'Bottom Of Cap1 front and back
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            'Elbow point
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            'Bottom of cap 2 side
            FWristPt.X = Wrist
            FWristPt.Y = 0


            ' Each wrist point is moved to one unit from its underarm point along the seam and
            ' then brought 0.125 toward the centre, which gives the short underarm seam.
            Locate(FUarmPt, FWristPt, 1, FWristPt)
            Locate(BUArmPt, BWristPt, 1, BWristPt)
            FWristPt.X = FWristPt.X - 0.125
            BWristPt.X = BWristPt.X + 0.125
            ' MidHem comes from LinePt, 0.5 from the back wrist point toward the underarm at angle
            ' -gdRAngle, and is then lowered 0.1. It serves as the middle point of the hem arc.
            LinePt(BWristPt, BUArmPt, 0.5, -gdRAngle, MidHem)
            MidHem.Y = MidHem.Y - 0.1


            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Armhole types other than these three leave the cap undrawn and the cap lengths at
            ' their earlier values.
            Select Case udtStyle.ArmholeType
                Case ArmholeType.Princess, ArmholeType.Fitted
                    'Back
                    dpP1.X = BUArmPt.X + (1 * 0.25)
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    ' The back ease mark sits 1.5 along the straight section. The back notch is
                    ' gdBArmBot from the underarm, with BCap1 already covered by the lower arc.
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)
                    dpP0.X = 0#
                    dpP0.Y = SlvLength
                    dpP1.X = -(1 * 0.25)
                    dpP1.Y = SlvLength
                    ' The top arc runs from the cap top to Cap3, with a guide a quarter unit
                    ' toward the back, so the back cap is lower arc plus straight section plus top
                    ' arc.
                    AddArcBP(dpP0, dpP1, Cap3)
                    BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
                    gdBCapLength = BCap1 + BCap2 + BCap3
                    'Front
                    dpP0.X = 0#
                    dpP0.Y = SlvLength
                    dpP1.X = (1 * 0.25)
                    dpP1.Y = SlvLength
                    AddArcBP(dpP0, dpP1, Cap5)
                    FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
                    ' The front runs in reverse order: top arc to Cap5, straight Cap4-Cap5, then
                    ' lower arc from Cap4 to the underarm. Its notch is measured from Cap4 along
                    ' the straight section, gdFArmBot less the lower arc.
                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    dpP1.X = FUarmPt.X - (1 * 0.25)
                    dpP1.Y = FUarmPt.Y

                    AddArcBP(Cap4, dpP1, FUarmPt)
                    EaseCircleMarking(Cap4)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)

                Case ArmholeType.Standard
                    dpP0.X = 0#
                    dpP0.Y = SlvLength
                    ' A standard armhole gets one arc from the back underarm through the top to
                    ' the front underarm. Its whole length is booked to the front and the back
                    ' length is zero, so gdBCapDiff becomes minus the back armhole length.
                    AddArcBP(BUArmPt, dpP0, FUarmPt)
                    gdFCapLength = LENGTHOFARC(BUArmPt, dpP0, FUarmPt)
                    gdBCapLength = 0
            End Select

            ' The short side seams and the hem arc are drawn for every armhole type.
            AddLineBP(BUArmPt, BWristPt)
            AddLineBP(FUarmPt, FWristPt)

            'Wrist Opening
            AddArcBP(BWristPt, MidHem, FWristPt)

            Select Case udtGlobal.iUnits
                Case UnitType.English
                    gdCapDiff = Math.Round((gdFCapLength - gdFArmLength), 2)
                    gdBCapDiff = Math.Round((gdBCapLength - gdBArmLength), 2)
                    CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case UnitType.Metric
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    ' Unlike the bishop and bell versions, metric CapDiff here comes from the
                    ' unconverted lengths. That keeps it in drawing units for the grainline and
                    ' notch x offset below.
                    CapDiff = Math.Round((((gdFCapLength - gdFArmLength) - (gdBCapLength - gdBArmLength)) / 2), 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            ' For armhole type 3, the standard single-arc case, there is no front/back split, so
            ' the offset is cleared and the grainline and notch sit on x = 0.
            If udtStyle.ArmholeType = 3 Then CapDiff = 0

            'Save the Sleeve Slopers YOffset for manipulating the slopers
            gdSleeveSloperYOffset = SlvLength

            'Get the bicep width
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            'Draw the grainline
            dpP0.X = -CapDiff
            ' The grainline and notch shift by -CapDiff, so CapDiff = 0.1 moves them to x = -0.1,
            ' toward the back.
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2
            DrawGrainline(dpP0, dpP1)

            'Add The Notch Marking
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            ' The notch is a quarter-unit mark running down from the cap top at the same x.
            dpP1.Y = SlvLength - (1 * 0.25)
            DrawNotch(dpP0, dpP1)

            'Add text
            dpP0.X = -1
            ' The label sits one unit left of centre and one unit below the cap top.
            dpP0.Y = SlvLength - 1
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region

#Region "Circle Sleeve Code"

    ''' <summary>
    ''' Circle sleeve: there is no cap shaping. The inner circle's circumference equals the combined
    ''' front and back armhole length, and the outer circle sits one sleeve length further out.
    ''' </summary>
    Friend Sub CircleSleeve()

        Try


            'Create the Base Sleeve
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            Dim rad As Double
            Dim lgthCircle As Double = (gdBArmLength + gdFArmLength)
            ' The radius is the circumference over 2π, so armholes of 8 and 8.5 give 16.5 / 6.2832
            ' ≈ 2.626. Each circle is given by the centre and a point straight above it at the
            ' radius.
            rad = lgthCircle / 6.28318530717958
            Dim ptCenter As Point2d
            ptCenter.X = 0.0#
            ptCenter.Y = 0.0#
            Dim ptRadius As Point2d
            ptRadius.X = 0.0#
            ptRadius.Y = rad
            AddCircleBP(ptCenter, ptRadius)
            ptRadius.Y = udtSetting.SleeveLength + rad
            AddCircleBP(ptCenter, ptRadius)

            'Add the seam allowance
            'This is the short rad to account for the seam allowance creating a longer sleeve cap
            If udtSetting.SeamAll > 0 Then
                ' Seam circles go inward at the armhole and outward at the hem by SeamAll. An
                ' allowance of rad or more leaves a radius of zero or less.
                ptRadius.Y = rad - udtSetting.SeamAll
                AddCircleBP(ptCenter, ptRadius)
                ' Last fetches the handle of the circle just added, so only that entity is
                ' recoloured to the seam colour.
                gActiveCAD.Last(glEHandle0)
                gActiveCAD.SetColor(glEHandle0, colSeams)
                'This is the longer rad to account for the SA at the hem
                ptRadius.Y = udtSetting.SleeveLength + rad + udtSetting.SeamAll
                AddCircleBP(ptCenter, ptRadius)
                gActiveCAD.Last(glEHandle0)
                gActiveCAD.SetColor(glEHandle0, colSeams)
            End If

            'Set the cap difference
            gdCapDiff = 0
            ' The cap length equals the armhole length by construction, so both ease values are
            ' zero.
            gdBCapDiff = 0

            'Add text
            dpP0.X = rad + 2
            ' The label sits two units to the right of the inner circle, on the x axis.
            dpP0.Y = 0
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

#End Region

End Module
