' Drafts the back and front panels of a two-piece raglan sleeve from arm-length globals and sleeve
' settings. The cap rise and the two half-bicep widths come from right triangles built on the two
' cap lines. The cap points are turned about the cap top, then the bodice's raglan points
' (shoulder, neck, mid-neck, mid-chest) are shifted onto each sleeve's armhole point and turned to
' meet the cap. Each panel then gets a shoulder dart, a side seam of the chosen shape, hem
' allowance, grainline and label, with the back on layer 119 and the front on 120. Working points
' such as dpP0–dpP2, Cap1–Cap6, P0–P5 and dAngle are reused and overwritten as the draft goes, so
' the order of steps carries values from one to the next.
Imports cyneRia.modGlobals
Imports cyneRia.modStructures

Partial Module modSleeves

#Region "   Raglan Variables"
#End Region

    Friend Sub RaglanTwoPieceSleeve()
        Try
            'cap_line is the length of the bicep at cap - there are 2 on a raglan sleeve
            FCapline = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
            ' Each cap line adds a fixed 0.15 plus SleeveCapEase to its arm length, e.g. an arm
            ' length of 8 with ease 0.25 gives 8.4.
            BCapline = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
            CapHeight = 0.7 - gdCapIncrement
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight
            ' Each half-bicep is the horizontal leg of a right triangle with the cap line as
            ' hypotenuse and Cap as height: sqrt(8.4² − 5.88²) ≈ 6.0. Cap must stay below both cap
            ' lines, since Math.Sqrt of a negative returns NaN and that NaN would spread into
            ' every point below.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' Elbow feeds only PtB.X; when the drafted bicep is wider than the measured one, the
            ' measurement less 0.125 is used, otherwise the drafted bicep less 0.25.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else : Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2
            ' Y runs upward from the hem side: the underarm line sits at Y = UArmLength and the
            ' cap top at Y = SlvLength, so Cap and ShoulderHeight sit above the underarm.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            ' CenterBicep equals (FBicep − BBicep) / 2, e.g. BBicep 6 and FBicep 5 give −0.5; it
            ' later shifts neck and shoulder points sideways.
            CenterBicep = -(BBicep - Bicep / 2)
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth
            Wrist = udtSetting.SleeveHemCir / 4
            dpP0.X = -(BBicep - BBicep / 8)
            dpP0.Y = UArmLength
            dpP1.X = -Bicep / 8
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            ' Locate is given a start point, a point to head for, a distance and the point to fill
            ' in; Cap1 lies BBicep/8 along the back cap line, starting seven-eighths of BBicep out
            ' from the centre.
            Locate(dpP0, dpP1, Distance, Cap1)
            PtA.X = -(BBicep - BBicep / 2)
            PtA.Y = UArmLength
            PtB.X = -Elbow / 4
            PtB.Y = ShldElbow
            PtC.X = -Bicep / 8
            PtC.Y = SlvLength
            PtD.X = -(BBicep - BBicep / 8)
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            '----------------
            dpP0.X = -Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - BBicep / 8)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)
            '--------------------
            dpP0.X = FBicep / 2 + FBicep / 4
            ' The front points mirror the back ones but start at three-quarters of FBicep and step
            ' FBicep/4.
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)
            '--------------------
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + FBicep / 4
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)
            ' Back points take negative X and front points positive X, with X = 0 as the sleeve
            ' centre line.
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow
            ' Draw raglan BACK sleeve panel
            gActiveCAD.SetLayer(-1, 119)
            ' The drawing calls below pass no layer, so these SetLayer/SetColor pairs are what
            ' separate the back panel (119) from the front (120).
            gActiveCAD.SetColor(-1, colSleeve)

            dpP1.X = BUArmPt.X + 0.25
            dpP1.Y = BUArmPt.Y

            ' BCap1 is the arc length from the underarm through a point 0.25 inward to Cap1; with
            ' gdBLowerArmLength 5 and an arc of 3.2, Cap2 is laid 1.8 from Cap1 towards Cap3.
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
            'Cap2 is the length of the rest of the arc above the shoulder that is still needed
            'draw cap2 and cap3 just see what length is left in the arc
            Locate(Cap1, Cap3, gdBLowerArmLength - BCap1, Cap2)

            'rotate sleeve to make a dart
            '-----------------------------
            DartPoint.X = 0
            ' The back cap points swing −10° about the cap top; LinePt keeps each point at its old
            ' distance from the pivot (LegLength) and writes the turned point over itself.
            DartPoint.Y = SlvLength
            dAngle = DEG2RAD(10)
            LegLength = LINELENGTH(BUArmPt, DartPoint)
            LinePt(DartPoint, BUArmPt, LegLength, -dAngle, BUArmPt)
            LegLength = LINELENGTH(Cap1, DartPoint)
            LinePt(DartPoint, Cap1, LegLength, -dAngle, Cap1)
            LegLength = LINELENGTH(Cap2, DartPoint)
            LinePt(DartPoint, Cap2, LegLength, -dAngle, Cap2)

            ' After the turn, Cap2 is re-fitted on the arc BUArmPt–Cap1–Cap2 with
            ' gdBLowerArmLength, the back bodice value read from that global.
            LocatePtArc(BUArmPt, Cap1, Cap2, gdBLowerArmLength, Cap2)
            ' dH/dV move the back bodice's mid-armhole point onto Cap2; the same shift applied to
            ' shoulder, neck, mid-neck and mid-chest keeps their shape relative to each other.
            Dim dH As Double = Cap2.X - gdpBMidArm.X
            Dim dV As Double = Cap2.Y - gdpBMidArm.Y
            DartPoint.X = Cap2.X
            DartPoint.Y = Cap2.Y
            dpP1.X = gdpBShldPt.X + dH
            dpP1.Y = gdpBShldPt.Y + dV
            dpP2.X = 0
            dpP2.Y = SlvLength + 0.25
            ' dAngle is the angle at Cap2 between the shifted bodice shoulder and a point 0.25
            ' above the cap top; turning each shifted bodice point by it about Cap2 swings the
            ' raglan section up to the cap.
            dAngle = CalcAngle(Cap2, dpP1, dpP2)
            Dim BShldPt As Point2d
            BShldPt.X = gdpBShldPt.X + dH
            BShldPt.Y = gdpBShldPt.Y + dV
            LegLength = LINELENGTH(DartPoint, BShldPt)
            LinePt(DartPoint, BShldPt, LegLength, dAngle, BShldPt)
            Dim BNeckPt As Point2d
            BNeckPt.X = gdpBNeckPt.X + dH
            BNeckPt.Y = gdpBNeckPt.Y + dV
            LegLength = LINELENGTH(DartPoint, BNeckPt)
            LinePt(DartPoint, BNeckPt, LegLength, dAngle, BNeckPt)
            Dim BMidNeck As Point2d
            BMidNeck.X = gdpRaglanBMidNeck.X + dH
            BMidNeck.Y = gdpRaglanBMidNeck.Y + dV
            LegLength = LINELENGTH(DartPoint, BMidNeck)
            LinePt(DartPoint, BMidNeck, LegLength, dAngle, BMidNeck)
            Dim BMidChest As Point2d
            BMidChest.X = gdpBMidChest.X + dH
            BMidChest.Y = gdpBMidChest.Y + dV
            LegLength = LINELENGTH(DartPoint, BMidChest)
            LinePt(DartPoint, BMidChest, LegLength, dAngle, BMidChest)
            'adjust x for the placement of the bicep
            BNeckPt.X = BNeckPt.X + CenterBicep
            ' Mid-chest takes only half the CenterBicep shift, so the shift tapers towards Cap2,
            ' which is not moved; the shoulder points are shifted later, just before the dart.
            BMidNeck.X = BMidNeck.X + CenterBicep
            BMidChest.X = BMidChest.X + CenterBicep / 2
            ' Draw raglan FRONT sleeve panel
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            dpP1.X = FUarmPt.X - 0.25
            dpP1.Y = FUarmPt.Y
            ' FCap3 is the arc length from Cap4 through a point 0.25 inside the underarm to
            ' FUarmPt, and Cap6 takes the rest of gdFLowerArmLength along Cap4–Cap5.
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            Locate(Cap4, Cap5, gdFLowerArmLength - FCap3, Cap6)

            DartPoint.X = 0
            DartPoint.Y = SlvLength
            ' The front turns +13° about the same pivot, the opposite way from the back's −10°.
            dAngle = DEG2RAD(13)
            LegLength = LINELENGTH(FUarmPt, DartPoint)
            LinePt(DartPoint, FUarmPt, LegLength, dAngle, FUarmPt)
            LegLength = LINELENGTH(Cap4, DartPoint)
            LinePt(DartPoint, Cap4, LegLength, dAngle, Cap4)
            LegLength = LINELENGTH(Cap6, DartPoint)
            LinePt(DartPoint, Cap6, LegLength, dAngle, Cap6)

            LocatePtArc(FUarmPt, Cap4, Cap6, gdFLowerArmLength, Cap6)
            FilledRectangleMarking(Cap6)

            'prevent breaks in the lines
            AddArcBP(FUarmPt, Cap4, Cap6)

            dH = Cap6.X - gdpFMidArm.X
            dV = Cap6.Y - gdpFMidArm.Y

            DartPoint.X = Cap6.X
            DartPoint.Y = Cap6.Y
            dpP1.X = gdpFShldPt.X + dH
            dpP1.Y = gdpFShldPt.Y + dV
            dpP2.X = 0
            ' The front reference point sits 1.25 above the cap top against 0.25 for the back, so
            ' the front raglan section turns to a different angle.
            dpP2.Y = SlvLength + 1.25
            dAngle = CalcAngle(Cap6, dpP1, dpP2)
            Dim FShldPt As Point2d
            FShldPt.X = gdpFShldPt.X + dH
            FShldPt.Y = gdpFShldPt.Y + dV
            LegLength = LINELENGTH(DartPoint, FShldPt)
            LinePt(DartPoint, FShldPt, LegLength, dAngle, FShldPt)
            Dim FNeckPt As Point2d
            FNeckPt.X = gdpFNeckPt.X + dH
            FNeckPt.Y = gdpFNeckPt.Y + dV
            LegLength = LINELENGTH(DartPoint, FNeckPt)
            LinePt(DartPoint, FNeckPt, LegLength, dAngle, FNeckPt)
            Dim FMidNeck As Point2d
            FMidNeck.X = gdpRaglanFMidNeck.X + dH
            FMidNeck.Y = gdpRaglanFMidNeck.Y + dV
            LegLength = LINELENGTH(DartPoint, FMidNeck)
            LinePt(DartPoint, FMidNeck, LegLength, dAngle, FMidNeck)
            Dim FMidChest As Point2d
            FMidChest.X = gdpFMidChest.X + dH
            FMidChest.Y = gdpFMidChest.Y + dV
            LegLength = LINELENGTH(DartPoint, FMidChest)
            LinePt(DartPoint, FMidChest, LegLength, dAngle, FMidChest)
            'adjust X for the placement of the bicep
            FNeckPt.X = FNeckPt.X + CenterBicep
            FMidNeck.X = FMidNeck.X + CenterBicep
            FMidChest.X = FMidChest.X + CenterBicep / 2
            AddLineBP(FNeckPt, FMidNeck)
            AddArcBP(FMidNeck, FMidChest, Cap6)

            FShldPt.X = FShldPt.X + CenterBicep
            BShldPt.X = BShldPt.X + CenterBicep
            ' DartPt sits on the front shoulder level, WaistDart left of FShldPt; with FShldPt.X 2
            ' and BShldPt.X −1, WaistDart is 1.5 and DartPt.X is 0.5, midway between them.
            Dim WaistDart As Double = Math.Abs(FShldPt.X - BShldPt.X) / 2
            Dim DartPt As Point2d
            DartPt.X = FShldPt.X - WaistDart
            DartPt.Y = FShldPt.Y
            'Draw Waist dart and relocate the neckline
            Dim FDartPt As Point2d, BDartPt As Point2d
            LocateMid(FNeckPt, DartPt, FDartPt)
            LegLength = LINELENGTH(DartPt, FNeckPt)
            ' BNeckPt is moved along its line from DartPt to the same distance as FNeckPt, so both
            ' dart legs are equal; BDartPt must be taken after this move.
            Locate(DartPt, BNeckPt, LegLength, BNeckPt)
            LocateMid(BNeckPt, DartPt, BDartPt)
            AddLineBP(FNeckPt, FDartPt)
            ' The dart tip drops 2 below shoulder level; this lowered DartPt is reused for both
            ' centre lines and the back dart arc.
            DartPt.Y = FShldPt.Y - 2
            dpP1.X = DartPt.X
            dpP1.Y = DartPt.Y + 0.25
            AddArcBP(FDartPt, dpP1, DartPt)

            ' relocate for the bicep
            FElbowPt.X = FElbowPt.X + CenterBicep
            BElbowPt.X = BElbowPt.X + CenterBicep
            ' Any other text, an empty one included, falls to Case Else.
            Select Case udtStyleText.SleeveSeam
                Case "Straight"
                    ' Straight puts the wrist directly below the underarm point, one SleeveLength
                    ' down, so the seam is vertical.
                    FWristPt.X = FUarmPt.X
                    FWristPt.Y = FUarmPt.Y - udtSetting.SleeveLength
                    AddLineBP(FUarmPt, FWristPt)
                    dpP0.X = DartPt.X
                    dpP0.Y = FWristPt.Y
                    DrawMarkings(FWristPt, dpP0)  ' hor line at hemline

                Case "Curved"
                    FWristPt.X = DartPt.X + udtSetting.SleeveHemCir / 2
                    FWristPt.Y = FUarmPt.Y - udtSetting.SleeveLength
                    dpP1.X = FWristPt.X
                    dpP1.Y = FWristPt.Y + 0.25
                    AddArcBP(FUarmPt, dpP1, FWristPt)
                    dpP0.X = DartPt.X
                    dpP0.Y = FWristPt.Y
                    DrawMarkings(FWristPt, dpP0)  ' hor line at hemline

                Case "Flared"
                    FElbowPt.Y = FUarmPt.Y - udtSetting.SleeveElbowDepth
                    AddLineBP(FUarmPt, FElbowPt)
                    dpP0.X = 0
                    dpP0.Y = 2
                    dpP1.X = 0
                    dpP1.Y = SlvLength
                    ' SleeveFlare is turned into an angle using the fixed line from (0, 2) to (0,
                    ' SlvLength); dAngle keeps it, and the back Flared case reuses it negated, so
                    ' the front Select must run first.
                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.SleeveFlare)
                    dpP1.X = FElbowPt.X
                    dpP1.Y = 0
                    Dim ElbowLength As Double = LINELENGTH(FElbowPt, dpP1)
                    ' The wrist is the point below the elbow at Y = 0 turned about the elbow, so
                    ' the lower seam length equals the elbow's height above zero, not
                    ' SleeveLength.
                    LinePt(FElbowPt, dpP1, ElbowLength, dAngle, FWristPt)
                    AddLineBP(FElbowPt, FWristPt)
                    dpP2.X = DartPt.X
                    dpP2.Y = FWristPt.Y - 0.25
                    dpP1.X = DartPt.X + 0.25
                    dpP1.Y = FWristPt.Y - 0.25
                    AddArcBP(FWristPt, dpP1, dpP2)
                    dpP0.X = DartPt.X
                    dpP0.Y = FWristPt.Y
                    dpP1.X = DartPt.X
                    dpP1.Y = FWristPt.Y - 0.25
                    AddLineBP(dpP0, dpP1) ' hor line at hemline

                Case Else  'Default is STRAIGHT
                    FWristPt.X = DartPt.X + udtSetting.SleeveHemCir / 2
                    FWristPt.Y = FUarmPt.Y - udtSetting.SleeveLength
                    ' Locate sets the seam to exactly SleeveLength, so a slanted seam ends a
                    ' little above FUarmPt.Y − SleeveLength.
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)
                    AddLineBP(FUarmPt, FWristPt)
                    dpP0.X = DartPt.X
                    dpp0.Y = FwristPt.Y
                    DrawMarkings(FWristPt, dpP0)  ' hor line at hemline
            End Select

            dpP0.X = DartPt.X
            dpP0.Y = FWristPt.Y
            AddLineBP(DartPt, dpP0)  'vert line at centerfront

            dpP0.X = DartPt.X + 4
            dpP0.Y = SlvLength - 6
            dpP1.X = DartPt.X + 4
            dpP1.Y = SlvLength - 10
            DrawBiasGrainline(dpP0, dpP1, gd45Angle)

            ' Hem allowance follows the numeric style code, not the text, and is drawn only when
            ' SeamAll is positive.
            Select Case udtStyle.SleeveSeam
                Case 1, 2, 3  'drawn
                    If udtSetting.SeamAll > 0 Then
                        Locate(FUarmPt, FWristPt, udtSetting.SeamAll, P3)
                        Locate(FWristPt, FUarmPt, udtSetting.SeamAll, P4)
                        LinePt(FUarmPt, P3, udtSetting.SeamAll, gdRAngle, P3)
                        LinePt(FWristPt, P4, udtSetting.SeamAll, -gdRAngle, P4)
                        Locate(P4, P3, udtSetting.SleeveHemWidth, P5)
                        dpP1.X = P4.X + udtSetting.SleeveHemWidth
                        dpP1.Y = P4.Y
                        DartAngle = CalcAngle(P4, dpP1, P5)
                        ' DartAngle is the angle at P4 between the horizontal and P5; turning P5
                        ' by minus twice that mirrors the hem-width line, and the next Locate
                        ' restores its length to SleeveHemWidth.
                        LinePt(P4, P5, udtSetting.SleeveHemWidth, -(DartAngle * 2), P5)
                        Locate(P4, P5, udtSetting.SleeveHemWidth, P5)
                        DrawHemline(P4, P5)
                        P2.X = DartPt.X - udtSetting.SeamAll
                        P2.Y = P5.Y
                        DrawHemline(P2, P5)
                        dpP0.X = DartPt.X - udtSetting.SeamAll
                        dpP0.Y = FWristPt.Y
                        DrawHemline(P2, dpP0)
                    End If
            End Select

            ' Draw raglan BACK sleeve panel
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' The panels turned by different angles, so the back underarm is brought to the
            ' front's height (X unchanged) and the back wrist to the front's hem level;
            ' gdBicepWidth is measured after this.
            BUArmPt.Y = FUarmPt.Y
            BWristPt.Y = FWristPt.Y
            FilledCircleMarking(Cap2)
            AddArcBP(BUArmPt, Cap1, Cap2)

            dpP1.X = DartPt.X
            dpP1.Y = DartPt.Y + 0.25
            AddLineBP(BNeckPt, BDartPt)
            AddArcBP(BDartPt, dpP1, DartPt)
            AddLineBP(BNeckPt, BMidNeck)
            AddArcBP(BMidNeck, BMidChest, Cap2)

            Select Case udtStyleText.SleeveSeam
                Case "Straight"
                    BWristPt.X = BUArmPt.X
                    AddLineBP(BUArmPt, BWristPt)
                    dpP0.X = DartPt.X
                    dpP0.Y = BWristPt.Y
                    DrawMarkings(BWristPt, dpP0)  ' hor line at hemline

                Case "Curved"
                    BWristPt.X = DartPt.X - udtSetting.SleeveHemCir / 2
                    dpP1.X = BWristPt.X
                    dpP1.Y = BWristPt.Y + 0.25
                    AddArcBP(BUArmPt, dpP1, BWristPt)
                    dpP0.X = DartPt.X
                    dpP0.Y = BWristPt.Y
                    DrawMarkings(BWristPt, dpP0)  ' hor line at hemline

                Case "Flared"
                    BWristPt.X = DartPt.X - udtSetting.SleeveHemCir / 2
                    BElbowPt.Y = FElbowPt.Y
                    AddLineBP(BUArmPt, BElbowPt)
                    dpP1.X = BElbowPt.X
                    dpP1.Y = 0
                    LegLength = LINELENGTH(BElbowPt, dpP1)
                    ' −dAngle is the flare angle left from the front Flared case, turning the back
                    ' the other way.
                    LinePt(BElbowPt, dpP1, LegLength, -dAngle, BWristPt)
                    AddLineBP(BElbowPt, BWristPt)
                    dpP2.X = DartPt.X
                    dpP2.Y = BWristPt.Y - 0.25
                    dpP1.X = DartPt.X - 0.25
                    dpP1.Y = BWristPt.Y - 0.25
                    AddArcBP(BWristPt, dpP1, dpP2)
                    dpP0.X = DartPt.X
                    dpP0.Y = BWristPt.Y
                    dpP1.X = DartPt.X
                    dpP1.Y = BWristPt.Y - 0.25
                    AddLineBP(dpP0, dpP1) ' hor line at hemline

                Case Else  'Default is STRAIGHT
                    ' The back wrist keeps the front wrist's Y copied above and is not re-fitted
                    ' to SleeveLength.
                    BWristPt.X = DartPt.X - udtSetting.SleeveHemCir / 2
                    AddLineBP(BUArmPt, BWristPt)
                    dpP0.X = DartPt.X
                    dpP0.Y = BWristPt.Y
                    DrawMarkings(BWristPt, dpP0)  ' hor line at hemline
            End Select

            dpP0.X = DartPt.X
            dpP0.Y = BWristPt.Y
            AddLineBP(DartPt, dpP0)  'vert line at centerfront

            dpP0.X = DartPt.X - 4
            dpP0.Y = SlvLength - 6
            dpP1.X = DartPt.X - 4
            dpP1.Y = SlvLength - 10
            'Back label is down here

            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            Select Case udtStyle.SleeveSeam
                Case 1, 2, 3  'drawn
                    If udtSetting.SeamAll > 0 Then
                        Locate(BUArmPt, BWristPt, udtSetting.SeamAll, P0)
                        Locate(BWristPt, BUArmPt, udtSetting.SeamAll, P1)
                        LinePt(BUArmPt, P0, udtSetting.SeamAll, -gdRAngle, P0)
                        LinePt(BWristPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                        Locate(P1, P0, udtSetting.SleeveHemWidth, P2)
                        dpP1.X = P1.X - udtSetting.SleeveHemWidth
                        dpP1.Y = P1.Y
                        DartAngle = CalcAngle(P1, dpP1, P2)
                        LinePt(P1, P2, udtSetting.SleeveHemWidth, -(DartAngle * 2), P2)
                        Locate(P1, P2, udtSetting.SleeveHemWidth, P2)
                        DrawHemline(P1, P2)
                        P3.X = DartPt.X + udtSetting.SeamAll
                        P3.Y = P2.Y
                        DrawHemlineSeam(P2, P3)
                        dpP0.X = DartPt.X + udtSetting.SeamAll
                        ' The back hem corner ends at the front wrist level and uses
                        ' DrawHemlineSeam where the front used DrawHemline.
                        dpP0.Y = FWristPt.Y
                        DrawHemlineSeam(P3, dpP0)
                    End If
            End Select

            ' for both front and back sleeves

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            'save the bicep measurment for the sleevehead

            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = BShldPt.X - 3
            dpP0.Y = BShldPt.Y - 5
            ' DrawText reads the label from gsPieceName, so the name is set just before each call.
            gsPieceName = udtStyleText.SleeveStyle & " Back Sleeve"
            DrawText(dpP0, 119)

            dpP0.X = FShldPt.X + 1
            dpP0.Y = FShldPt.Y - 5
            gsPieceName = udtStyleText.SleeveStyle & " Front Sleeve"
            DrawText(dpP0, 120)

            If udtSetting.SeamAll > 0 Then AddSeams(119, colSleeve, True)
            If udtSetting.SeamAll > 0 Then AddSeams(120, colUSleeve, True)

            dpP0.X = 5
            dpP0.Y = 0
            ' Runs after the front seam allowances exist, so they are on layer 120 when it runs.
            SeparatePieces(120, dpP0)

            ' SlvLength is left in gdSleeveSloperYOffset for later drafting steps.
            gdCapDiff = 0
            gdBCapDiff = 0
            gdSleeveSloperYOffset = SlvLength
            '----------------------------

        Catch ex As Exception
            ' The error is reported with this method's name and not rethrown; entities drawn
            ' before the failure stay, and the globals set at the end keep their old values.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try
    End Sub

End Module
