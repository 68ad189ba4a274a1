''' <summary>
''' Draws the dart legs of the upper front bodice and recomputes the pattern points that move when a
''' dart is opened. The draw routines branch on udtStyle.FDarts, udtStyle.FDartShape and
''' giFBodySide, and turn the points they are given into lines, arcs and markings. The Calc routines
''' take each affected point's distance from DartPoint, hand it with an angle to LinePt, and write
''' the result back into that ByRef point. The front routines pass SideDartAngle as given, while the
''' cowl back routine passes -dAngle. Every routine uses the module field LegLength as scratch and
''' sets it again before each use.
''' </summary>
Friend Module modDrawBodiceDarts
    ''' <summary>
    ''' Shared scratch distance, always assigned just before the LinePt or Locate call that reads
    ''' it, so no value is carried from one call to the next.
    ''' </summary>
    Private LegLength As Double


    '**************************** DrawFrontUpperDarts ****************************
    Friend Sub DrawFrontUpperDarts(ByVal NeckPt As Point2d, ByVal DartPoint As Point2d, ByVal SideTop As Point2d, ByVal SideBottom As Point2d, ByVal ShoulderLeft As Point2d, ByVal ShoulderRight As Point2d, ByVal ArmscyeTop As Point2d, ByVal ArmscyeBottom As Point2d, ByVal SideDartCenter As Point2d, ByVal DartPt As Point2d, ByVal FArmDepth As Point2d, ByVal FSideWaist As Point2d)

        Dim P1 As Point2d
        Dim P2 As Point2d
        Dim P3 As Point2d
        Dim p4 As Point2d

        ' Only FDarts values 1, 2, 4 and 5 draw anything; any other value falls through and draws
        ' nothing.
        Select Case udtStyle.FDarts
            Case 1      'side dart

                If udtStyle.FDartShape = 2 Then         '90 and 90 straight
                    LocateMid(SideTop, SideBottom, P1)
                    ' Shifting the midpoint 0.25 toward smaller X gives AddArcBP a middle point
                    ' off the straight SideTop–SideBottom line, so the leg is drawn as a shallow
                    ' arc.
                    P1.X = P1.X - 0.25
                    AddArcBP(SideTop, P1, SideBottom)

                    ' The two ease markings go 1 unit from SideTop toward FArmDepth and from
                    ' SideBottom toward FSideWaist.
                    Locate(SideTop, FArmDepth, 1#, P3)
                    Locate(SideBottom, FSideWaist, 1#, p4)
                    EaseCircleMarking(P3)
                    EaseCircleMarking(p4)
                ElseIf udtStyle.FDartShape = 1 Then     '90 and 135 curved 
                    ' DartPt is a ByVal copy here, so anything TrueSideDartEnd changes through it
                    ' stays local to this call, and both legs below read it afterwards.
                    TrueSideDartEnd(SideDartCenter, DartPt, SideTop, SideBottom)
                    LocateMid(DartPt, SideTop, P1)
                    LegLength = LINELENGTH(DartPt, P1)
                    ' P2 comes from the leg midpoint P1, half the leg length and gdRAngle; Locate
                    ' then puts P2 0.25 from P1 along P1→P2, so the curve's middle point is always
                    ' 0.25 from the midpoint whatever the leg's length.
                    LinePt(P1, DartPt, LegLength, gdRAngle, P2)
                    Locate(P1, P2, 0.25, P2)
                    DrawCurvedUpperDartLeg(DartPt, P2, SideTop)

                    LocateMid(DartPt, SideBottom, P1)
                    LegLength = LINELENGTH(DartPt, P1)
                    ' Same construction with -gdRAngle, so the second leg's middle point falls on
                    ' the opposite side from the first leg's.
                    LinePt(P1, DartPt, LegLength, -gdRAngle, P2)
                    Locate(P1, P2, 0.25, P2)
                    DrawCurvedUpperDartLeg(DartPt, P2, SideBottom)
                Else
                    TrueSideDartEnd(SideDartCenter, DartPt, SideTop, SideBottom)
                    DrawDartLeg(DartPt, SideTop)
                    DrawDartLeg(DartPt, SideBottom)

                End If
            Case 2      'center dart

                ' Unlike the side dart, the centre dart doesn't adjust the dart end first, and it
                ' calls AddArcBP and AddLineBP directly instead of the leg helpers.
                If udtStyle.FDartShape = 1 Then         '135 and 135 curved
                    LocateMid(DartPt, SideTop, P1)
                    LegLength = LINELENGTH(DartPt, P1)
                    LinePt(P1, DartPt, LegLength, gdRAngle, P2)
                    Locate(P1, P2, 0.25, P2)
                    AddArcBP(DartPt, P2, SideTop)

                    LocateMid(DartPt, SideBottom, P1)
                    LegLength = LINELENGTH(DartPt, P1)
                    LinePt(P1, DartPt, LegLength, -gdRAngle, P2)
                    Locate(P1, P2, 0.25, P2)
                    AddArcBP(DartPt, P2, SideBottom)
                Else
                    AddLineBP(DartPt, SideTop)
                    AddLineBP(DartPt, SideBottom)
                End If
            Case 4      'shoulder dart

                ' Only FDartShape 1 and 0 draw a shoulder dart; any other shape value draws
                ' nothing here.
                If udtStyle.FDartShape = 1 Then         '135 and 135 curved
                    ' Called before either leg is built, so both legs start from the DartPt it
                    ' leaves behind.
                    TrueDartEnd(ShoulderRight, ShoulderLeft, NeckPt, DartPoint, DartPt)

                    LocateMid(DartPt, ShoulderRight, P1)
                    LegLength = LINELENGTH(DartPt, P1)
                    LinePt(P1, DartPt, LegLength, gdRAngle, P2)
                    Locate(P1, P2, 0.25, P2)
                    DrawCurvedUpperDartLeg(DartPt, P2, ShoulderRight)

                    LocateMid(DartPt, ShoulderLeft, P1)
                    LegLength = LINELENGTH(DartPt, P1)
                    LinePt(P1, DartPt, LegLength, -gdRAngle, P2)
                    Locate(P1, P2, 0.25, P2)
                    DrawCurvedUpperDartLeg(DartPt, P2, ShoulderLeft)
                ElseIf udtStyle.FDartShape = 0 Then

                    TrueDartEnd(ShoulderRight, ShoulderLeft, NeckPt, DartPoint, DartPt)

                    DrawDartLeg(DartPt, ShoulderRight)
                    DrawDartLeg(DartPt, ShoulderLeft)
                End If
            Case 5      'armscye dart

                ' Same curved construction as the shoulder dart, but the dart end is fixed with
                ' FArmDepth in place of NeckPt.
                If udtStyle.FDartShape = 1 Then         '135 and 135 curved
                    TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, DartPoint, DartPt)

                    LocateMid(DartPt, ArmscyeTop, P1)
                    LegLength = LINELENGTH(DartPt, P1)
                    LinePt(P1, DartPt, LegLength, gdRAngle, P2)
                    Locate(P1, P2, 0.25, P2)

                    DrawCurvedUpperDartLeg(DartPt, P2, ArmscyeTop)

                    LocateMid(DartPt, ArmscyeBottom, P1)
                    LegLength = LINELENGTH(DartPt, P1)
                    LinePt(P1, DartPt, LegLength, -gdRAngle, P2)
                    Locate(P1, P2, 0.25, P2)

                    DrawCurvedUpperDartLeg(DartPt, P2, ArmscyeBottom)
                Else

                    TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, DartPoint, DartPt)
                    ' The armscye point comes first here, the reverse of the argument order used
                    ' in the other straight branches.
                    DrawDartLeg(ArmscyeTop, DartPt)
                    DrawDartLeg(ArmscyeBottom, DartPt)
                End If

        End Select

    End Sub

    '**************************** DrawAsymmetricFrontDarts ***********************
    Friend Sub DrawAsymmetricFrontDarts(ByRef XOffset As Double, ByRef yOffset As Double, ByRef SideDartAngle As Double, ByRef LDartPoint As Point2d, ByRef RDartPoint As Point2d, ByRef ArmDepth As Point2d, ByRef SideWaist As Point2d, ByRef SideTop As Point2d, ByRef SideBottom As Point2d, ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d, ByRef DartPt As Point2d)

        Dim BodyMidPt As Point2d
        Dim SideDartAngle2 As Double
        Dim newdartpt As Point2d
        Dim TempDart As Point2d
        Dim TopRotatedPt As Point2d
        Dim BotRotatedPt As Point2d

        ' Only giFBodySide 0 and 1 do anything; for other values no argument is changed.
        Select Case giFBodySide
            Case 0   'SideBottom

                BodyMidPt = LocateMid1(SideTop, SideBottom)
                ' SideDartAngle2 is read before DartPt is shifted below, so it uses the dart point
                ' as the caller passed it.
                SideDartAngle2 = CalcAngle(SideBottom, DartPt, SideWaist)

                'Rotate right dart so side dart is symmetric
                LegLength = LINELENGTH(SideBottom, RDartPoint)
                ' RDartPoint is moved with SideDartAngle to give newdartpt, then LDartPoint is
                ' moved with -SideDartAngle, also into newdartpt.
                LinePt(RDartPoint, SideBottom, LegLength, SideDartAngle, newdartpt)

                'Rotate other point
                LegLength = LINELENGTH(newdartpt, LDartPoint)
                LinePt(LDartPoint, newdartpt, LegLength, -SideDartAngle, newdartpt)

                'The angle from bottom back of asym dart to side of origin dart point
                XOffset = Math.Abs(newdartpt.X - SideBottom.X)
                yOffset = Math.Abs(newdartpt.Y - SideBottom.Y)

                'move back of asym to line up with side dart
                DartPt.X = DartPt.X - XOffset
                DartPt.Y = DartPt.Y - yOffset
                LegLength = LINELENGTH(DartPt, SideBottom)
                ' 3.14159265358979 − SideDartAngle2 is π minus the measured angle, the
                ' supplementary angle in radians.
                LinePt(SideBottom, DartPt, LegLength, 3.14159265358979 - SideDartAngle2, TempDart)

                ' FindInt writes its result into BodyMidPt, replacing the plain midpoint before
                ' Locate uses it as DartPt's direction.
                FindInt(DartPt, BodyMidPt, SideBottom, TempDart, BodyMidPt)
                ' DartPt is ByRef, so this moves the caller's dart point UFDartLength toward
                ' BodyMidPt.
                Locate(DartPt, BodyMidPt, udtSetting.UFDartLength, DartPt)
                ' The arc middle points use fixed offsets (0.25/0.04 at the top, 0.25/0.12 at the
                ' bottom), so the bow doesn't scale with dart size.
                TopRotatedPt.X = SideTop.X + 0.25
                TopRotatedPt.Y = SideTop.Y + 0.04
                AddArcBP(DartPt, TopRotatedPt, SideTop)
                BotRotatedPt.X = DartPt.X - 0.25
                BotRotatedPt.Y = DartPt.Y - 0.12

                ' The lower leg ends at the moved newdartpt, not at SideBottom.
                AddArcBP(DartPt, BotRotatedPt, newdartpt)

            Case 1  'Armscye Bottom

                ' This case uses XOffset and yOffset exactly as the caller passes them; it never
                ' computes them, and it changes the caller's ArmscyeBottom.
                ArmscyeBottom.X = ArmscyeBottom.X - XOffset
                ArmscyeBottom.Y = ArmscyeBottom.Y - yOffset

                BodyMidPt = LocateMid1(ArmscyeTop, ArmscyeBottom)
                SideDartAngle2 = CalcAngle(ArmscyeBottom, DartPt, ArmDepth)
                LegLength = LINELENGTH(DartPt, ArmscyeBottom)
                LinePt(ArmscyeBottom, DartPt, LegLength, 3.14159265358979 - SideDartAngle2, TempDart)

                FindInt(DartPt, BodyMidPt, ArmscyeBottom, TempDart, BodyMidPt)
                Locate(DartPt, BodyMidPt, udtSetting.UFDartLength, DartPt)
                ' The offsets here run opposite to case 0: the top middle point shifts toward
                ' smaller X and Y, the bottom one toward larger.
                TopRotatedPt.X = ArmscyeTop.X - 0.25
                TopRotatedPt.Y = ArmscyeTop.Y - 0.05
                AddArcBP(ArmscyeTop, TopRotatedPt, DartPt)
                BotRotatedPt.X = DartPt.X + 0.25
                BotRotatedPt.Y = DartPt.Y + 0.02
                AddArcBP(ArmscyeBottom, BotRotatedPt, DartPt)

        End Select

    End Sub

    '**************************** DrawIntersectingFrontDarts *********************
    Friend Sub DrawIntersectingFrontDarts(ByRef SideTop As Point2d, ByRef SideBottom As Point2d, ByRef LSideWaist As Point2d, ByRef RSideWaist As Point2d, ByRef RDartPoint As Point2d, ByRef SideDartAngle As Double)

        Dim P2 As Point2d
        Dim SideDartAngle2 As Double
        Dim BodyMidPt As Point2d
        Dim MidPt As Point2d
        Dim CurvePt As Point2d
        Dim d1 As Double
        Dim d2 As Double
        Dim isline As Point2d
        Dim isline2 As Point2d


        Select Case giFBodySide
            Case 0  'SideBottom

                'Rotate right dart so side dart is symmetric
                LegLength = LINELENGTH(RDartPoint, SideBottom)
                ' SideBottom and LSideWaist are both moved with SideDartAngle and written back to
                ' the caller, and everything after this line uses the moved points.
                LinePt(RDartPoint, SideBottom, LegLength, SideDartAngle, SideBottom)
                LegLength = LINELENGTH(RDartPoint, LSideWaist)
                LinePt(RDartPoint, LSideWaist, LegLength, SideDartAngle, LSideWaist)

                SideDartAngle2 = CalcAngle(SideBottom, RDartPoint, LSideWaist)
                BodyMidPt = LocateMid1(SideTop, SideBottom)
                LegLength = LINELENGTH(RDartPoint, SideBottom)
                LinePt(SideBottom, RDartPoint, LegLength, 3.14159265358979 - SideDartAngle2, P2)
                FindInt(RDartPoint, BodyMidPt, SideBottom, P2, BodyMidPt)

                ' After this Locate, RDartPoint (ByRef) sits UFDartLength from its old position
                ' toward the FindInt result, and both legs below use this moved point.
                Locate(RDartPoint, BodyMidPt, udtSetting.UFDartLength, RDartPoint)
                MidPt = LocateMid1(SideBottom, RDartPoint)

                CurvePt.X = MidPt.X - 0.5
                CurvePt.Y = MidPt.Y
                ' The two markings start 1 unit from the leg midpoint, one toward each end, and
                ' are shifted 0.5 toward smaller X; d1 and d2 keep their distances to SideBottom
                ' and RDartPoint for the second leg.
                Locate(MidPt, RDartPoint, 1, isline)
                Locate(MidPt, SideBottom, 1, isline2)
                isline.X = isline.X - 0.5
                isline2.X = isline2.X - 0.5
                d2 = LINELENGTH(isline, RDartPoint)
                d1 = LINELENGTH(isline2, SideBottom)
                FilledRectangleMarking(isline)
                FilledRectangleMarking(isline2)
                AddArcBP(SideBottom, CurvePt, RDartPoint)

                ' This shifts the caller's SideTop 0.5 toward smaller X, because SideTop is ByRef.
                SideTop.X = SideTop.X - 0.5
                MidPt = LocateMid1(SideTop, RDartPoint)
                ' Using d1 and d2 again places the second leg's markings at the same distances
                ' from its ends as on the first leg, before both are lowered 0.25.
                Locate(SideTop, RDartPoint, d1, isline2)
                Locate(RDartPoint, SideTop, d2, isline)
                isline.Y = isline.Y - 0.25
                isline2.Y = isline2.Y - 0.25
                FilledRectangleMarking(isline)
                FilledRectangleMarking(isline2)
                AddLineBP(SideTop, isline2)
                AddLineBP(RDartPoint, isline)
                ' The midpoint drops 0.5 so the arc between the two markings bends instead of
                ' running straight.
                MidPt.Y = MidPt.Y - 0.5
                AddArcBP(isline2, MidPt, isline)

            Case 1  'Armscye Bottom

                ' The armscye-bottom case only moves RSideWaist and draws nothing.
                LegLength = LINELENGTH(RDartPoint, RSideWaist)
                LinePt(RDartPoint, RSideWaist, LegLength, SideDartAngle, RSideWaist)
        End Select

    End Sub

    '************************** CalcUpperFrontDarts ******************************
    Friend Sub CalcUpperFrontDarts(ByVal NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByVal DartPoint As Point2d, ByRef UarmMid As Point2d, ByRef LArmMid As Point2d, ByRef ArmDepth As Point2d, ByRef SideDartAngle As Double, ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d, ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)

        'calc extra end point dart

        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        ' Half the neck-to-shoulder length plus ShoulderDartPos; for example, a length of 5 with
        ' ShoulderDartPos 0.5 gives 3 from NeckPt toward ShoulderPt.
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
        Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

        LegLength = LINELENGTH(DartPoint, ArmscyeTop)
        ' ArmscyeBottom comes from ArmscyeTop, and ArmscyeTop itself is left as it is unless a
        ' case below overwrites it.
        LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
        LegLength = LINELENGTH(DartPoint, LArmMid)
        LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

        LegLength = LINELENGTH(DartPoint, ArmDepth)
        LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)

        ' For FDarts values other than 4, 6, 7 and 12, UarmMid and ShoulderPt keep their values
        ' and ShoulderLeft is not assigned.
        Select Case udtStyle.FDarts
            Case 4

                ' ArmscyeTop is set equal to ArmscyeBottom, so the two armscye points coincide.
                ArmscyeTop.X = ArmscyeBottom.X
                ArmscyeTop.Y = ArmscyeBottom.Y

                LegLength = LINELENGTH(DartPoint, UarmMid)
                LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

                LegLength = LINELENGTH(DartPoint, ShoulderPt)
                LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

                ' ShoulderRight was placed from the ShoulderPt the caller passed, before
                ' ShoulderPt was moved above, so ShoulderLeft comes from that point.
                LegLength = LINELENGTH(DartPoint, ShoulderRight)
                LinePt(DartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' These styles repeat case 4 except that ShoulderLeft is not computed.
            Case 6, 7, 12

                ArmscyeTop.X = ArmscyeBottom.X
                ArmscyeTop.Y = ArmscyeBottom.Y

                LegLength = LINELENGTH(DartPoint, UarmMid)
                LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

                LegLength = LINELENGTH(DartPoint, ShoulderPt)
                LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
        End Select

    End Sub

    '************************** CalcCowlUpperFrontDarts **************************
    Friend Sub CalcCowlUpperFrontDarts(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef DartPoint As Point2d, ByRef UarmMid As Point2d, ByRef LArmMid As Point2d, ByRef ArmDepth As Point2d, ByRef SideDartAngle As Double, ByRef ArmscyeTop As Point2d, ByRef ArmscyeBottom As Point2d)


        LegLength = LINELENGTH(DartPoint, ArmscyeTop)
        ' ArmscyeTop is moved first and ArmscyeBottom copies it, so both armscye points end up
        ' equal.
        LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeTop)
        ArmscyeBottom.X = ArmscyeTop.X
        ArmscyeBottom.Y = ArmscyeTop.Y
        LegLength = LINELENGTH(DartPoint, LArmMid)
        LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

        LegLength = LINELENGTH(DartPoint, ArmDepth)
        LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)

        LegLength = LINELENGTH(DartPoint, UarmMid)
        LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

        LegLength = LINELENGTH(DartPoint, ShoulderPt)
        LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

        ' Unlike CalcUpperFrontDarts, the cowl version also moves NeckPt. DartPoint is only read,
        ' so every point is moved from the same DartPoint.
        LegLength = LINELENGTH(DartPoint, NeckPt)
        LinePt(DartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)

    End Sub

    '*************************** CalcCowlBackDarts *******************************
    Friend Sub CalcCowlBackDarts(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef DartPoint As Point2d, ByRef UarmMid As Point2d, ByRef LArmMid As Point2d, ByRef ArmDepth As Point2d, ByRef ArmscyeTop As Point2d, ByVal dAngle As Double)

        LegLength = LINELENGTH(DartPoint, NeckPt)
        ' Every point here gets -dAngle, the opposite sign from the front cowl routine, and dAngle
        ' is ByVal so the caller's angle is not changed.
        LinePt(DartPoint, NeckPt, LegLength, -dAngle, NeckPt)

        'left shoulder to dart point
        LegLength = LINELENGTH(DartPoint, ShoulderPt)
        LinePt(DartPoint, ShoulderPt, LegLength, -dAngle, ShoulderPt)

        LegLength = LINELENGTH(DartPoint, UarmMid)
        LinePt(DartPoint, UarmMid, LegLength, -dAngle, UarmMid)

        LegLength = LINELENGTH(DartPoint, ArmscyeTop)
        LinePt(DartPoint, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)

        LegLength = LINELENGTH(DartPoint, LArmMid)
        LinePt(DartPoint, LArmMid, LegLength, -dAngle, LArmMid)

        LegLength = LINELENGTH(DartPoint, ArmDepth)
        LinePt(DartPoint, ArmDepth, LegLength, -dAngle, ArmDepth)

    End Sub

End Module
