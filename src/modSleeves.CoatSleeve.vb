' Drafts a two-piece coat sleeve, with the back piece on layer 119 and the front piece on layer
' 120, from the armhole lengths already held in module-level globals. Cap height comes from the
' armhole type, and the two bicep half-widths come from right triangles whose hypotenuses are the
' eased armhole lengths. Guide points Cap1, Cap3, Cap4 and Cap5 are then placed, and the back
' piece is drawn before the front. The front reuses Cap0.Y and Cap3.Y, set while drawing the back,
' so that both pieces share the same cap top and centre-line height. Afterwards the cap ease is
' worked out in the current units, the bicep width and sloper offset are stored for later use, and
' the pieces are labelled, seamed and separated.
Imports cyneRia.modGlobals
Imports cyneRia.modCalc
Imports cyneRia.modComboBox
Imports cyneRia.modFileUtilities
Imports cyneRia.modFunctionCalls
Imports cyneRia.modGarmentPose
Imports cyneRia.modLayerConstants
Imports cyneRia.modMarkings
Imports cyneRia.modStructures
Imports cyneRia.modText

Partial Module modSleeves

    ''' <summary>
    ''' Works in a frame where X = 0 is the line the two pieces share, back points have negative X
    ''' and front points positive X. The wrist sits at Y = 0, the underarm at Y = SleeveLength, and
    ''' the cap top at SlvLength.
    ''' </summary>
    Friend Sub CoatSleeve()

        Try

            gbShirtSleeve = False

            ' Each cap line is the slant distance from the underarm to the cap top on its side,
            ' equal to the armhole length on that side plus the configured cap ease.
            FCapline = gdFArmLength + udtSetting.SleeveCapEase
            BCapline = gdBArmLength + udtSetting.SleeveCapEase


            ' Lower armhole types give a taller cap. An ArmholeType outside 1 to 3 leaves
            ' CapHeight at whatever value it already held. Example: cap lines of 9 and 10 with
            ' type 2, a zero increment and zero SleeveCapHeight give Cap = 9.5 × 0.5 = 4.75.
            Select Case udtStyle.ArmholeType
                Case 1
                    CapHeight = 0.7 - gdCapIncrement
                Case 2
                    CapHeight = 0.5 - gdCapIncrement
                Case 3
                    CapHeight = 0.3 - gdCapIncrement
            End Select
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            ' Each bicep half-width is the horizontal leg of a right triangle with the cap line as
            ' hypotenuse and Cap as height. With the numbers above, sqrt(81 − 22.5625) ≈ 7.644 and
            ' sqrt(100 − 22.5625) ≈ 8.800, so Bicep ≈ 16.444. A Cap longer than a cap line makes
            ' Math.Sqrt return NaN.
            BBicep = Math.Sqrt(BCapline ^ 2 - Cap ^ 2)
            FBicep = Math.Sqrt(FCapline ^ 2 - Cap ^ 2)
            Bicep = BBicep + FBicep
            ' Elbow only sets the X of PtB below. It uses the measured bicep less 1/8 when the
            ' drafted bicep is wider, and the drafted bicep less 1/4 otherwise.
            If Bicep > udtMeas.Bicep Then
                Elbow = udtMeas.Bicep - 0.125
            Else
                Elbow = Bicep - 0.25
            End If
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2


            ' The cap top lies Cap plus ShoulderHeight above the underarm line, which sits
            ' SleeveLength above the wrist.
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight

            UArmLength = udtSetting.SleeveLength

            ' This is the X of the bicep midpoint, halfway between −BBicep and FBicep. With 7.644
            ' and 8.800 it equals (8.800 − 7.644) / 2 ≈ 0.578.
            CenterBicep = -(BBicep - (Bicep / 2))
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            ' This is a provisional wrist half-width, capped at half the bicep. Seam types 1 and 3
            ' recompute it below, taking cuffs into account.
            If Bicep > udtSetting.SleeveHemCir Then
                Wrist = udtSetting.SleeveHemCir / 2
            Else
                Wrist = Bicep / 2
            End If

            ' Cap1 is found by Locate, starting from a point 1/8 of the back half-width inside the
            ' back underarm, heading toward (−Bicep/8, SlvLength), with BBicep/8 as the distance.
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
            ' Cap2 comes from the crossing of the back mid-bicep-to-elbow line with the back cap
            ' guide line, and is then relocated 0.25 relative to PtA.
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Locate(Cap2, PtA, -0.25, Cap2)
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            ' Cap3 is placed from the back cap-top guide point back toward the same back guide
            ' point used for Cap1, with Bicep/8 as the distance.
            Locate(dpP0, dpP1, Distance, Cap3)
            dpP0.X = FBicep / 2 + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            ' Cap4 and Cap5 mirror Cap1 and Cap3 on the front. The front guide point sits at three
            ' quarters of FBicep, and Cap4 uses FBicep/4 as its distance.
            Locate(dpP0, dpP1, Distance, Cap4)
            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = FBicep / 2 + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            dpP1.X = 0
            dpP1.Y = Cap1.Y
            ' dAngle is derived from 1.5 and the horizontal run from Cap1 to the centre line at
            ' Cap1's height. LinePt then uses it to turn the back cap points about Cap1.
            dAngle = INCHtoRAD(Cap1, dpP1, 1.5)

            ' Both underarm points lie on the underarm line, so the distance between them equals
            ' Bicep.
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength

            ' The seam type decides where the wrist corners go. Type 1 centres the wrist on the
            ' bicep midpoint, type 2 drops straight down from the underarm points, and type 3
            ' centres the wrist on X = 0. The wrist Y always ends up at 0.
            Select Case udtStyle.SleeveSeam
                Case 1
                    'BACK
                    CenterBicep = -(BBicep - (Bicep / 2))
                    ' A cuffed sleeve narrower at the hem than at the bicep takes its wrist from
                    ' the cuff. Cuff 2 uses half the cuff length. Cuffs 1, 4, 12, 13, 14 and 19
                    ' add one unit of cuff length, except with Tailored or Bias Bound plackets.
                    ' Cuff 17 adds one unit to the hem circumference.
                    If Bicep > udtSetting.SleeveHemCir Then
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
                    Else
                        Wrist = Bicep / 2
                    End If
                    ' Example: CenterBicep 0.578 and Wrist 5 put the back wrist corner at X =
                    ' −4.422 and the front corner at X = 5.578.
                    BWristPt.X = CenterBicep - Wrist
                    FWristPt.X = CenterBicep + Wrist
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 2
                    'FRONT
                    BWristPt.X = BUArmPt.X
                    FWristPt.X = FUarmPt.X
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 3
                    'FRONT
                    If Bicep > udtSetting.SleeveHemCir Then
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
                    Else
                        Wrist = Bicep / 2
                    End If
                    BWristPt.X = -Wrist
                    FWristPt.X = Wrist
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            End Select

            'BACK
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            ' Types 1 and 2 build the back cap from three parts: an arc from the underarm to Cap1,
            ' a straight line from Cap1 to Cap3, and an arc from Cap3 to Cap0. Each part is
            ' measured, and the sum becomes gdBCapLength.
            Select Case udtStyle.ArmholeType
                Case 1, 2
                    LegLength = LINELENGTH(Cap1, Cap3)
                    ' Cap3 is re-placed from Cap1 at its existing distance, turned by dAngle.
                    LinePt(Cap1, Cap3, LegLength, dAngle, Cap3)

                    dpP1.X = BUArmPt.X + 0.25
                    dpP1.Y = BUArmPt.Y
                    AddArcBP(BUArmPt, dpP1, Cap1)
                    BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)
                    AddLineBP(Cap1, Cap3)
                    BCap2 = LINELENGTH(Cap1, Cap3)
                    Locate(Cap1, Cap3, 1.5, dpEasePt)
                    EaseCircleMarking(dpEasePt)
                    ' The notch lands where the length from the underarm reaches gdBArmBot.
                    ' Example: gdBArmBot 3 with a 2.2 first arc puts it 0.8 past Cap1 toward Cap3.
                    Locate(Cap1, Cap3, gdBArmBot - BCap1, P0)
                    FilledCircleMarking(P0)

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    ' Cap0, the cap top, and P1, the arc's middle point, come from turning the
                    ' points (0, SlvLength) and (−0.25, SlvLength) by dAngle about Cap1.
                    LinePt(Cap1, dpP0, LegLength, dAngle, Cap0)
                    dpP0.X = -0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    LinePt(Cap1, dpP0, LegLength, dAngle, P1)

                    AddArcBP(Cap3, P1, Cap0)
                    BCap3 = LENGTHOFARC(Cap0, P1, Cap3)
                    gdBCapLength = BCap1 + BCap2 + BCap3

                    dpP0.X = Cap0.X
                    dpP0.Y = Cap0.Y - 0.25
                    DrawMarkings(Cap0, dpP0)

                ' Type 3 uses a single arc from the underarm to Cap0, with its middle point raised
                ' 0.05, and that arc alone gives the back cap length.
                Case 3

                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    LinePt(Cap1, dpP0, LegLength, dAngle, Cap0)
                    dpP0.X = -0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap1, dpP0)
                    LinePt(Cap1, dpP0, LegLength, dAngle, P1)
                    P1.Y += 0.05
                    AddArcBP(BUArmPt, P1, Cap0)
                    gdBCapLength = LENGTHOFARC(Cap0, P1, BUArmPt)
                    dpP0.X = Cap0.X
                    dpP0.Y = Cap0.Y - 0.25
                    DrawMarkings(Cap0, dpP0)
            End Select

            ' Seam types 1 and 2 draw a straight back underarm seam. Type 3 curves it through a
            ' point 0.25 above the wrist corner.
            Select Case udtStyle.SleeveSeam
                Case 1, 2
                    'BACK AND FRONT
                    AddLineBP(BUArmPt, BWristPt)
                Case 3
                    'FRONT
                    dpP1.X = BWristPt.X
                    dpP1.Y = BWristPt.Y + 0.25
                    AddArcBP(BUArmPt, dpP1, BWristPt)
            End Select
            ' The centre line runs from the wrist up to Cap3's height at X = 0 and is
            ' circle-marked at its top. A short arc then joins Cap0 down to that point.
            dpP0.X = 0
            dpP0.Y = BWristPt.Y
            dpP1.X = 0
            dpP1.Y = Cap3.Y
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP1)
            dpP1.X = 0
            dpP1.Y = Cap3.Y + 0.25
            dpP2.X = 0
            dpP2.Y = Cap3.Y
            AddArcBP(Cap0, dpP1, dpP2)
            dpP0.X = -Wrist
            dpP0.Y = BWristPt.Y
            dpP1.X = 0
            dpP1.Y = BWristPt.Y
            ' Only uncuffed sleeves with seam type 1 or 3 get a hemline. When seam allowance is
            ' on, they also get a hem extension outlined beyond the wrist, with HemWidth as its
            ' depth.
            If udtStyle.SleeveCuff = 0 Then
                Select Case udtStyle.SleeveSeam
                    Case 1, 3
                        DrawHemline(BWristPt, dpP1)
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = BUArmPt.X - udtSetting.SeamAll
                            dpP0.Y = BUArmPt.Y
                            dpP1.X = BWristPt.X - udtSetting.SeamAll
                            dpP1.Y = BWristPt.Y
                            ' P0 starts HemWidth up the offset seam from the offset wrist corner.
                            ' Turning it by minus twice its angle from the horizontal reflects it
                            ' across the wrist line, so the hem extension follows the seam slope.
                            Locate(dpP1, dpP0, udtSetting.SleeveHemWidth, P0)
                            dpP0.X = dpP1.X - 1
                            dpP0.Y = BWristPt.Y
                            DartAngle = CalcAngle(dpP0, dpP1, P0)
                            LinePt(dpP0, P0, udtSetting.SleeveHemWidth, -(DartAngle * 2), P0)
                            dpP0.X = BWristPt.X - udtSetting.SeamAll
                            dpP0.Y = BWristPt.Y
                            ' The extension is outlined from the offset wrist corner to P0, across
                            ' to X = SeamAll, and back up to the wrist line.
                            DrawHemlineSeam(dpP0, P0)
                            dpP1.X = udtSetting.SeamAll
                            dpP1.Y = P0.Y
                            DrawHemlineSeam(P0, dpP1)
                            dpP0.X = udtSetting.SeamAll
                            dpP0.Y = BWristPt.Y
                            dpP1.X = udtSetting.SeamAll
                            dpP1.Y = P0.Y
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    Case 2
                        AddLineBP(BWristPt, dpP1)
                End Select
            Else
                AddLineBP(BWristPt, dpP1)
            End If

            ' The finished wrist width is taken between the wrist corners as set by the first seam
            ' block. The front block later gives FWristPt the same X again, because Wrist is
            ' unchanged in between.
            gdFinWrist = LINELENGTH(BWristPt, FWristPt)

            ' Cuff 0 and cuff numbers not listed here draw no placket marks.
            Select Case udtStyle.SleeveCuff
                Case 0

                Case 1, 2, 4, 12, 13, 14, 17, 19
                    Dim dpSlitA As Point2d
                    Dim dpSlitB As Point2d

                    Select Case udtStyleText.SleevePlacket
                        Case "Tailored"
                            ' Despite its name, dDartAngle is used as a length: the slash leg
                            ' rises 4.5 straight up from the slit.
                            Dim dDartAngle As Double = 4.5
                            ' The slit sits a quarter of the finished wrist, less 0.5, from the
                            ' back corner toward the front one. Example: a width of 10 puts it 2.0
                            ' along the wrist.
                            Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, dpSlitA)
                            dpP1.X = dpSlitA.X
                            dpP1.Y = dpSlitA.Y + dDartAngle
                            DrawDartLeg(dpSlitA, dpP1)
                            dpP0.X = dpSlitA.X
                            dpP0.Y = 2.5
                            gsPieceName = "Slash Line"
                            DrawTextToAngle(dpP0, gdRAngle)
                        Case "Bias Bound"
                            ' Bias Bound draws three legs, from slit A, from a point 0.125 to its
                            ' right, and from slit B 0.25 along the wrist. All three meet 0.125
                            ' right of A and 3 above the wrist.
                            Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, dpSlitA)
                            Locate(dpSlitA, FWristPt, 0.25, dpSlitB)
                            dpP1.X = dpSlitA.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            DrawDartLeg(dpSlitA, dpP1)
                            dpP0.X = dpSlitA.X + 0.125
                            dpP0.Y = dpSlitA.Y
                            dpP1.X = dpSlitA.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            DrawDartLeg(dpP0, dpP1)
                            dpP1.X = dpSlitA.X + 0.125
                            dpP1.Y = FWristPt.Y + 3
                            DrawDartLeg(dpSlitB, dpP1)
                        Case Else '"Bound Buttonhole"

                            ' The remaining plackets repeat the three-leg mark for cuff 2. Every
                            ' other listed cuff instead gets two circle marks 1 apart along the
                            ' wrist.
                            Select Case udtStyle.SleeveCuff
                                Case 2
                                    Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, dpSlitA)
                                    Locate(dpSlitA, FWristPt, 0.25, dpSlitB)
                                    dpP1.X = dpSlitA.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    DrawDartLeg(dpSlitA, dpP1)
                                    dpP0.X = dpSlitA.X + 0.125
                                    dpP0.Y = dpSlitA.Y
                                    dpP1.X = dpSlitA.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    DrawDartLeg(dpP0, dpP1)
                                    dpP1.X = dpSlitA.X + 0.125
                                    dpP1.Y = FWristPt.Y + 3
                                    DrawDartLeg(dpSlitB, dpP1)
                                Case Else

                                    Locate(BWristPt, FWristPt, (gdFinWrist / 4) - 0.5, dpSlitA)
                                    Locate(dpSlitA, FWristPt, 1, dpSlitB)
                                    CircleMarking(dpSlitA)
                                    CircleMarking(dpSlitB)
                            End Select
                    End Select
            End Select

            ' The back grainline sits at BBicep/2.5 toward the back. It runs from 1 above the
            ' wrist to 4 below the cap top, and the front grainline spans the same heights.
            dpP0.X = -(BBicep / 2.5)
            dpP0.Y = BWristPt.Y + 1
            dpP1.X = -(BBicep / 2.5)
            dpP1.Y = SlvLength - 4
            DrawGrainline(dpP0, dpP1)
            'FRONT
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP1.X = 0
            dpP1.Y = Cap4.Y
            ' The front angle is computed the same way from Cap4, but applied negated so that the
            ' turns go the mirror way of the back.
            dAngle = INCHtoRAD(Cap4, dpP1, 1.5)
            LegLength = LINELENGTH(Cap4, Cap5)
            LinePt(Cap4, Cap5, LegLength, -dAngle, Cap5)

            Select Case udtStyle.ArmholeType
                Case 1, 2
                    '  FRONT
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    LinePt(Cap4, dpP0, LegLength, -dAngle, P0)
                    ' Forcing P0 to Cap0's height keeps the front cap top level with the back one.
                    ' This is why the back must be drafted first.
                    P0.Y = Cap0.Y
                    dpP0.X = 0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    LinePt(Cap4, dpP0, LegLength, -dAngle, P1)
                    AddArcBP(Cap5, P1, P0)
                    FCap1 = LENGTHOFARC(P0, P1, Cap5)
                    dpP0.X = P0.X
                    dpP0.Y = P0.Y - 0.25
                    DrawMarkings(P0, dpP0)
                    AddLineBP(Cap4, Cap5)
                    FCap2 = LINELENGTH(Cap4, Cap5)
                    dpP1.X = FUarmPt.X - 0.25
                    dpP1.Y = FUarmPt.Y
                    AddArcBP(Cap4, dpP1, FUarmPt)
                    FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)
                    gdFCapLength = FCap1 + FCap2 + FCap3
                    EaseCircleMarking(Cap4)
                    ' The front notch is placed like the back one, from Cap4 toward Cap5, at
                    ' gdFArmBot less the underarm arc. It uses a filled rectangle instead of a
                    ' circle.
                    Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
                    FilledRectangleMarking(dpP1)
                Case 3
                    dpP0.X = 0
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    LinePt(Cap4, dpP0, LegLength, -dAngle, P0)
                    P0.Y = Cap0.Y
                    dpP0.X = 0.25
                    dpP0.Y = SlvLength
                    LegLength = LINELENGTH(Cap4, dpP0)
                    LinePt(Cap4, dpP0, LegLength, -dAngle, P1)
                    ' As on the back, type 3 uses one arc, here with its middle point raised 0.15.
                    P1.Y = P1.Y + 0.15
                    AddArcBP(FUarmPt, P1, P0)
                    gdFCapLength = LENGTHOFARC(FUarmPt, P1, P0)
                    dpP0.X = P0.X
                    dpP0.Y = P0.Y - 0.25
                    DrawMarkings(P0, dpP0)
            End Select

            Select Case udtStyle.SleeveSeam
                Case 1
                    '    FRONT
                    FWristPt.X = CenterBicep + Wrist
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 2
                    '  FRONT
                    FWristPt.X = FUarmPt.X
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                Case 3
                    '  FRONT
                    FWristPt.X = Wrist
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            End Select
            Select Case udtStyle.SleeveSeam
                Case 1, 2
                    AddLineBP(FUarmPt, FWristPt)
                Case 3
                    dpP1.X = FWristPt.X
                    dpP1.Y = FWristPt.Y + 0.25
                    AddArcBP(FUarmPt, dpP1, FWristPt)
            End Select
            ' The front centre line also stops at Cap3.Y, the back point's height, so both pieces
            ' share that edge length.
            dpP0.X = 0
            dpP0.Y = FWristPt.Y
            dpP1.X = 0
            dpP1.Y = Cap3.Y
            AddLineBP(dpP0, dpP1)
            CircleMarking(dpP1)
            dpP1.X = 0
            dpP1.Y = Cap3.Y + 0.25
            dpP2.X = 0
            dpP2.Y = Cap3.Y
            AddArcBP(P0, dpP1, dpP2)
            dpP0.X = 0
            dpP0.Y = FWristPt.Y
            If udtStyle.SleeveCuff = 0 Then
                Select Case udtStyle.SleeveSeam
                    Case 1, 3
                        DrawHemline(dpP0, FWristPt)
                        ' This mirrors the back hem extension, with the offsets, the horizontal
                        ' reference point and the return line on the opposite sides of X.
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FUarmPt.X + udtSetting.SeamAll
                            dpP0.Y = FUarmPt.Y
                            dpP1.X = FWristPt.X + udtSetting.SeamAll
                            dpP1.Y = FWristPt.Y
                            Locate(dpP1, dpP0, udtSetting.SleeveHemWidth, P1)
                            dpP0.X = dpP1.X + 1
                            dpP0.Y = FWristPt.Y
                            DartAngle = CalcAngle(dpP0, dpP1, P1)
                            LinePt(dpP0, P1, udtSetting.SleeveHemWidth, -(DartAngle * 2), P1)
                            dpP0.X = FWristPt.X + udtSetting.SeamAll
                            dpP0.Y = FWristPt.Y
                            DrawHemlineSeam(dpP0, P1)
                            dpP1.X = -udtSetting.SeamAll
                            dpP1.Y = P1.Y
                            DrawHemlineSeam(P1, dpP1)
                            dpP0.X = -udtSetting.SeamAll
                            dpP0.Y = FWristPt.Y
                            dpP1.X = -udtSetting.SeamAll
                            dpP1.Y = P1.Y
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    Case 2
                        AddLineBP(dpP0, FWristPt)
                End Select
            Else
                AddLineBP(dpP0, FWristPt)
            End If

            dpP0.X = FBicep / 3
            dpP0.Y = SlvLength - 4
            dpP1.X = FBicep / 3
            dpP1.Y = BWristPt.Y + 1
            DrawGrainline(dpP0, dpP1)

            ' Ease is each cap's length minus its armhole. CapDiff is half the front-minus-back
            ' imbalance, and gdCapDiff becomes the total. Example: front 10.6 against 10 gives
            ' 0.6, back 9.8 against 9 gives 0.8, so CapDiff = −0.1 and gdCapDiff = 1.4. Units 1
            ' scales the values by dUnits and rounds only the total. Other unit codes leave all
            ' three unchanged.
            Select Case udtGlobal.iUnits
                Case 0   'Inches


                    gdCapDiff = Math.Round(gdFCapLength - gdFArmLength, 2)
                    gdBCapDiff = Math.Round(gdBCapLength - gdBArmLength, 2)
                    CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)

                    gdCapDiff += gdBCapDiff
                Case 1
                    gdCapDiff = ((gdFCapLength - gdFArmLength) * udtGlobal.dUnits)
                    gdBCapDiff = ((gdBCapLength - gdBArmLength) * udtGlobal.dUnits)
                    CapDiff = Math.Round(((gdCapDiff - gdBCapDiff) / 2), 3)

                    gdCapDiff = CType(Math.Round((gdCapDiff + gdBCapDiff), 2), Double)
            End Select

            ' The cap-top height and the full bicep width are kept in globals after drafting.
            gdSleeveSloperYOffset = SlvLength
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)

            dpP0.X = FBicep / 3
            dpP0.Y = SlvLength - 3
            gsPieceName = "Front Sleeve"
            DrawText(dpP0, 120)
            dpP0.X = -(BBicep / 3)
            dpP0.Y = SlvLength - 3
            gsPieceName = "Back Sleeve"
            DrawText(dpP0, 119)
            ' Seam allowances are added to both layers only when a global allowance is set.
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
                AddSeams(120, colUSleeve, True)
            End If
            dpP0.X = 3
            dpP0.Y = 0
            ' Layer 120, the front piece, is passed to SeparatePieces with an offset of (3, 0).
            SeparatePieces(120, dpP0)
        Catch ex As System.Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try


    End Sub


End Module
