''' <summary>
''' Draws a jacket lining's front and back necklines and centre lines, with their facing lines, on
''' the active CAD drawing. Both entry routines compute the extensions and the neck and shoulder
''' points before drawing. They then subtract the configured centre-front and centre-back extensions
''' from the finished lengths before passing them to the front and back helpers. The back neckline
''' shape comes from udtStyle.BNeckline, with darts chosen by udtStyle.BDarts, and the centre back
''' adds a pleat or kick-pleat line and the hem. The module-level points dpP0–dpP2 are scratch
''' values that each step overwrites, and each drawing routine sets its own layer and colour on
''' entry and restores layer 129 with colFacingFront on exit.
''' </summary>
Friend Module modJacketLiningNecklines
    ''' <summary>
    ''' Scratch point shared by every routine here; its value only lasts until the next assignment,
    ''' so it must not be read across calls.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Int1, P2 and P3 are intersection and arc-offset points for the seam allowance in the keyhole
    ''' and poet necklines. BNeckPt is a working copy of gdpBNeckPt that the back neckline code
    ''' keeps.
    ''' </summary>
    Private Int1, BNeckPt, P2, P3 As Point2d
    ''' <summary>
    ''' Module-wide values. GetExtensions fills FExtension and BExtension, and
    ''' DrawLiningBackNeckline later zeroes BExtension. LegLength holds the first arc or line length
    ''' so it can be added into gdBNeckLength.
    ''' </summary>
    Private FExtension, BExtension, LegLength, dAngle As Double

    ''' <summary>
    ''' Dart version. BustAdj feeds CalcNeckShoulderPoints and the front neckline, and SideDartAngle
    ''' feeds both front helpers. The front is drawn before the back, on layer 129.
    ''' </summary>
    Friend Sub LiningNecklines(ByVal SideDartAngle As Double, ByVal FinLength As Double,
                      ByVal BackFinLength As Double, ByVal BustAdj As Double, ByVal HemAllowance As Double)
        ' Runs before CalcNeckline here, so FExtension is ready when DrawCenterFront receives it.
        Call GetExtensions(FExtension, BExtension)

        CalcNeckline()
        CalcNeckShoulderPoints(BustAdj)
        ' The front neckline is drawn for every style except FNeckline value 29. The centre front
        ' is still drawn in all cases.
        If udtStyle.FNeckline <> 29 Then Call DrawFrontNeckline(BustAdj, SideDartAngle, FinLength - udtSetting.CfExtension, 129, colFacingFront)

        Call DrawCenterFront(SideDartAngle, FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 129, colFacingFront)  'Draw Center Front

        ' The back finished length is reduced by CbExtension once, and the same value goes to both
        ' back routines so the neckline clamp and the hem agree.
        Call DrawLiningBackNeckline(udtMeas.Cb, BackFinLength - udtSetting.CbExtension)

        Call DrawLiningCenterBack(BackFinLength - udtSetting.CbExtension)
    End Sub
    ''' <summary>
    ''' Same sequence as LiningNecklines, but 0 is passed for bust adjustment and side dart angle,
    ''' so the front is drafted without a dart.
    ''' </summary>
    Friend Sub LiningNoDartNecklines(ByVal FinLength As Double, ByVal BackFinLength As Double,
                                     ByVal HemAllowance As Double)
        CalcNeckline()
        CalcNeckShoulderPoints(0.0)

        Call modNecklineCalculations.GetExtensions(FExtension, BExtension)

        If (udtStyle.FNeckline <> 29) Then Call DrawFrontNeckline(0, 0, FinLength - udtSetting.CfExtension, 129, colFacingFront)

        Call DrawCenterFront(0, FinLength - udtSetting.CfExtension, FExtension, HemAllowance, 129, colFacingFront)  'Draw Center Front

        Call DrawLiningBackNeckline(udtMeas.Cb, BackFinLength - udtSetting.CbExtension)

        Call DrawLiningCenterBack(BackFinLength - udtSetting.CbExtension)
    End Sub
    ''' <summary>
    ''' Draws the centre back on two layers. On layer 178 it draws the facing part around the neck
    ''' point. On layer 139 it draws either a single kick-pleat line, or the full pleat extension
    ''' with its outer edge, hem and hem seam allowance.
    ''' </summary>
    Friend Sub DrawLiningCenterBack(ByVal BackFinLength As Double)
        Dim IntLineTop As Point2d
        Dim dOffset As Double
        Dim dPleat As Double

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        Dim NeckPt As Point2d
        ' Every centre-back X in this routine is NeckPt.X, so the centre back is a vertical line.
        GetCbNeckPoint(NeckPt)

        dOffset = udtSetting.SeamAll
        dPleat = udtSetting.PleatWidth

        ' The facing CB line runs from SeamAll above the neck point to FacingWidth+SeamAll below
        ' it. For example, NeckPt.Y=20, SeamAll=0.5 and FacingWidth=3 give a line from Y 20.5 down
        ' to 16.5.
        dpP0.X = NeckPt.X
        dpP0.Y = NeckPt.Y + udtSetting.SeamAll
        dpP1.X = NeckPt.X
        dpP1.Y = NeckPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        ' With a kick pleat, only the plain centre-back line from the hem Y (BackFinLength) to the
        ' bottom of the facing is drawn. The pleat block and hem below are skipped.
        If udtStyle.BKickPleat Then
            dpP0.X = NeckPt.X
            dpP0.Y = BackFinLength
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y - udtSetting.FacingWidth
            AddLineBP(dpP0, dpP1)
        Else
            dpP0.X = NeckPt.X
            dpP0.Y = BackFinLength
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y - udtSetting.FacingWidth
            DrawCB(dpP0, dpP1)

            ' The pleat's outer edge sits PleatWidth beyond the body width on the negative X side.
            ' For example, gdBodyWidth=10 and PleatWidth=1.5 give X=-11.5.
            IntLineTop.X = -(gdBodyWidth + dPleat)
            IntLineTop.Y = NeckPt.Y - udtSetting.FacingWidth

            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y - udtSetting.FacingWidth
            dpP1.X = -(gdBodyWidth + dPleat)
            dpP1.Y = NeckPt.Y - udtSetting.FacingWidth
            ' Horizontal line across the bottom of the facing, from centre back out to the pleat
            ' edge.
            AddLineBP(dpP0, dpP1)

            dpP1.X = IntLineTop.X
            dpP1.Y = BackFinLength
            ' The fold or placement markings run down the pleat edge from the facing bottom to the
            ' hem Y. The solid edge line is drawn over the same span next.
            DrawMarkings(IntLineTop, dpP1)

            dpP0.X = -(gdBodyWidth + dPleat)
            dpP0.Y = NeckPt.Y - udtSetting.FacingWidth
            dpP1.X = -(gdBodyWidth + dPleat)
            dpP1.Y = BackFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = NeckPt.X
            dpP0.Y = BackFinLength
            dpP1.X = -(gdBodyWidth + dPleat)
            dpP1.Y = BackFinLength
            ' An exact "None" hem treatment gets the styled hemline; any other text gets a plain
            ' line between the same two points.
            If udtStyleText.HemlineTreatment = "None" Then
                Call DrawHemline(dpP0, dpP1)
            Else
                AddLineBP(dpP0, dpP1)
            End If
            ' Seam-allowance ticks are drawn only when SeamAll is positive, so zero or negative
            ' values leave the hem bare.
            If udtSetting.SeamAll > 0 Then
                ' For hem shape 2, only a short tick of length SeamAll is drawn at centre back, up
                ' from the hem.
                If udtStyle.HemShape = 2 Then
                    dpP0.X = NeckPt.X
                    dpP0.Y = BackFinLength
                    dpP1.X = NeckPt.X
                    dpP1.Y = BackFinLength - udtSetting.SeamAll
                    Call DrawHemlineSeam(dpP0, dpP1)
                Else
                    ' For "None" or "Godet", the allowance is drawn at the outer corner, pushed a
                    ' further SeamAll past the pleat edge.
                    If udtStyleText.HemlineTreatment = "None" Or udtStyleText.HemlineTreatment = "Godet" Then
                        dpP0.X = -(gdBodyWidth + dPleat + udtSetting.SeamAll)
                        dpP0.Y = BackFinLength
                        dpP1.X = -(gdBodyWidth + dPleat + udtSetting.SeamAll)
                        ' dOffset equals SeamAll, so this end and the horizontal line below both
                        ' sit at BackFinLength − SeamAll.
                        dpP1.Y = BackFinLength - dOffset
                        Call DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = NeckPt.X
                        dpP0.Y = BackFinLength - dOffset
                        dpP1.X = -(gdBodyWidth + dPleat + udtSetting.SeamAll)
                        dpP1.Y = BackFinLength - dOffset
                        Call DrawHemlineSeam(dpP0, dpP1)
                    Else
                        dpP0.X = NeckPt.X
                        dpP0.Y = BackFinLength
                        dpP1.X = NeckPt.X
                        dpP1.Y = BackFinLength - udtSetting.SeamAll
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            End If
        End If
        ' Restores the front facing layer and colour that the callers draw on.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub
    ''' <summary>
    ''' Draws the back lining neckline from the centre back at height Cb to the neck point. The
    ''' shape is chosen by udtStyle.BNeckline. Dart routines may move the neck point first, and some
    ''' shapes set gdBNeckLength.
    ''' </summary>
    Friend Sub DrawLiningBackNeckline(ByVal Cb As Double, ByVal BackFinLength As Double)
        Dim Dt3, LineLength As Double
        Dim pPt As Point2d = Nothing, IntLineBot As Point2d = Nothing

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' BNeckPt starts as a copy of the global back neck point. Only the one-dart case writes a
        ' changed value back.
        BNeckPt.X = gdpBNeckPt.X 'Assign existing Back Neckline to temporary variable
        BNeckPt.Y = gdpBNeckPt.Y
        Dt3 = udtSetting.BTorsoDartPosition
        ' Zeroing BExtension here means every −(gdBodyWidth + BExtension) below falls exactly on
        ' −gdBodyWidth, whatever GetExtensions returned.
        BExtension = 0
        Dim Bofs = gdpBShldPt.Y - (gdpBShldPt.Y - gdpBArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        Select Case udtStyle.BDarts    ' Draw Back Neckline Darts
            Case 2 '1 Dart
                ' The dart lies Dt3 (BTorsoDartPosition) in from the body width, at Y 0.
                ' CalcBackNecklineDarts may move BNeckPt.
                dpP0.X = -(gdBodyWidth - Dt3)
                dpP0.Y = 0
                Call CalcBackNecklineDarts(dpP0, Cb, BNeckPt)
                ' Copying the result back makes later reads of gdpBNeckPt (neckline B and Z, and
                ' the keyhole and poet seam offsets) use the dart-adjusted point.
                gdpBNeckPt.X = BNeckPt.X    'Assign back neckline point to original variable
                gdpBNeckPt.Y = BNeckPt.Y
            Case 4  'Modified Size 4 Torso
                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = 0
                Call CalcBackCenterDarts(Cb, BNeckPt)
            Case Else
                BNeckPt.X = gdpBNeckPt.X
                BNeckPt.Y = gdpBNeckPt.Y
        End Select

        ' Each case starts at the centre back (−gdBodyWidth, Cb) and ends at BNeckPt or a dart
        ' point. Style values not listed draw nothing.
        Select Case udtStyle.BNeckline
            Case 1                                   'Neckline A  - Boat Neck
                ' Boat neck: Cb is lowered by BNeckDepth with no clamp against BackFinLength,
                ' unlike the B, C, Z, J-band and 14 cases.
                Cb = Cb - udtSetting.BNeckDepth
                Select Case udtStyle.BDarts
                    Case 2  'Draw shoulder darts
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = Cb

                        ' The left half runs from centre back, through a point 0.5 inward, to the
                        ' left dart point. Its length is kept in LegLength for the total.
                        AddArcBP(dpP0, dpP1, gdpLeftBackDt)
                        LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)

                        ' The middle point of the right arc sits 0.25 along toward the neck point
                        ' and 0.1 lower in Y, which keeps it off the straight chord.
                        Call Locate(gdpRightBackDt, BNeckPt, 0.25, pPt)
                        pPt.Y = pPt.Y - 0.1
                        AddArcBP(gdpRightBackDt, pPt, BNeckPt)

                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)  'Draw left neckline dart leg
                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)  'Draw right neckline dart leg

                        TrueBackShoulderDart()
                        ' The recorded neck length is the two arc lengths added together. The
                        ' width between the dart legs is not counted.
                        gdBNeckLength = LENGTHOFARC(gdpRightBackDt, pPt, BNeckPt) + LegLength
                    Case Else
                        ' Without a one-dart setup, a straight line goes out to the offset neck
                        ' width and height, then a short arc reaches BNeckPt. gdBNeckLength is not
                        ' updated on this path.
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + udtSetting.BNeckHeight
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP0.Y = Cb + udtSetting.BNeckHeight
                        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + udtSetting.BNeckHeight
                        AddArcBP(dpP0, dpP1, BNeckPt)
                End Select
            Case 11  ' Neckline K  - Gillette
                ' The start point is taken on the line from the back shoulder point toward
                ' BNeckPt, at half the shoulder length plus 1.5.
                Call Locate(gdpBShldPt, BNeckPt, (udtMeas.ShLth / 2) + 1.5, pPt)
                dAngle = INCHtoRAD(gdpBShldPt, pPt, 1)
                LegLength = modCalc.LINELENGTH(gdpBShldPt, pPt)
                ' LinePt recomputes pPt from the shoulder point using the same distance and the
                ' negated INCHtoRAD angle.
                Call LinePt(gdpBShldPt, pPt, LegLength, -dAngle, pPt)
                Call Locate(BNeckPt, pPt, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                ' Two arcs follow: neck point to pPt, then pPt through a point 0.5 in from centre
                ' back to the centre back. Cb is used without any depth change.
                AddArcBP(BNeckPt, dpP1, pPt)
                dpP1.X = -(gdBodyWidth - 0.5)
                dpP1.Y = Cb
                dpP2.X = -gdBodyWidth
                dpP2.Y = Cb
                AddArcBP(pPt, dpP1, dpP2)
            ' Same construction as style 11 (K).
            Case 10 ' Neckline J
                Call Locate(gdpBShldPt, BNeckPt, (udtMeas.ShLth / 2) + 1.5, pPt)
                dAngle = INCHtoRAD(gdpBShldPt, pPt, 1)
                LegLength = modCalc.LINELENGTH(gdpBShldPt, pPt)
                Call LinePt(gdpBShldPt, pPt, LegLength, -dAngle, pPt)
                Call Locate(BNeckPt, pPt, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                AddArcBP(BNeckPt, dpP1, pPt)
                dpP1.X = -(gdBodyWidth - 0.5)
                dpP1.Y = Cb
                dpP2.X = -gdBodyWidth
                dpP2.Y = Cb
                AddArcBP(pPt, dpP1, dpP2)
            Case 7
                ' LineLength is the lower end of the centre-back band. With Cb=16 and
                ' BackFinLength=10, a depth of 2 gives 16−3=13 (the minimum drop is 3), and a
                ' depth of 5 gives 11. If the lowered point would fall below BackFinLength, the
                ' band stops 1 above it instead.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    LineLength = BackFinLength + 1
                ElseIf udtSetting.BNeckDepth < 3 Then
                    LineLength = Cb - 3
                Else
                    LineLength = Cb - udtSetting.BNeckDepth
                End If
                Select Case udtStyle.BDarts
                    Case 0, 1, 3
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP1.Y = Cb
                        AddLineBP(dpP0, dpP1)
                        LegLength = modCalc.LINELENGTH(dpP0, dpP1)

                        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
                        dpP1.Y = Cb

                        AddArcBP(dpP0, dpP1, BNeckPt)
                        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt) + LegLength
                    Case 2
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = Cb

                        AddArcBP(dpP0, dpP1, gdpLeftBackDt)
                        LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)

                        Call Locate(gdpRightBackDt, BNeckPt, 0.25, pPt)
                        pPt.Y = pPt.Y - 0.1
                        AddArcBP(gdpRightBackDt, pPt, BNeckPt)

                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)  'Draw left neckline dart leg
                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)  'Draw right neckline dart leg

                        TrueBackShoulderDart()
                        gdBNeckLength = LENGTHOFARC(gdpRightBackDt, pPt, BNeckPt) + LegLength
                End Select
                ' The vertical centre-back segment covers the ButtonWidth+1 drop from Cb. The band
                ' point is then built below it.
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -gdBodyWidth
                dpP1.Y = Cb - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)
                ' BndHt is half the gap between the segment's bottom and LineLength. With Cb=16,
                ' ButtonWidth=1 and LineLength=11, this gives (14−11)/2=1.5. Both band lines then
                ' meet at Y 12.5+BNeckHeight, forming a point.
                Dim BndHt As Double = (Cb - (udtSetting.ButtonWidth + 1) - LineLength) / 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb - (udtSetting.ButtonWidth + 1)
                dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - 0.25)) + udtSetting.BNeckWidth
                dpP1.Y = LineLength + BndHt + udtSetting.BNeckHeight
                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = LineLength
                dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition - 0.25)) + udtSetting.BNeckWidth
                dpP1.Y = LineLength + BndHt + udtSetting.BNeckHeight
                AddLineBP(dpP0, dpP1)
            Case 14
                ' Same LineLength rule as style 7. Here the band is one arc instead of two lines,
                ' and gdBNeckLength is not updated.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    LineLength = BackFinLength + 1
                ElseIf udtSetting.BNeckDepth < 3 Then
                    LineLength = Cb - 3
                Else
                    LineLength = Cb - udtSetting.BNeckDepth
                End If
                Select Case udtStyle.BDarts
                    Case 0, 1, 3
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + udtSetting.BNeckHeight
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                        dpP0.Y = Cb + udtSetting.BNeckHeight
                        dpP1.X = -(gdBodyWidth - 0.75) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + udtSetting.BNeckHeight
                        AddArcBP(dpP0, dpP1, BNeckPt)

                    Case 2

                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = Cb

                        AddArcBP(dpP0, dpP1, gdpLeftBackDt)

                        Call Locate(gdpRightBackDt, BNeckPt, 0.25, pPt)
                        pPt.Y = pPt.Y - 0.1
                        AddArcBP(gdpRightBackDt, pPt, BNeckPt)

                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)  'Draw left neckline dart leg
                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)  'Draw right neckline dart leg
                        TrueBackShoulderDart()
                End Select
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = Cb - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb - (udtSetting.ButtonWidth + 1)
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = LineLength + 0.25 + udtSetting.BNeckHeight
                dpP2.X = -gdBodyWidth
                dpP2.Y = LineLength
                ' The arc runs from the bottom of the button segment, out through the neck-width
                ' point 0.25 above LineLength, and back to the centre back at LineLength.
                AddArcBP(dpP0, dpP1, dpP2)
            Case 2                                   'Neckline B
                ' Cb is lowered by BNeckDepth but kept at least 1 above BackFinLength. For
                ' example, Cb=16, depth 4 and BackFinLength=14 give 15 instead of 12.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1
                Else
                    Cb = Cb - udtSetting.BNeckDepth
                End If
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = Cb
                ' This corner is offset from the (possibly dart-adjusted) global neck point by
                ' fixed amounts, shifted by BNeckWidth and BNeckHeight. A straight line then joins
                ' it to BNeckPt.
                dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
                dpP2.Y = Cb + 1.8125 + udtSetting.BNeckHeight
                AddArcBP(dpP0, dpP1, dpP2)

                dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
                dpP0.Y = Cb + 1.8125 + udtSetting.BNeckHeight
                AddLineBP(dpP0, BNeckPt)

            Case 3                                   ' Neckline C - Keyhole
                ' Keyhole uses the same clamped lowering as neckline B.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1
                Else
                    Cb = Cb - udtSetting.BNeckDepth
                End If
                Select Case udtStyle.UClosure
                    ' For these closure values, the centre-back line is drawn as markings. The
                    ' seam allowance is then built from points offset SeamAll from each end and
                    ' turned by gdRAngle.
                    Case 0, 1, 2, 3, 5, 7, 13    'Draw centerback markings
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = Cb
                        DrawCF(dpP0, BNeckPt)

                        If udtSetting.SeamAll > 0 Then
                            Call Locate(dpP0, gdpBNeckPt, udtSetting.SeamAll, pPt)
                            Call LinePt(dpP0, pPt, udtSetting.SeamAll, gdRAngle, pPt)

                            Call Locate(gdpBNeckPt, dpP0, udtSetting.SeamAll, IntLineBot)
                            Call LinePt(gdpBNeckPt, IntLineBot, udtSetting.SeamAll, -gdRAngle, IntLineBot)

                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            dpP1.X = -(gdBodyWidth + BExtension)
                            dpP1.Y = 0
                            ' The seam line is intersected with the centre-back vertical, which
                            ' runs from Cb to Y 0, to give Int1.
                            FindInt(pPt, IntLineBot, dpP0, dpP1, Int1)

                            DrawCB(IntLineBot, Int1)

                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            DrawCB(dpP0, Int1)

                            ' A negative distance moves pPt back past IntLineBot. The last two CB
                            ' lines close the seam-allowance corner at the neck end.
                            Call Locate(IntLineBot, pPt, -udtSetting.SeamAll, pPt)
                            DrawCB(IntLineBot, pPt)

                            Call LinePt(pPt, IntLineBot, udtSetting.SeamAll, gdRAngle, IntLineBot)
                            DrawCB(pPt, IntLineBot)
                        End If
                    ' Other closures draw a single plain line from centre back to the neck point.
                    Case Else
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        AddLineBP(dpP0, BNeckPt)
                End Select
            Case 5                                   ' Poet Neckline V
                ' Poet neckline lowers Cb with no clamp. Its curve is an arc through a point 0.25
                ' in, shifted by BNeckWidth and BNeckHeight.
                Cb = Cb - udtSetting.BNeckDepth
                Select Case udtStyle.UClosure
                    Case 0, 1, 2, 3, 5, 7, 13    'Draw centerback markings
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
                        Call DrawArcMarkings(dpP0, dpP1, BNeckPt)

                        If udtSetting.SeamAll > 0 Then
                            dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                            dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
                            ' P2 and P3 are points along the neckline arc at 3 and 3−SeamAll. P2
                            ' is then turned off the curve by SeamAll to shape the seam-allowance
                            ' arc.
                            Call LocatePtArc(dpP0, dpP1, BNeckPt, 3, P2)
                            Call LocatePtArc(dpP0, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)

                            Call LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)
                            Call Locate(dpP0, gdpBNeckPt, udtSetting.SeamAll, pPt)
                            Call LinePt(dpP0, pPt, udtSetting.SeamAll, gdRAngle, pPt)
                            Call Locate(gdpBNeckPt, dpP0, udtSetting.SeamAll, IntLineBot)
                            Call LinePt(gdpBNeckPt, IntLineBot, udtSetting.SeamAll, -gdRAngle, IntLineBot)

                            ' Int1 is simply SeamAll above the lowered centre back, with no
                            ' intersection needed.
                            Int1.X = -(gdBodyWidth + BExtension)
                            Int1.Y = Cb + udtSetting.SeamAll
                            dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                            dpP1.Y = Int1.Y + 0.25 + udtSetting.BNeckHeight
                            Call DrawArcMarkings(IntLineBot, P2, Int1)

                            dpP0.X = -(gdBodyWidth + BExtension)
                            dpP0.Y = Cb
                            DrawCB(dpP0, Int1)

                            Call Locate(IntLineBot, pPt, -udtSetting.SeamAll, pPt)
                            DrawCB(IntLineBot, pPt)

                            Call LinePt(pPt, IntLineBot, udtSetting.SeamAll, gdRAngle, IntLineBot)
                            DrawCB(pPt, IntLineBot)
                        End If
                    ' Other closures draw the same arc as a solid line instead of markings.
                    Case Else
                        dpP0.X = -(gdBodyWidth + BExtension)
                        dpP0.Y = Cb
                        dpP1.X = -(gdBodyWidth + BExtension - 0.25) + udtSetting.BNeckWidth
                        dpP1.Y = Cb + 0.25 + udtSetting.BNeckHeight
                        AddArcBP(dpP0, dpP1, BNeckPt)
                End Select
            Case 4                                   ' Style D Neckline
                ' Style D uses the unlowered Cb, with an arc through a point 0.25 in from centre
                ' back to the neck point.
                dpP0.X = -gdBodyWidth
                dpP0.Y = Cb
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = Cb
                AddArcBP(dpP0, dpP1, BNeckPt)
            Case 6                                   ' Style "Z"
                ' Style Z: clamped lowering, then two straight lines meet at an inner corner and
                ' form a V from the neck point to the centre back.
                If Cb - udtSetting.BNeckDepth < BackFinLength Then
                    Cb = BackFinLength + 1
                Else
                    Cb = Cb - udtSetting.BNeckDepth
                End If
                dpP0.X = gdpBNeckPt.X - 1 + udtSetting.BNeckWidth
                dpP0.Y = Cb + udtSetting.BNeckHeight
                AddLineBP(dpP0, BNeckPt)

                dpP0.X = gdpBNeckPt.X - 1 + udtSetting.BNeckWidth
                dpP0.Y = Cb + udtSetting.BNeckHeight
                dpP1.X = -gdBodyWidth
                dpP1.Y = Cb
                AddLineBP(dpP0, dpP1)
        End Select
        ' Restores the front facing layer and colour for the callers.
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
    End Sub
End Module
