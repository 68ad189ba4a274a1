' Drafts collar pattern pieces (jabot, square neck, sailor and sailor with inset) as CAD lines and
' arcs on layer 116, with the sailor inset also drawing an inset piece on layer 117 and a tie ring
' on layer 118. Each routine first sets the active layer and color, then derives points from body
' measurements and neck points computed elsewhere. It then draws outline segments, markings and
' text, and adds seam allowance when SeamAll is positive. Scratch points such as dpP0, dpP1 and P0
' to P5 are not declared here and are reassigned between steps, so each step rewrites both
' coordinates before use. Handles from gActiveCAD.Last are tagged with XData right after the
' entity they refer to is drawn.
Partial Module modCollars

    ''' <summary>
    ''' With gdFNeckLength 8 and CollarWidth 3, the left half runs as an arc from (0,-4) through
    ''' (-0.25,-4) to (-4,0), then a line to (-7,0), and a slanted edge from (-7,0) down to (0,-12);
    ''' the right half mirrors these X values.
    ''' </summary>
    Friend Sub JabotCollar()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        dpP0.X = 0
        dpP0.Y = -gdFNeckLength / 2
        dpP1.X = -0.25
        dpP1.Y = -gdFNeckLength / 2
        dpP2.X = -gdFNeckLength / 2
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -gdFNeckLength / 2
        dpP0.Y = 0
        dpP1.X = -(udtSetting.CollarWidth + gdFNeckLength / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -gdFNeckLength / 2
        dpP1.X = 0
        ' The center front runs from -L/2 down to -1.5L, so its length equals the neck length L.
        dpP1.Y = -(gdFNeckLength + gdFNeckLength / 2)
        DrawCF(dpP0, dpP1)

        dpP0.X = -(udtSetting.CollarWidth + gdFNeckLength / 2)
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(gdFNeckLength + gdFNeckLength / 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -gdFNeckLength / 2
        dpP1.X = 0.25
        dpP1.Y = -gdFNeckLength / 2
        dpP2.X = gdFNeckLength / 2
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = gdFNeckLength / 2
        dpP0.Y = 0
        dpP1.X = (udtSetting.CollarWidth + gdFNeckLength / 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = (udtSetting.CollarWidth + gdFNeckLength / 2)
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(gdFNeckLength + gdFNeckLength / 2)
        AddLineBP(dpP0, dpP1)

        ' Seams are added before the label text, so the text is not part of the outline passed to
        ' AddSeams.
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)
        dpP0.X = 0.5
        dpP0.Y = -(gdFNeckLength / 2) - 1
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
    End Sub

    Friend Sub SquareNeckCollar()
        Dim dRAngleIn, Amt As Double
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call GetExtensions(FExtension, BExtension)
        ' Amt is filled only for BodyType 0 and is not read later in this routine.
        If udtGlobal.BodyType = 0 Then BustCupAdjustment(Amt)

        Ff = udtMeas.Cf + 2.75
        Depth = (udtMeas.Cf / 3) * 2
        ' Algebraically Cb = Depth + 0.375 + udtMeas.Cb/2; with Cf 15 and Cb 16 this gives 10 +
        ' 0.375 + 8 = 18.375.
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625  'left shoulder
        Fb = Cb + 1 + udtSetting.BNeckDepth
        ' Depth and Cb cancel here: YOffset = 2.75 - (1 + BNeckDepth), so a BNeckDepth of 1 gives
        ' 0.75 whatever the measurements.
        YOffset = Ff - udtMeas.Cf - (Fb - Cb) 'proper length

        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        'Find the shoulder point proper length
        ShldNeckPt.X = gdpFNeckPt.X
        ' Ff - udtMeas.Cf is always 2.75, so the shoulder neck point sits 2.75 above CollarWidth.
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        'Locate first point really higher than the neck to find intersection
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' P0 and P1 define the vertical line X = 0, the center front, as the second line for the
        ' intersection.
        P0.X = 0 : P0.Y = 0 : P1.X = 0 : P1.Y = 1
        Call FindInt(dpP0, gdpFNeckPt, P0, P1, CfNeckPt) 'Locate new center front point
        LegLength = LINELENGTH(CfNeckPt, dpP0)
        'Locate second point really higher than the neck to find intersection - Extend line past CD then FindInt
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        Locate(ShldNeckPt, dpP1, gdFNeckLength, CfNeckPt)
        ' The X set here overrides the X produced by Locate, placing the point one unit right of
        ' ShldNeckPt.
        CfNeckPt.X = ShldNeckPt.X + 1
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        ' Points 2 units left of the front neck point give a horizontal reference for the front
        ' shoulder angle and the 0.25 conversion.
        dRAngleIn = INCHtoRAD(gdpFNeckPt, dpP0, 0.25)

        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        '********************************************************************************
        'Store shoulder angle. Make relative to the negative x-axis. 0628
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dRAngleIn

        'constant placket width collar
        dpP0.X = gdpFNeckPt.X
        dpP0.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        AddLineBP(dpP0, CfNeckPt)
        gActiveCAD.Last(glEHandle0)
        ' The handle must be read immediately after AddLineBP, or the XData would be attached to a
        ' later entity.
        Call SetNumCopiesXData(glEHandle0, 3)
        LocatePtArc(dpP0, dpP1, dpP2, 0.25, P0)

        LinePt(P0, dpP0, 0.25, -gdRAngle, P3)
        Locate(P0, P3, udtSetting.CollarWidth, P3)

        dpP0.X = gdpFNeckPt.X
        dpP0.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        Call FilledRectangleMarking(dpP0)
        'connect protractor outer point to cf neck point
        dpP0.X = gdpFNeckPt.X
        dpP0.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)
        Locate(CfNeckPt, dpP0, udtSetting.CollarWidth, P0)
        LinePt(CfNeckPt, P0, udtSetting.CollarWidth, gdRAngle, CfStylePt)
        AddLineBP(CfNeckPt, CfStylePt)

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        ' Every back point is taken from a point left of ShldNeckPt by BackNeck and rotated by
        ' dAngle about ShldNeckPt, keeping its distance.
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        'use protractor for back neck
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        ' The extra 0.5 in X gives a third point between CbNeckPt and ShldNeckPt, which serves as
        ' the middle point of the back neck arc.
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        'connect protractor point to top CBNeck point
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)
        LocatePtArc((CbNeckPt), dpP1, ShldNeckPt, 0.25, P0)
        LocatePtArc((ShldNeckPt), dpP1, CbNeckPt, 0.25, P0)

        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)
        P2.X = P0.X
        ' P2, 0.25 above P0, is the middle point of the outer arc from P0 to CbStylePt.
        P2.Y = P0.Y + 0.25

        dpP1.X = gdpFNeckPt.X - BackNeck
        ' Using Y = YOffset without CollarWidth puts CbStylePt one collar width below CbNeckPt
        ' before rotation.
        dpP1.Y = (0) + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)
        AddArcBP(P0, P2, CbStylePt)
        AddLineBP(P0, CfStylePt)

        'grainline
        Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Locate(CbStylePt, CbNeckPt, 0.5, P5)

        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, -gdRAngle, P5)
        Locate(P4, P5, 0.25, P4)
        Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        dpP0.X = P0.X + 1.5
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Unlike the jabot, seams are added after the text and with True as the third argument.
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub

    Friend Sub SailorCollar()
        Dim dRAngleIn As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call GetExtensions(FExtension, BExtension)

        Ff = udtMeas.Cf + 2.75
        Depth = (udtMeas.Cf / 3) * 2
        ' Same draft values as SquareNeckCollar, so YOffset again reduces to 1.75 - BNeckDepth.
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625  'left shoulder
        Fb = Cb + 1 + udtSetting.BNeckDepth
        YOffset = Ff - udtMeas.Cf - (Fb - Cb) 'proper length

        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)


        dpP1.X = 0

        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        ' CfNeckPt is placed gdFNeckLength from ShldNeckPt toward (0, CollarWidth - FNeckDepth),
        ' making the neck edge one neck length long.
        Locate(ShldNeckPt, dpP1, gdFNeckLength, CfNeckPt)
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dRAngleIn = INCHtoRAD(gdpFNeckPt, dpP0, 0.25)

        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        '********************************************************************************
        'Store shoulder angle. Make relative to the negative x-axis. 0628
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + dRAngleIn


        'constant placket width collar
        AddLineBP(ShldNeckPt, CfNeckPt)
        Call FilledRectangleMarking(ShldNeckPt)

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        'connect protractor point to top CBNeck point
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)

        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = (0) + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        ' CbStylePt is pulled back so the center back edge is exactly CollarWidth long.
        Locate(CbNeckPt, CbStylePt, udtSetting.CollarWidth, CbStylePt)

        Call DrawCB(CbNeckPt, CbStylePt)
        gActiveCAD.Last(glEHandle0)
        ' DrawCB must be the last entity drawn here so that the mirror-line XData lands on the
        ' center back line.
        Call SetMirrorLineXData(glEHandle0)

        'constant placket width collar
        Locate(CbStylePt, CbNeckPt, udtMeas.BWidth / 2 - 1, P0)
        LinePt(CbStylePt, P0, udtMeas.BWidth / 2 - 1, -gdRAngle, P0)
        AddLineBP(CbStylePt, P0)
        gActiveCAD.Last(glEHandle0)
        Call SetNumCopiesXData(glEHandle0, 1)
        Locate(P0, CbStylePt, 0.25, P1)
        LinePt(P0, P1, 0.25, -gdRAngle, P1)
        ' The outer edge arcs from that corner to CfNeckPt through a point 0.25 in, closing the
        ' piece.
        AddArcBP(P0, P1, CfNeckPt)
        'constant placket width collar
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.UClosure
                ' UClosure values 4, 6 and any others skip the center back notches but still get
                ' seam allowance below.
                Case 0, 1, 2, 3, 5, 7, 8
                    Locate(CbNeckPt, CbStylePt, -udtSetting.SeamAll, P4)
                    Locate(CbStylePt, CbNeckPt, -udtSetting.SeamAll, P5)
                    DrawMarkings(CbNeckPt, P4)
                    DrawMarkings(CbStylePt, P5)
            End Select
            AddSeams(116, colUCollar, True) 'call function to add seam allowance
        End If

        dpP0.X = CbStylePt.X + 10
        dpP0.Y = CbStylePt.Y
        ' The second point pair is CbStylePt and a point 10 to its right at the same Y, a
        ' horizontal target for the piece.
        AlignPieces(116, CbStylePt, P0, CbStylePt, dpP0)
        dpP0.X = CbStylePt.X + 3
        dpP0.Y = CbStylePt.Y + 3
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        dpP0.X = CbStylePt.X + 0.125
        dpP0.Y = CbStylePt.Y + 2
        ' The fold label sits 0.125 right of and 2 above CbStylePt, beside the center back drawn
        ' as a mirror line.
        DrawPlaceOnFoldText(dpP0)
    End Sub

    Friend Sub SailorInsetCollar()
        Dim TempPoint As Point2d

        Call GetExtensions(FExtension, BExtension)

        Ff = udtMeas.Cf + 2.75
        Depth = (udtMeas.Cf / 3) * 2
        Cb = Depth + 1 - (udtMeas.Cb / 2) + udtMeas.Cb - 0.625  'left shoulder
        Fb = Cb + 1 + udtSetting.BNeckDepth

        'Find the shoulder point proper length
        ShldNeckPt.X = gdpFNeckPt.X
        ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        ' Here the distance passed is udtMeas.Cf rather than the neck length, and X is then forced
        ' to the center front line X = 0.
        Locate(ShldNeckPt, dpP1, udtMeas.Cf, CfNeckPt)
        CfNeckPt.X = 0

        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        ' OverlapAngle is stored outside this routine, unlike the local dRAngleIn used by the
        ' other collars.
        OverlapAngle = INCHtoRAD(gdpFNeckPt, dpP0, 0.25)

        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X
        dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)
        '********************************************************************************
        'Store shoulder angle. Make relative to the negative x-axis. 0628
        dAngle = DEG2RAD(180) + Math.Abs(FAngle) + Math.Abs(BAngle) + OverlapAngle

        YOffset = Ff - udtMeas.Cf - (Fb - Cb) 'proper length
        BackNeck = gdBodyWidth - Math.Abs(gdpBNeckPt.X)

        ' Layer and color are set only here, after the calculations and before the first entity is
        ' drawn.
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        AddLineBP(ShldNeckPt, CfNeckPt)

        Call Locate(ShldNeckPt, CfNeckPt, gdFNeckLength, dpP0)
        ' The circle marks the point one neck length along the front neck edge from ShldNeckPt.
        Call FilledCircleMarking(dpP0)

        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP0)
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        'use protractor for back neck
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5
        dpP1.Y = udtSetting.CollarWidth + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        'connect protractor point to top CBNeck point
        AddArcBP(CbNeckPt, dpP1, ShldNeckPt)
        Call FilledRectangleMarking(ShldNeckPt)
        dpP1.X = gdpFNeckPt.X - BackNeck
        dpP1.Y = (0) + (YOffset)
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        ' The center back is made 12 long, regardless of CollarWidth.
        Locate(CbNeckPt, CbStylePt, 12, CbStylePt)
        ' BClosure 0 treats the center back as a fold with a mirror line and a tiny circle; 1 to 3
        ' draw a plain edge; any other value draws no center back edge.
        Select Case udtStyle.BClosure
            Case 0
                Call DrawCB(CbNeckPt, CbStylePt)
                gActiveCAD.Last(glEHandle0)
                Call SetMirrorLineXData(glEHandle0)
                Call TinyCircleMarking(CbStylePt)
                gActiveCAD.Last(glEHandle0)
                Call SetNumCopiesXData(glEHandle0, 1)
            Case 1, 2, 3
                AddLineBP(CbNeckPt, CbStylePt)
                gActiveCAD.Last(glEHandle0)
                Call SetNumCopiesXData(glEHandle0, 3)
        End Select
        Locate(CbStylePt, CbNeckPt, udtMeas.BWidth / 2, P0)
        ' TempPoint is the lower back corner, BWidth/2 from CbStylePt, and is later used as the
        ' alignment point.
        LinePt(CbStylePt, P0, udtMeas.BWidth / 2, -gdRAngle, TempPoint)
        AddLineBP(CbStylePt, TempPoint)
        Locate(TempPoint, CbStylePt, 8, P1)
        LinePt(TempPoint, P1, 8, -gdRAngle, P1)
        Locate(P1, TempPoint, 3, P4)
        AddLineBP(TempPoint, P4)
        ' A negative distance extends the front neck edge 1 beyond CfNeckPt to give P3.
        Locate(CfNeckPt, ShldNeckPt, -1, P3)
        AddLineBP(CfNeckPt, P3)


        Locate(P3, CfNeckPt, 2, P2)
        LinePt(P3, P2, 2, gdRAngle, P2)

        P0 = LocateMid1(P3, P2)

        ' P5, offset 5 from the midpoint of P3 and P2, is the shared end of the two front tie
        ' arcs.
        LinePt(P0, P3, 1, -gdRAngle, P5)

        Locate(P0, P5, 5, P5)

        Locate(P3, CfNeckPt, -0.25, P0)

        AddArcBP(P3, P0, P5)


        ' P3 is taken from P1 toward P2 before P2 is shifted 0.5 left, so the shift affects only
        ' the line end and the next arc.
        Locate(P1, P2, 3, P3)
        P2.X = P2.X - 0.5
        AddLineBP(P3, P2)

        Locate(P2, P3, -0.25, P0)

        AddArcBP(P2, P0, P5)

        P1.X = P1.X + 0.25
        AddLineBP(P4, P3)

        'constant placket width collar
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.UClosure
                Case 0, 5 '5/8" seam allowance
                    Locate(CbNeckPt, CbStylePt, -udtSetting.SeamAll, P4)
                    Locate(CbStylePt, CbNeckPt, -udtSetting.SeamAll, P5)
                    DrawMarkings(CbNeckPt, P4)
                    DrawMarkings(CbStylePt, P5)
            End Select
            AddSeams(116, colUCollar, True) 'call function to add seam allowance
        End If

        dpP0.X = CbStylePt.X + 10
        dpP0.Y = CbStylePt.Y
        AlignPieces(116, CbStylePt, TempPoint, CbStylePt, dpP0)
        dpP0.X = CbStylePt.X + 3
        dpP0.Y = CbStylePt.Y + 3
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
        dpP0.X = CbStylePt.X + 0.125
        dpP0.Y = CbStylePt.Y + 2
        DrawPlaceOnFoldText(dpP0)
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)
        Call Locate(ShldNeckPt, CfNeckPt, udtSetting.FNeckDepth, P0)
        dpP0.X = P0.X - udtSetting.SeamAll
        dpP0.Y = P0.Y
        ' P0.X + Abs(2 * P0.X) mirrors a negative X across zero: with P0.X = -3 it gives 3;
        ' SeamAll widens both ends of the fold line.
        dpP1.X = (P0.X + Math.Abs(P0.X * 2)) + udtSetting.SeamAll
        dpP1.Y = P0.Y
        Call DrawCB(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetMirrorLineXData(glEHandle0)
        ' The two lines from P0 and its mirror to CfNeckPt form the triangle of the inset below
        ' the fold line.
        AddLineBP(P0, CfNeckPt)
        dpP1.X = (P0.X + Math.Abs(P0.X * 2))
        dpP1.Y = P0.Y
        AddLineBP(dpP1, CfNeckPt)

        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, False)
        dpP0.X = P0.X + 0.5
        dpP0.Y = P0.Y - 0.5
        gsPieceName = "Sailor Collar Inset"
        DrawText(dpP0, 117)
        dpP0.X = 8
        dpP0.Y = 30
        ' The inset piece is moved to (8, 30) and the tie ring to (14, 30), so they do not
        ' overlap.
        SeparatePieces(117, dpP0)

        'Make Tie Ring
        gActiveCAD.SetLayer(-1, 118)
        gActiveCAD.SetColor(-1, colCollarPlacket)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 4.5
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        ' Only the first edge of the 4.5 by 4.5 square carries the do-not-copy XData; the other
        ' three edges are untagged.
        Call SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = 4.5
        dpP1.X = 4.5
        dpP1.Y = 4.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 4.5
        dpP0.Y = 4.5
        dpP1.X = 4.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 4.5
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 1
        dpP0.Y = 2
        gsPieceName = "Sailor Tie Ring"
        DrawText(dpP0, 118)

        If udtSetting.SeamAll > 0 Then AddSeams(118, colCollarPlacket, True)

        dpP0.X = 14
        dpP0.Y = 30
        SeparatePieces(118, dpP0)

    End Sub

End Module
