''' <summary>
''' Builds the front and back armhole curves of a bodice pattern from shoulder, chest and
''' armhole-depth points. It draws them through AddArcBP and AddLineBP and records their lengths in
''' globals such as gdFArmTop, gdFArmBot, gdFArmLength and the matching back values. The Draw
''' routines branch on udtStyle.ArmholeType, dart and neckline codes, and hand men's patterns to
''' separate routines. An armhole is normally split at a notch into an upper and a lower curve whose
''' lengths are summed, so the upper part must be drawn first. Module-level points such as LArmMid,
''' P0–P2 and LegLength are shared scratch state between routines. CalcArmhole then tests a sleeve
''' cap built from the recorded lengths against the bicep, and the Calc and Get routines compute the
''' same points and lengths without drawing.
''' </summary>
Module modArmholeCalculations

    ''' <summary>
    ''' Scratch points for the classic set-sleeve shoulder construction in DrawUpperFrontArmhole and
    ''' DrawUpperBackArmhole; each call overwrites them, so they hold nothing between calls.
    ''' </summary>
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d

    ''' <summary>
    ''' Scratch distance reused by the tummy adjustment and by the two-leg back armhole drawn around
    ''' a back dart.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' Point straight below the armscye top at the negated finished length; it serves only as the
    ''' reference when the tummy adjustment is turned into an angle.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    ''' <summary>
    ''' Filled by CalcFrontArmhole through CalcFrontShoulderPt; parameters with the same names in
    ''' other routines hide these fields.
    ''' </summary>
    Dim NeckPt As modStructures.Point2d
    Dim ShoulderPt As modStructures.Point2d
    ''' <summary>
    ''' Shared guide points: LArmMid carries the lower-curve guide set in the Draw routines into
    ''' DrawLowerFrontArmhole, and the men's routines leave their UarmMid and ArmscyeTop here rather
    ''' than in the caller's variables.
    ''' </summary>
    Dim UarmMid As modStructures.Point2d
    Dim LArmMid As modStructures.Point2d
    Dim ArmscyeTop As modStructures.Point2d
    ''' <summary>
    ''' Receive the shoulder line ends from DrawFrontShoulderLine for the straight type 5 armhole.
    ''' </summary>
    Dim ShoulderRight As modStructures.Point2d
    Dim ShoulderLeft As modStructures.Point2d

    ''' <summary>
    ''' Draws the front armhole for the current style and updates gdpFArmDepth; FArmDepth is ByRef
    ''' because the lower curve may rotate it for a tummy adjustment, and the rotated point is what
    ''' gets stored at the end.
    ''' </summary>
    Friend Sub DrawFrontArmhole(ByVal NeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal dFChest As Double,
                                ByRef FArmDepth As modStructures.Point2d, ByRef UarmMid As modStructures.Point2d, ByRef ArmscyeTop As modStructures.Point2d, ByRef ArmscyeBottom As modStructures.Point2d)
        If udtGlobal.BodyType = eBodyType.Men Then
            DrawMenFrontArmhole(NeckPt, ShoulderPt, dFChest, FArmDepth)
            Exit Sub
        End If
        Dim dX, dTest As Double

        ' dX is the chest half-width the measurements call for, and dTest is 15% of how far
        ' dFChest strays from it, floored at 0.25. Example: FWidth 14, ease 0.5, FChestWidth 0
        ' gives dX 7.25; dFChest 9.25 gives 0.3, while dFChest 8.25 gives 0.15, raised to 0.25.
        dX = (udtMeas.FWidth / 2) + gdDesignEase - 0.25 + udtSetting.FChestWidth
        dTest = Math.Abs((dFChest - dX) * 0.15)
        If dTest < 0.25 Then dTest = 0.25
        Select Case udtStyle.ArmholeType
            ' One arc runs from shoulder through a point 0.25 below it to the armhole depth, so
            ' there is no notch and its length is the whole front armhole length.
            Case 3
                ArmscyeTop.X = ShoulderPt.X
                ArmscyeTop.Y = ShoulderPt.Y - 0.25
                AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
                gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)
            Case 2
                ' The dart type picks the lower-curve guide; dart types 5, 4, 6 and 7 leave
                ' ArmscyeBottom as the caller passed it, while the others start the lower curve at
                ' ArmscyeTop.
                Select Case udtStyle.FDarts
                    Case 0
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                        LArmMid.X = ArmscyeTop.X
                        LArmMid.Y = ArmscyeTop.Y - 0.25
                    ' Lifts the guide by half of dTest; with dTest 0.3 the guide sits 0.3 across
                    ' and 0.15 above the armhole depth.
                    Case 5
                        LArmMid.X = FArmDepth.X + dTest
                        LArmMid.Y = FArmDepth.Y + (dTest / 2)
                    ' These dart types also rebuild UarmMid from the shoulder and armscye top and
                    ' push it 0.06 in X before the upper curve uses it.
                    Case 4, 6, 7
                        Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
                        UarmMid.X = UarmMid.X + 0.06
                        LArmMid.X = FArmDepth.X + dTest
                        LArmMid.Y = FArmDepth.Y + 0.25
                    Case Else
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                        LArmMid.X = FArmDepth.X + dTest
                        LArmMid.Y = FArmDepth.Y
                End Select
                ' bGuideSet True keeps the LArmMid chosen above unless a tummy adjustment applies;
                ' the upper curve must come first because the lower call totals gdFArmTop with
                ' gdFArmBot.
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, True)
            ' Straight-cut armhole: the shoulder point is rebuilt level with the neck at X equal
            ' to minus dFChest, and only this local copy changes because ShoulderPt is ByVal.
            Case 5
                ShoulderPt.X = -dFChest
                ShoulderPt.Y = NeckPt.Y
                DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
                AddLineBP(ShoulderPt, FArmDepth)
            ' ArmscyeBottom comes from the caller unchanged and the guide sits dTest across from
            ' the armhole depth.
            Case 4
                LArmMid.X = FArmDepth.X + dTest
                LArmMid.Y = FArmDepth.Y
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, True)
            ' Remaining armhole types use the same dart-based guide choices as type 2.
            Case Else
                Select Case udtStyle.FDarts
                    Case 0
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                        LArmMid.X = FArmDepth.X + dTest
                        LArmMid.Y = FArmDepth.Y
                        LArmMid.X = ArmscyeTop.X
                        LArmMid.Y = ArmscyeTop.Y - 0.25
                    Case 5
                        LArmMid.X = FArmDepth.X + dTest
                        LArmMid.Y = FArmDepth.Y + (dTest / 2)
                    Case 4, 6, 7
                        Locate(ShoulderPt, ArmscyeTop, 0.25, UarmMid)
                        UarmMid.X = UarmMid.X + 0.06
                        LArmMid.X = FArmDepth.X + dTest
                        LArmMid.Y = FArmDepth.Y + 0.25
                    Case Else
                        ArmscyeBottom.X = ArmscyeTop.X
                        ArmscyeBottom.Y = ArmscyeTop.Y
                        LArmMid.X = FArmDepth.X + dTest
                        LArmMid.Y = FArmDepth.Y
                End Select
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, True)
        End Select

        ' Records the depth after any tummy rotation so later steps read the final point.
        gdpFArmDepth.X = FArmDepth.X
        gdpFArmDepth.Y = FArmDepth.Y
    End Sub

    ''' <summary>
    ''' Back counterpart of DrawFrontArmhole; the back has no separate bottom point, so ArmscyeTop
    ''' is both the end of the upper curve and the start of the lower one.
    ''' </summary>
    Friend Sub DrawBackArmhole(ByVal BNeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByRef BArmDepth As modStructures.Point2d, ByRef UarmMid As modStructures.Point2d, ByRef ArmscyeTop As modStructures.Point2d)

        If udtGlobal.BodyType = eBodyType.Men Then
            DrawMenBackArmhole(BNeckPt, ShoulderPt, BArmDepth)
            Exit Sub
        End If

        Select Case udtStyle.ArmholeType
            Case 3
                ArmscyeTop.X = ShoulderPt.X
                ArmscyeTop.Y = ShoulderPt.Y - 0.25
                AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
                gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)
            Case 5
                ' The back shoulder is set level with the back neck at the front shoulder length
                ' gdFShLth, so CalcFrontShoulderPt must have run first.
                ShoulderPt.X = BNeckPt.X + gdFShLth
                ShoulderPt.Y = BNeckPt.Y
                Call DrawBackShoulderLine(BNeckPt, ShoulderPt)
                AddLineBP(ShoulderPt, BArmDepth)
            Case 4
                ' The lower back curve recomputes LArmMid itself through GetBackLowerArmholePoint,
                ' so the guide drawn depends on chest size rather than on this value.
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25
                DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
            Case Else
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25
                DrawLowerBackArmhole(ArmscyeTop, BArmDepth)
        End Select

        ' Stored for later steps, as on the front.
        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

    End Sub

    ''' <summary>
    ''' Lining version of the front armhole: ArmscyeTop.X is rebuilt from the shoulder while its Y
    ''' is kept from the caller, and the bottom point always starts at the top. Example: shoulder X
    ''' -7 and FChestWidth 0 give ArmscyeTop.X -6.75.
    ''' </summary>
    Friend Sub DrawLiningFrontArmhole(ByVal NeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal dFChest As Double,
                                      ByRef FArmDepth As modStructures.Point2d, ByRef UarmMid As modStructures.Point2d, ByRef ArmscyeTop As modStructures.Point2d, ByRef ArmscyeBottom As modStructures.Point2d)

        Dim dX, dTest As Double

        dX = (udtMeas.FWidth / 2) + gdDesignEase - 0.25 + udtSetting.FChestWidth
        dTest = Math.Abs((dFChest - dX) * 0.15)
        If dTest < 0.25 Then dTest = 0.25

        Select Case udtStyle.ArmholeType
            ' Type 2 guides the lower curve 0.25 below the top; every other type guides it dTest
            ' across from the depth.
            Case 2
                ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
                ArmscyeBottom.X = ArmscyeTop.X
                ArmscyeBottom.Y = ArmscyeTop.Y
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, True)
            Case Else
                ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
                ArmscyeBottom.X = ArmscyeTop.X
                ArmscyeBottom.Y = ArmscyeTop.Y
                LArmMid.X = FArmDepth.X + dTest
                LArmMid.Y = FArmDepth.Y
                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, True)
        End Select
    End Sub

    ''' <summary>
    ''' Draws the front armhole from the shoulder to ArmscyeTop and sets gdFArmTop, which
    ''' DrawLowerFrontArmhole later adds to the lower length.
    ''' </summary>
    Friend Sub DrawUpperFrontArmhole(ByVal NeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal UarmMid As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d)

        ' Classic set sleeves get a pivot P0 built off the shoulder line and turned by minus
        ' gdRAngle through LinePt, then two arcs from P0, one to the shoulder and one to
        ' ArmscyeTop, each bent 0.05 in Y; only the second arc counts toward gdFArmTop.
        If udtStyle.SleeveStyle = eSleeveStyle.ClassicSet Then
            Locate(ShoulderPt, NeckPt, -3.0, P0)
            Locate(P0, ShoulderPt, 0.5, P1)
            LinePt(P0, P1, 0.5, -gdRAngle, P0)
            Locate(P0, ShoulderPt, 0.25, P1)
            P1.Y = P1.Y + 0.05
            AddArcBP(P0, P1, ShoulderPt)
            Locate(P0, ArmscyeTop, 0.25, P2)
            P2.Y = P2.Y - 0.05
            AddArcBP(P0, P2, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
        Else
            ' Types 5, 3 and the rest share one rule: neckline 22 gives a straight edge to
            ' gdpFArmscyeInt, which must already be set; type 0 always uses the arc through
            ' UarmMid.
            Select Case udtStyle.ArmholeType
                Case 0
                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                    gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

                Case 5
                    Select Case udtStyle.FNeckline
                        Case Is = 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                Case 3
                    Select Case udtStyle.FNeckline
                        Case Is = 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select

                Case Else
                    Select Case udtStyle.FNeckline
                        Case Is = 22
                            AddLineBP(ArmscyeTop, gdpFArmscyeInt)
                            gdFArmTop = LINELENGTH(ArmscyeTop, gdpFArmscyeInt)
                        Case Else
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                    End Select
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Callers in this module that set LArmMid by dart type pass bGuideSet True, so the guide
    ''' point is kept unless a tummy adjustment tilts it. Other callers get the guide point from
    ''' GetFrontLowerArmholePoint.
    ''' </summary>
    Friend Sub DrawLowerFrontArmhole(ByRef ArmscyeBottom As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, Optional ByVal bGuideSet As Boolean = False)

        ' With a tummy adjustment the guide is always recomputed and FArmDepth rotated, even if
        ' the caller set the guide; without one, the guide is recomputed only when the caller did
        ' not set it.
        If udtSetting.TummyAdj > 0 Or Not bGuideSet Then GetFrontLowerArmholePoint(ArmscyeBottom, FArmDepth, LArmMid)
        AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
        gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)
        ' Marks the front notch with a filled rectangle; the back uses a filled circle, so the two
        ' notches can be told apart.
        Call FilledRectangleMarking(ArmscyeBottom)
        ' Relies on gdFArmTop already holding the upper length from DrawUpperFrontArmhole.
        gdFArmLength = gdFArmTop + gdFArmBot
    End Sub

    ''' <summary>
    ''' Draws the upper back armhole and sets gdBArmTop; neckline 16 replaces the curve with a
    ''' straight edge from gdpBArmscyeInt, which must already be set.
    ''' </summary>
    Friend Sub DrawUpperBackArmhole(ByVal ShoulderPt As modStructures.Point2d, ByVal UarmMid As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d)

        Select Case udtStyle.BNeckline
            Case Is = 16
                AddLineBP(gdpBArmscyeInt, ArmscyeTop)
                gdBArmTop = LINELENGTH(gdpBArmscyeInt, ArmscyeTop)
            Case Else
                If udtStyle.SleeveStyle = eSleeveStyle.ClassicSet Then
                    ' Mirror of the front classic set construction, turning by plus gdRAngle and
                    ' taking the neck point from gdpBNeckPt instead of a parameter.
                    Locate(ShoulderPt, gdpBNeckPt, -3.0, P0)
                    Locate(P0, ShoulderPt, 0.5, P1)
                    LinePt(P0, P1, 0.5, gdRAngle, P0)
                    Locate(P0, ShoulderPt, 0.25, P1)
                    P1.Y = P1.Y + 0.05
                    AddArcBP(P0, P1, ShoulderPt)
                    Locate(P0, ArmscyeTop, 0.25, P2)
                    P2.Y = P2.Y - 0.05
                    AddArcBP(P0, P2, ArmscyeTop)
                    gdBArmTop = LENGTHOFARC(P0, P2, ArmscyeTop)
                Else
                    Select Case udtStyle.ArmholeType
                        Case 0
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                        Case 5
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                        Case 3
                            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                        Case Else
                            Select Case udtStyle.BDarts
                                Case Is = 6
                                    AddLineBP(ShoulderPt, ArmscyeTop)
                                    gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
                                ' Dart type 3 draws two legs, shoulder to the right dart point and
                                ' left dart point to the armscye top, and counts only these legs,
                                ' so the dart opening between the two dart points is left out of
                                ' gdBArmTop.
                                Case Is = 3
                                    AddLineBP(ShoulderPt, gdpRightBackDt)
                                    AddLineBP(gdpLeftBackDt, ArmscyeTop)
                                    LegLength = LINELENGTH(ShoulderPt, gdpRightBackDt)
                                    gdBArmTop = LINELENGTH(gdpLeftBackDt, ArmscyeTop) + LegLength
                                Case Else
                                    AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
                                    gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
                            End Select
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Completes the back armhole with a guide always chosen by chest size, and needs gdBArmTop to
    ''' be set first for the total to be right.
    ''' </summary>
    Friend Sub DrawLowerBackArmhole(ByVal ArmscyeTop As modStructures.Point2d, ByVal BArmDepth As modStructures.Point2d)

        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, BArmDepth)
        Call FilledCircleMarking(ArmscyeTop)
        gdBArmLength = gdBArmTop + gdBArmBot
    End Sub

    ''' <summary>
    ''' Builds a trial sleeve cap from the recorded armhole lengths and sets DropArmHole True when
    ''' the cap's width is less than the bicep plus 0.75; if an error occurs before the last step,
    ''' DropArmHole keeps the caller's value.
    ''' </summary>
    Friend Sub CalcArmhole(ByRef DropArmHole As Boolean)
        Dim ArmTopLength As Double
        Dim FArmTopLength As Double
        Dim SleeveCapHt As Double
        Dim BackCapDepth As Double
        Dim FrontCapDepth As Double
        Dim BackTopArmhole As Double
        Dim FullTopArmhole As Double
        Dim MuscleRoomRatio As Double
        Dim CenterArmhole As Double

        Try
            ' Adds cap ease, plus 0.15 for every type except 2 and 3, and picks a muscle-room
            ' ratio; higher ratios give a taller, narrower cap.
            Select Case udtStyle.ArmholeType
                Case 1
                    FArmTopLength = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    ArmTopLength = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    MuscleRoomRatio = 0.7 - gdCapIncrement
                Case 2
                    FArmTopLength = gdFArmLength + udtSetting.SleeveCapEase
                    ArmTopLength = gdBArmLength + udtSetting.SleeveCapEase
                    MuscleRoomRatio = 0.5 - gdCapIncrement
                Case 3
                    FArmTopLength = gdFArmLength + udtSetting.SleeveCapEase
                    ArmTopLength = gdBArmLength + udtSetting.SleeveCapEase
                    MuscleRoomRatio = 0.3 - gdCapIncrement
                Case 7
                    FArmTopLength = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    ArmTopLength = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    MuscleRoomRatio = 0.7 - gdCapIncrement
                Case 8
                    FArmTopLength = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    ArmTopLength = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    MuscleRoomRatio = 0.85 - gdCapIncrement
                Case Else
                    FArmTopLength = gdFArmLength + 0.15 + udtSetting.SleeveCapEase
                    ArmTopLength = gdBArmLength + 0.15 + udtSetting.SleeveCapEase
                    MuscleRoomRatio = 0.7 - gdCapIncrement
            End Select

            ' gdCapIncrement is subtracted a second time here, so the ratio falls by twice the
            ' increment.
            MuscleRoomRatio = MuscleRoomRatio - gdCapIncrement

            ' When the back and front lengths are equal, the back length sets SleeveCapHt.
            If ArmTopLength >= FArmTopLength Then SleeveCapHt = (ArmTopLength * MuscleRoomRatio) + udtSetting.SleeveCapHeight
            If FArmTopLength > ArmTopLength Then SleeveCapHt = (FArmTopLength * MuscleRoomRatio) + udtSetting.SleeveCapHeight
            ' Cap depths follow Pythagoras, with each armhole length as the slant and the cap
            ' height as the rise. Example: type 2, lengths 8 and 9, ease 0.5, no increment and no
            ' extra height give height 4.75, back depth about 8.23 and front depth about 7.05. A
            ' height larger than a length makes the root NaN, and the bicep test then gives False.
            BackCapDepth = Math.Sqrt((ArmTopLength ^ 2) - (SleeveCapHt ^ 2))
            FrontCapDepth = Math.Sqrt((FArmTopLength ^ 2) - (SleeveCapHt ^ 2))
            CenterArmhole = BackCapDepth + FrontCapDepth
            ' Continuing the example, the centre width is 15.28; with SleeveHemCir 12 the back top
            ' is 12, and the full top is 15.28 minus one fifth of 3.28, about 14.62.
            If (CenterArmhole > udtSetting.SleeveHemCir) Then BackTopArmhole = udtSetting.SleeveHemCir Else BackTopArmhole = CenterArmhole - 2
            FullTopArmhole = CenterArmhole - ((CenterArmhole - BackTopArmhole) / 5)

            ' Each call raises the increment by 0.01, so the next call's ratio is 0.02 lower than
            ' this one's.
            gdCapIncrement = gdCapIncrement + 0.01

            ' Ending the example, bicep 13 gives a limit of 13.75, and 14.62 is above it, so
            ' DropArmHole is False.
            If FullTopArmhole < udtMeas.Bicep + 0.75 Then DropArmHole = True Else DropArmHole = False

        Catch ex As Exception
            Dim ThisMethod As String
            ThisMethod = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the lower front guide; with a tummy adjustment it also rotates FArmDepth, so callers
    ''' see the moved depth through the ByRef argument.
    ''' </summary>
    Friend Sub GetFrontLowerArmholePoint(ByVal ArmscyeTop As modStructures.Point2d, ByRef FArmDepth As modStructures.Point2d, ByRef LArmMid As modStructures.Point2d)

        If udtSetting.TummyAdj > 0 Then
            dpP0.X = ArmscyeTop.X
            dpP0.Y = 0 - udtSetting.FinLength
            ' The tummy amount is turned into an angle against a reference straight below the
            ' armscye top, at the negated finished length.
            gdtummyAdjAngle = INCHtoRAD(ArmscyeTop, dpP0, udtSetting.TummyAdj)
            ' The depth is re-placed at its original distance from the armscye top, turned by the
            ' tummy angle, so the lower curve keeps its length.
            LegLength = LINELENGTH(ArmscyeTop, FArmDepth)
            LinePt(ArmscyeTop, FArmDepth, LegLength, -gdtummyAdjAngle, FArmDepth)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The guide, first placed 0.25 below the top, is turned by the same angle so it stays
            ' in line with the rotated depth.
            LinePt(ArmscyeTop, LArmMid, 0.25, -gdtummyAdjAngle, LArmMid)
        Else
            ' Chests over 45 put the guide 0.25 across from the depth, which fills the lower curve
            ' out; for example, chest 46 with depth X -8 gives guide X -7.75.
            If udtMeas.ChestCir > 45 Then
                LArmMid.X = FArmDepth.X + 0.25
                LArmMid.Y = FArmDepth.Y
            Else
                LArmMid.X = ArmscyeTop.X
                LArmMid.Y = ArmscyeTop.Y - 0.25
            End If
        End If
    End Sub

    ''' <summary>
    ''' Back mirror of the untilted front rule, placing the guide 0.25 the other way in X.
    ''' </summary>
    Friend Sub GetBackLowerArmholePoint(ByVal ArmscyeTop As modStructures.Point2d, ByVal BArmDepth As modStructures.Point2d, ByRef LArmMid As modStructures.Point2d)

        If udtMeas.ChestCir > 45 Then
            LArmMid.X = BArmDepth.X - 0.25
            LArmMid.Y = BArmDepth.Y
        Else
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
        End If
    End Sub

    ''' <summary>
    ''' Computes front armhole lengths without drawing, using the module NeckPt and ShoulderPt
    ''' filled from the globals rather than any caller points.
    ''' </summary>
    Friend Sub CalcFrontArmhole(ByVal FArmDepth As modStructures.Point2d, ByRef UarmMid As modStructures.Point2d, ByRef ArmscyeTop As modStructures.Point2d, ByRef LArmMid As modStructures.Point2d, ByRef ArmscyeBottom As modStructures.Point2d)
        CalcFrontShoulderPt(NeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ' The armscye top sits midway between shoulder and depth heights, shifted by FChestLevel;
        ' shoulder Y 0 and depth Y -8 give -4.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

        ArmscyeBottom.X = ArmscyeTop.X
        ArmscyeBottom.Y = ArmscyeTop.Y
        Call GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)
        ' Always uses the plain arc through UarmMid, even for classic set sleeves, whose drawn
        ' upper curve follows the P0 construction instead.
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot
    End Sub

    ''' <summary>
    ''' Back counterpart of CalcFrontArmhole; it stores the depth first and adds BChestWidth where
    ''' the front subtracts FChestWidth.
    ''' </summary>
    Friend Sub CalcBackArmhole(ByVal ShoulderPt As modStructures.Point2d, ByVal BArmDepth As modStructures.Point2d, ByRef UArmMid As modStructures.Point2d, ByRef BArmscyeTop As modStructures.Point2d, ByRef LArmMid As modStructures.Point2d, ByRef BArmscyeBottom As modStructures.Point2d)

        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75

        BArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        BArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        BArmscyeBottom.X = BArmscyeTop.X
        BArmscyeBottom.Y = BArmscyeTop.Y
        Call GetBackLowerArmholePoint(BArmscyeTop, BArmDepth, LArmMid)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, BArmscyeTop)
        gdBArmBot = LENGTHOFARC(BArmscyeTop, LArmMid, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
    End Sub

    ''' <summary>
    ''' Computes front armhole points only, with a shoulder offset scaled by the shoulder position:
    ''' 5% of its X distance, so shoulder X -7 gives 0.35 in place of a fixed 0.25; UArmMid drops
    ''' 0.375 rather than 0.75.
    ''' </summary>
    Friend Sub GetFrontArmholePoints(ByVal ShoulderPt As modStructures.Point2d, ByVal FArmDepth As modStructures.Point2d, ByRef ArmscyeTop As modStructures.Point2d, ByRef UArmMid As modStructures.Point2d, ByRef LArmMid As modStructures.Point2d)

        Dim ShCur As Double

        ShCur = Math.Abs(ShoulderPt.X * 0.05)

        UArmMid.X = ShoulderPt.X + 0.125
        UArmMid.Y = ShoulderPt.Y - 0.375

        ArmscyeTop.X = UArmMid.X + ShCur - udtSetting.FChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

    End Sub

    ''' <summary>
    ''' Mirror of GetFrontArmholePoints for the back, with the chest offset added and the shoulder
    ''' offset subtracted.
    ''' </summary>
    Friend Sub GetBackArmholePoints(ByVal ShoulderPt As modStructures.Point2d, ByVal BArmDepth As modStructures.Point2d, ByRef ArmscyeTop As modStructures.Point2d, ByRef UArmMid As modStructures.Point2d, ByRef LArmMid As modStructures.Point2d)

        Dim ShCur As Double

        ShCur = Math.Abs(ShoulderPt.X * 0.05)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.375

        ArmscyeTop.X = UArmMid.X - ShCur + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
    End Sub

    ''' <summary>
    ''' Men's front armhole; FArmDepth is ByVal, so a tummy rotation in the lower curve changes only
    ''' this copy and gdpFArmDepth, not the caller's variable.
    ''' </summary>
    Friend Sub DrawMenFrontArmhole(ByRef NeckPt As modStructures.Point2d, ByRef ShoulderPt As modStructures.Point2d, ByVal dFChest As Double, ByVal FArmDepth As modStructures.Point2d)

        Select Case udtStyle.ArmholeType

            Case Is = 3
                ArmscyeTop.X = ShoulderPt.X
                ArmscyeTop.Y = ShoulderPt.Y - 0.25
                AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
                gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)

            ' Types not listed in any case, such as 6, draw nothing but still record the depth
            ' below.
            Case 0, 1, 2, 4, 7, 8

                UarmMid.X = ShoulderPt.X + 0.125
                UarmMid.Y = ShoulderPt.Y - 0.75

                ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
                ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

                Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)
                ' No guide flag is passed, so the lower guide is always recomputed and the curve
                ' starts at ArmscyeTop, which serves as both top and bottom.
                Call DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

            Case Is = 5
                ' ShoulderPt is ByRef here, so the rebuilt straight-cut shoulder also replaces the
                ' caller's point.
                ShoulderPt.X = -dFChest
                ShoulderPt.Y = NeckPt.Y
                Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
                AddLineBP(ShoulderPt, FArmDepth)

        End Select

        gdpFArmDepth.X = FArmDepth.X
        gdpFArmDepth.Y = FArmDepth.Y

    End Sub

    ''' <summary>
    ''' Men's back armhole, mirroring the front; the type 5 branch rebuilds the caller's ByRef
    ''' shoulder at the front shoulder length gdFShLth.
    ''' </summary>
    Friend Sub DrawMenBackArmhole(ByRef BNeckPt As modStructures.Point2d, ByRef ShoulderPt As modStructures.Point2d, ByVal BArmDepth As modStructures.Point2d)

        Select Case udtStyle.ArmholeType
            Case 3
                ArmscyeTop.X = ShoulderPt.X
                ArmscyeTop.Y = ShoulderPt.Y - 0.25
                AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
                gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)

            Case 0, 1, 2, 4, 7, 8

                UarmMid.X = ShoulderPt.X - 0.125
                UarmMid.Y = ShoulderPt.Y - 0.75

                ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
                ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

                Call GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
                Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
                Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

            Case Is = 5
                ShoulderPt.X = BNeckPt.X + gdFShLth
                ShoulderPt.Y = BNeckPt.Y
                DrawBackShoulderLine(BNeckPt, ShoulderPt)
                AddLineBP(ShoulderPt, BArmDepth)

        End Select

        gdpBArmDepth.X = BArmDepth.X
        gdpBArmDepth.Y = BArmDepth.Y

    End Sub

    ''' <summary>
    ''' Copies the stored front neck and shoulder, then lengthens or shortens the shoulder and
    ''' records its length in gdFShLth, which the back shoulder and type 5 back armholes reuse.
    ''' </summary>
    Friend Sub CalcFrontShoulderPt(ByRef NeckPt As modStructures.Point2d, ByRef ShoulderPt As modStructures.Point2d)

        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y

        ' Dart types 6 and 7 keep the stored shoulder point and leave gdFShLth unchanged.
        Select Case udtStyle.FDarts
            Case Is = 6, 7
            Case Else
                ' A positive shoulder adjustment also lifts the shoulder 0.25; the length is
                ' remeasured because Locate has moved the point.
                If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
                Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
                gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
        End Select
        ' Jumper styles have the shoulder moved a further 1.0 through Locate, and gdFShLth is
        ' remeasured again so it matches the final point.
        Select Case udtStyleText.UStyle
            Case Is = "Jumper"
                Locate(ShoulderPt, NeckPt, 1.0R, ShoulderPt)
                gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
        End Select

    End Sub

    ''' <summary>
    ''' Sets the back shoulder at gdFShLth from the back neck along the stored neck-to-shoulder
    ''' direction, so the back and front shoulder seams match; CalcFrontShoulderPt must run first.
    ''' </summary>
    Friend Sub CalcBackShoulderPt(ByRef NeckPt As modStructures.Point2d, ByRef ShoulderPt As modStructures.Point2d)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
    End Sub

End Module
