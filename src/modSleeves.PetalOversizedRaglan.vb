' Drafts three sleeve styles (petal, oversized and raglan) into the active CAD drawing from shared
' armhole lengths, measurements and settings, and writes results back to shared globals for later
' use. Each routine derives key points with helper routines such as Locate, FindInt, LocatePtArc
' and LinePt, then adds arcs and lines after SetLayer and SetColor have chosen that piece's layer
' number and colour. The same layer number is then passed to DrawText, AddSeams and
' SeparatePieces. Any exception is handled by passing the routine's own name and the exception to
' GeneralError.
Partial Module modSleeves

    ''' <summary>
    ''' Drafts a back piece on layer 119 and a front piece on layer 120. Each piece also carries an
    ''' overlapping petal arc that crosses the centre into the other side's cap. The back and front
    ''' cap lengths are totalled and compared with the armhole lengths.
    ''' </summary>
    Friend Sub PetalSleeve()
        Dim BCapePt As Point2d
        Dim FCapePt As Point2d
        Dim STPt As Point2d
        Try
            gbShirtSleeve = False
            ' Each cap line is its armhole length plus the cap ease setting plus a fixed 0.15.
            FCapline = gdFArmLength + udtSetting.SleeveCapEase + 0.15
            BCapline = gdBArmLength + udtSetting.SleeveCapEase + 0.15
            CapHeight = 0.7 - gdCapIncrement
            ' The cap height is the mean cap line scaled by CapHeight, plus the height setting.
            ' For example, BCapline 9, FCapline 8 and gdCapIncrement 0.1 give (8.5 × 0.6) = 5.1
            ' plus SleeveCapHeight.
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
            ' Each half-bicep is the horizontal leg of a right triangle whose hypotenuse is the
            ' cap line and whose height is Cap. For example, sqrt(81 − 26.01) ≈ 7.42. If Cap
            ' exceeds the cap line, Math.Sqrt returns NaN rather than throwing.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep

            ' The elbow is limited to just under the measured bicep when the drafted bicep is
            ' larger; otherwise it is 0.25 under the drafted bicep.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' The piece runs vertically from the wrist at Y = 0, through the underarm at
            ' UArmLength, to the cap top at SlvLength.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' This gives the X of the bicep midpoint relative to the back/front join at X = 0. For
            ' example, BBicep 7.42 and FBicep 6 give −(7.42 − 6.71) = −0.71.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            ' The wrist half-width is the smaller of half the hem setting and half the drafted
            ' bicep.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

            ' Cap1 lies BBicep/8 along the line that runs from one-eighth inside the back underarm
            ' up to the cap top at X = −Bicep/8.
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - ((BBicep) / 2))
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
            ' Cap3 is measured along the same back line as Cap1, but from its cap-top end. Cap4
            ' and Cap5 mirror Cap1 and Cap3 on the front side.
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.X = -(BBicep)
            BUArmPt.Y = UArmLength
            BElbowPt.X = -(BElbow)
            BElbowPt.Y = ShldElbow
            BWristPt.X = -(Wrist)
            BWristPt.Y = 0
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            FWristPt.X = Wrist
            FWristPt.Y = 0

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' The back petal starts 1.5 down the back underarm-to-wrist line and is then nudged
            ' 0.5 toward the centre.
            Locate(BUArmPt, BWristPt, 1.5, BCapePt)
            BCapePt.X = BCapePt.X + 0.5
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            ' FCap1 is the length of the front top arc. When it is under 3.5, the front cape point
            ' continues past Cap5 along the straight line toward Cap4 by the shortfall: FCap1 2.0
            ' puts it 1.5 beyond Cap5. Otherwise the point sits 3.5 along the arc.
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            If FCap1 < 3.5 Then
                Locate(Cap5, Cap4, 3.5 - FCap1, FCapePt)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength
                dpP1.X = 0.25
                dpP1.Y = SlvLength
                LocatePtArc(dpP0, dpP1, Cap5, 3.5, FCapePt)
            End If
            ' SUPt, 5 below the cap top, is the middle point of the petal arc.
            Dim SUPt As Point2d
            SUPt.X = 0
            SUPt.Y = SlvLength - 5

            ' Each arc's middle argument is a point 0.25 in from its start.
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = BUArmPt.Y
            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            AddLineBP(Cap1, Cap3)
            BCap2 = LINELENGTH(Cap1, Cap3)
            Locate(Cap1, Cap3, 1.5, dpEasePt)
            EaseCircleMarking(dpEasePt)

            ' The back notch circle sits where the running back cap length reaches gdBArmBot.
            ' BCap1 has already been used on the first arc, so only the remainder is measured
            ' along Cap1 to Cap3.
            Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
            FilledCircleMarking(P0)

            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3)
            ' The total back cap length is the lower arc plus the straight segment plus the top
            ' arc.
            gdBCapLength = BCap1 + BCap2 + BCap3

            ' This arc and the following front-side lines give the back piece its overlap into the
            ' front cap, ending at FCapePt. The same 3.5 test as before decides whether that
            ' overlap ends on the straight segment or on the arc.
            AddArcBP(BCapePt, SUPt, FCapePt)
            AddLineBP(BUArmPt, BCapePt)

            If FCap1 < 3.5 Then
                dpP0.X = 0
                dpP0.Y = SlvLength
                dpP1.X = 0.25
                dpP1.Y = SlvLength
                AddArcBP(dpP0, dpP1, Cap5)
                AddLineBP(Cap5, FCapePt)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength
                dpP1.X = 0.25
                dpP1.Y = SlvLength
                AddArcBP(dpP0, dpP1, FCapePt)
            End If

            dpP0.X = 0
            dpP0.Y = (SlvLength) - 1
            dpP1.X = 0
            dpP1.Y = (SlvLength) - 4.5
            DrawGrainline(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = (SlvLength) - 0.25
            DrawNotch(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            ' DrawText is called right after gsPieceName is set, with the layer being labelled.
            gsPieceName = udtStyleText.SleeveStyle & " Back Sleeve"
            DrawText(dpP0, 119)

            ' The front piece mirrors the back: its cape point moves 0.5 toward the centre, and
            ' the back overlap uses BCap3 against the same 3.5 threshold.
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            Locate(FUarmPt, FWristPt, 1.5, FCapePt)
            FCapePt.X = FCapePt.X - 0.5
            If BCap3 < 3.5 Then
                Locate(Cap3, Cap1, 3.5 - BCap3, BCapePt)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength
                dpP1.X = -0.25
                dpP1.Y = SlvLength
                LocatePtArc(dpP0, dpP1, Cap3, 3.5, BCapePt)
            End If

            STPt.X = 0
            STPt.Y = SlvLength - 5
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            ' The front cap total is made up of the top arc, the Cap4–Cap5 segment and the lower
            ' arc that ends at the front underarm.
            gdFCapLength = FCap1 + FCap2 + FCap3

            EaseCircleMarking(Cap4)

            ' The front notch rectangle is placed gdFArmBot along the cap. FCap3 already covers
            ' the lower arc, so the rest is measured from Cap4 toward Cap5.
            Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            AddArcBP(FCapePt, STPt, BCapePt)
            dpP0.X = FBicep
            dpP0.Y = SlvLength - Cap

            AddLineBP(FUarmPt, FCapePt)

            If BCap3 < 3.5 Then
                dpP0.X = 0
                dpP0.Y = SlvLength
                dpP1.X = -0.25
                dpP1.Y = SlvLength
                AddArcBP(dpP0, dpP1, Cap3)
                AddLineBP(Cap3, BCapePt)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength
                dpP1.X = -0.25
                dpP1.Y = SlvLength
                AddArcBP(dpP0, dpP1, BCapePt)
            End If

            ' English units round each excess to 2 places. Metric units convert with dUnits and
            ' round only the combined total. CapDiff is half the front-minus-back difference:
            ' front 0.8 and back 0.6 give CapDiff 0.1 and gdCapDiff 1.4.
            Select Case udtGlobal.iUnits
                Case UnitTypeConstants.English
                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = gdCapDiff + gdBCapDiff
                Case UnitTypeConstants.Metric
                    gdCapDiff = (gdFCapLength - gdFArmLength) * udtGlobal.dUnits
                    gdBCapDiff = (gdBCapLength - gdBArmLength) * udtGlobal.dUnits
                    CapDiff = Math.Round((gdCapDiff - gdBCapDiff) / 2, 3)
                    gdCapDiff = Math.Round(gdCapDiff + gdBCapDiff, 2)
            End Select

            dpP0.X = 0
            dpP0.Y = SlvLength - 1
            dpP1.X = 0
            dpP1.Y = SlvLength - 4.5
            DrawGrainline(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3

            gsPieceName = udtStyleText.SleeveStyle & " Front Sleeve"
            DrawText(dpP0, 120)

            ' Seams are added for each layer only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(120, colUSleeve, True)
            End If

            ' The cap top is stored as the sloper Y offset. This style reports a bicep width of 0.
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = 0

            ' Both pieces are drafted around X = 0, so the front layer is shifted 10 to the right.
            dpP0.X = 10
            dpP0.Y = 0
            SeparatePieces(120, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts a capless sleeve whose top is a straight line at SleeveLength between the back and
    ''' front armhole widths. Because there is no cap, both cap differences are set to 0.
    ''' </summary>
    Friend Sub OversizedSleeve()
        Dim SlvLength As Double

        Try
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            gbShirtSleeve = False
            SlvLength = udtSetting.SleeveLength

            BUArmPt.X = -gdBArmLength
            BUArmPt.Y = SlvLength
            FUarmPt.X = gdFArmLength
            FUarmPt.Y = SlvLength
            ' The bicep is split evenly: gdBArmLength 10 and gdFArmLength 9 give a top line of 19,
            ' so BBicep = FBicep = 9.5.
            BBicep = (LINELENGTH(BUArmPt, FUarmPt)) / 2
            FBicep = BBicep
            Bicep = BBicep + FBicep
            AddLineBP(BUArmPt, FUarmPt)
            ' As in the other styles, a rectangle marks the front underarm and a circle marks the
            ' back underarm.
            FilledRectangleMarking(FUarmPt)
            FilledCircleMarking(BUArmPt)
            XOffset = 0
            DrawSleeveUnderarmSeam(SlvLength, XOffset)
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            ' On a detachable sleeve, the grainline stops 0.5 short of the short-sleeve length.
            ' Otherwise it runs to 1 above BWristPt.Y. BWristPt is not assigned in this routine,
            ' so its current shared value sets that end.
            If udtStyle.SleeveDetachable Then
                dpP0.X = 0
                dpP0.Y = SlvLength - 0.5
                dpP1.X = 0
                dpP1.Y = SlvLength - (udtDefault.SleeveShortLen - 0.5)
                DrawGrainline(dpP0, dpP1)
            Else
                dpP0.X = 0
                dpP0.Y = SlvLength - 2
                dpP1.X = 0
                dpP1.Y = BWristPt.Y + 1
                DrawGrainline(dpP0, dpP1)
            End If
            dpP0.X = 0
            dpP0.Y = SlvLength
            dpP1.X = 0
            dpP1.Y = SlvLength - 0.25
            DrawNotch(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = SlvLength - 2
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            gdCapDiff = 0
            gdBCapDiff = 0

            gdSleeveSloperYOffset = SlvLength

            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
            ' A detachable lower sleeve is labelled on layer 126, seamed and moved 5 down.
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
            ' The sleeve is moved 12 to the right only for the style named "Hoodie".
            If udtStyle.StyleName = "Hoodie" Then
                dpP0.X = 12
                dpP0.Y = 0
                SeparatePieces(119, dpP0)
            End If
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the petal sleeve's cap and bicep calculation, then replaces the upper cap with raglan
    ''' edges. These are built by carrying bodice points (mid-armhole, shoulder, raglan neck) onto
    ''' the sleeve.
    ''' </summary>
    Friend Sub RaglanNoDartSleeve()
        Dim SUPt As Point2d
        Dim ArcPt0 As Point2d
        Dim ArcPt1 As Point2d
        Dim UNewBack1 As Point2d
        Dim UNewFront1 As Point2d
        Dim dX As Double
        Dim dY As Double

        Try
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            'Must adjust the Cap increment to compensate
            'for the change in under arm shape.
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2 * CapHeight) + udtSetting.SleeveCapHeight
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
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4

            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - ((BBicep) / 2))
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
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = (Bicep / 8)
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = (Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            BUArmPt.X = -(BBicep)
            BUArmPt.Y = UArmLength
            BElbowPt.X = -(BElbow)
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            SUPt.X = 0
            SUPt.Y = FUarmPt.Y + Cap + gdFShLth

            Dim BMid As Point2d
            Dim UBMid As Point2d
            Dim UFMid As Point2d
            BMid.X = CenterBicep
            BMid.Y = FUarmPt.Y + Cap

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y
            ' Cap2 is first placed by the straight-line remainder after the lower arc. It is then
            ' re-placed gdBLowerArmLength along the arc through BUArmPt and Cap1, so the sleeve's
            ' lower back armhole matches the bodice's.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            Locate(Cap1, Cap3, gdBLowerArmLength - BCap1, Cap2)
            LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)

            ' dX and dY translate the bodice back mid-armhole point onto Cap2, and the shoulder
            ' point is moved by the same offset. For example, Cap2 (−5,12) and gdpBMidArm (−8,10)
            ' give an offset of (3,2).
            dX = Cap2.X - gdpBMidArm.X
            dY = Cap2.Y - gdpBMidArm.Y
            dpP1.X = gdpBShldPt.X + dX
            dpP1.Y = gdpBShldPt.Y + dY
            dpP2.X = 0
            dpP2.Y = SlvLength + 0.25
            ' dAngle comes from Cap2, the shifted shoulder and a point 0.25 above the cap top.
            ' LinePt then re-places each shifted bodice point at its existing distance from Cap2
            ' using that angle.
            dAngle = CalcAngle(Cap2, dpP1, dpP2)
            UNewBack1.X = gdpRaglanBMidNeck.X + dX
            UNewBack1.Y = gdpRaglanBMidNeck.Y + dY
            LegLength = LINELENGTH(Cap2, UNewBack1)
            LinePt(Cap2, UNewBack1, LegLength, dAngle, UNewBack1)
            UBMid.X = gdpBMidChest.X + dX
            UBMid.Y = gdpBMidChest.Y + dY
            LegLength = LINELENGTH(Cap2, UBMid)
            LinePt(Cap2, UBMid, LegLength, dAngle, UBMid)
            ' The neck point shifts by the full CenterBicep, and the chest point by half of it.
            UNewBack1.X = UNewBack1.X + CenterBicep
            UBMid.X = UBMid.X + CenterBicep / 2

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
            Locate(Cap4, Cap5, gdFLowerArmLength - FCap3, Cap6)

            dX = Cap6.X - gdpFMidArm.X
            dY = Cap6.Y - gdpFMidArm.Y
            dpP1.X = gdpFShldPt.X + dX
            dpP1.Y = gdpFShldPt.Y + dY
            dpP2.X = 0
            ' The front uses a reference point 1.25 above the cap top, where the back uses 0.25.
            ' Otherwise the front mirrors the back, starting from Cap6.
            dpP2.Y = SlvLength + 1.25
            dAngle = CalcAngle(Cap6, dpP1, dpP2)
            UNewFront1.X = gdpRaglanFMidNeck.X + dX
            UNewFront1.Y = gdpRaglanFMidNeck.Y + dY
            LegLength = LINELENGTH(Cap6, UNewFront1)
            LinePt(Cap6, UNewFront1, LegLength, dAngle, UNewFront1)
            UFMid.X = gdpFMidChest.X + dX
            UFMid.Y = gdpFMidChest.Y + dY
            LegLength = LINELENGTH(Cap6, UFMid)
            LinePt(Cap6, UFMid, LegLength, dAngle, UFMid)
            UNewFront1.X = UNewFront1.X + CenterBicep
            UFMid.X = UFMid.X + CenterBicep / 2

            ' The arc points end up collapsed onto one shared midpoint P0. The neck points are
            ' then set 1 from P0 toward their previous positions.
            LocateMid(UNewFront1, UNewBack1, SUPt)
            Locate(UNewBack1, SUPt, 2, ArcPt0)
            Locate(UNewFront1, SUPt, 2, ArcPt1)
            LegLength = LINELENGTH(ArcPt0, BMid)
            Locate(BMid, ArcPt1, LegLength, ArcPt1)

            LocateMid(ArcPt1, ArcPt0, P0)
            ArcPt1.X = P0.X
            ArcPt1.Y = P0.Y
            ArcPt0.X = P0.X
            ArcPt0.Y = P0.Y

            Locate(ArcPt1, UNewFront1, 1, UNewFront1)
            Locate(ArcPt0, UNewBack1, 1, UNewBack1)

            ' Each raglan edge is finally fixed at the bodice upper-arm length from its armhole
            ' point, so the seam lengths match the bodice.
            Locate(Cap6, UNewFront1, gdFUpperArmLength, UNewFront1)
            Locate(Cap2, UNewBack1, gdBUpperArmLength, UNewBack1)

            FilledCircleMarking(Cap2)
            AddArcBP(BUArmPt, Cap1, Cap2)
            ' The top arc between the neck points dips 0.1 below their midpoint.
            LocateMid(UNewFront1, UNewBack1, P0)
            P0.Y = P0.Y - 0.1
            AddArcBP(UNewBack1, P0, UNewFront1)
            AddLineBP(UNewBack1, Cap2)

            FilledRectangleMarking(Cap6)
            'ease
            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            ' The front lower arc ends at Cap6, the front match point, instead of Cap5.
            AddArcBP(FUarmPt, dpP1, Cap6)
            AddLineBP(UNewFront1, Cap6)

            ' XOffset is passed with whatever shared value it currently holds.
            DrawSleeveUnderarmSeam(SlvLength, XOffset)
            dpP0.X = 0
            dpP0.Y = SlvLength - 3
            dpP1.X = dpP0.X
            dpP1.Y = SlvLength - 8
            ' The grainline runs between 3 and 8 below the top and is drawn on the bias at
            ' gd45Angle.
            DrawBiasGrainline(dpP0, dpP1, gd45Angle)

            dpP0.X = CenterBicep
            dpP0.Y = 5
            gsPieceName = udtStyleText.SleeveStyle & " Sleeve"
            DrawText(dpP0, 119)
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If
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

            gdCapDiff = 0
            gdBCapDiff = 0

            gdSleeveSloperYOffset = SlvLength
            ' Both underarm points share the same Y, so the bicep width equals BBicep + FBicep.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
