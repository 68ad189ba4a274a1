''' <summary>
''' Draws the back neckline of a garment pattern through the shared gActiveCAD object, choosing a
''' shape from udtStyle.BNeckline and sizing it from udtMeas and udtSetting. DrawBackNeckline is the
''' main dispatcher. The raglan, yoke, strapped and off-shoulder routines are other entry points
''' that reuse the same shape routines with a different end point. Routines pass points through
''' module-level scratch fields and program-wide globals such as gdpBNeckPt, gdpLeftBackDt and
''' gdpRightBackDt, and many of them store the finished neck seam length in gdBNeckLength. Center
''' back sits at X = -gdBodyWidth and Y grows upward, so neck depth is subtracted from udtMeas.Cb
''' and hem allowances are subtracted from the hem Y.
''' </summary>
Module modNecklineShapesBack
    ''' <summary>
    ''' Scratch points that each routine overwrites before use; no value in them is expected to
    ''' survive from one call to the next.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    ''' <summary>
    ''' Allowance chosen by the off-shoulder routines from the train style, hem shape and style name
    ''' before the center back is drawn.
    ''' </summary>
    Private HemAllowance As Double

    ''' <summary>
    ''' Receives the status output of FindArcInt in BackPrincessOffShoulderNeckline.
    ''' </summary>
    Private lReturnVal As Int64 = 0

    Private Int1 As Point2d
    Private BNeckPt As Point2d
    Private FExtension As Double
    Private BExtension As Double
    Private LegLength As Double
    Private dAngle As Double
    ''' <summary>
    ''' Center-back neck point shared across routines. Most shape routines refresh it through
    ''' GetCbNeckPoint, but DrawRaglanBackNeckline reads it as it was left by the previous call.
    ''' </summary>
    Private CBNeckPt As Point2d

    Friend Sub DrawBackNeckline(ByVal BackFinLength As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        ' This local hides the module-level CBNeckPt, because Visual Basic names ignore case.
        ' Clamps and edits made here therefore do not reach the shared field.
        Dim CbNeckPt As Point2d
        Dim BShldInt1 As Point2d
        Dim BShldInt2 As Point2d
        Dim dChestLength As Double

        ' The layer and color set here stay active for everything the chosen shape routine draws,
        ' until the reset at the end.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        GetCbNeckPoint(CbNeckPt)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        BShldInt1.X = gdpBShldPt.X
        BShldInt1.Y = gdpBShldPt.Y

        dChestLength = gdpBShldPt.Y - ((gdpBShldPt.Y - gdpBArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop

        ' A zero neckline code falls back to jewel. The fallback is written back into udtStyle, so
        ' later readers also see 1.
        If udtStyle.BNeckline = 0 Then udtStyle.BNeckline = 1

        Select Case udtStyle.BNeckline
            Case 1, 17 ' Jewel Neckline
                ' Jewel Neckline
                Call DrawBackJewelNeckline(BNeckPt)
            Case 2
                ' Scoop Neckline
                Call DrawBackScoopNeckline(BNeckPt)
            Case 6
                ' Square Neckline
                Call DrawBackSquareNeckline(BNeckPt)
            Case 3 ' V Neckline
                ' V Neckline
                Call DrawBackVNeckline(BNeckPt)
            Case 5
                ' Curve Vee Neckline
                Call DrawBackCurvedVeeNeckline(BNeckPt)
            Case 7 ' Diamond Closure
                ' Diamond Neckline
                Call DrawBackDiamondNeckline(BNeckPt, BackFinLength)
            Case 14 ' Keyhole Closure
                ' Keyhole Neckline
                Call DrawBackKeyholeNeckline(BNeckPt, BackFinLength)
            Case 12
                ' Custom Neckline Variable Depth
                If udtSetting.BNeckDepth > 6 Then udtSetting.BNeckDepth = 6
                CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

                ' The middle point sits 0.5 in from center back at neck height. It shapes the arc
                ' as it leaves the center back.
                dpP1.X = CbNeckPt.X + 0.5
                dpP1.Y = CbNeckPt.Y

                AddArcBP(CbNeckPt, dpP1, BNeckPt)
            Case 13
                ' Arc Custom Neckline
                If CbNeckPt.Y > BShldInt1.Y Then CbNeckPt.Y = BShldInt1.Y - 1

                dpP1.X = CbNeckPt.X + 0.5
                dpP1.Y = CbNeckPt.Y

                AddArcBP(CbNeckPt, dpP1, BShldInt1)
            Case 16
                ' Horizontal Neckline
                Call CalcBackUpperArmscyeInt()
                CbNeckPt.Y = gdpBArmscyeInt.Y

                AddLineBP(CbNeckPt, gdpBArmscyeInt)
            Case 10, 11
                ' Oval Neckline
                Call Locate(BShldInt1, BNeckPt, (udtMeas.ShLth / 2) + 1.5, BShldInt2)
                dAngle = INCHtoRAD(BShldInt1, BShldInt2, 1)
                LegLength = LINELENGTH(BShldInt1, BShldInt2)

                Call LinePt(BShldInt1, BShldInt2, LegLength, -dAngle, BShldInt2)
                ' The control point lies 0.25 along from the neck point and is lowered by 0.1,
                ' which gives the short arc a slight sag.
                Call Locate(BNeckPt, BShldInt2, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                AddArcBP(BNeckPt, dpP1, BShldInt2)

                dpP1.X = -(gdBodyWidth - 0.5)
                dpP1.Y = CbNeckPt.Y
                AddArcBP(BShldInt2, dpP1, CbNeckPt)

                ' Only the arc from the oval end to center back is counted in gdBNeckLength here.
                gdBNeckLength = LENGTHOFARC(BShldInt2, dpP1, CbNeckPt)
            Case 4 ' Custom Curve Neckline
                'Curve Neckline
                dpP1.X = CbNeckPt.X + 0.5
                dpP1.Y = CbNeckPt.Y

                AddArcBP(CbNeckPt, dpP1, BNeckPt)
        End Select

        ' Restores the default layer 100 and front color, so later drawing does not land on the
        ' neckline layer.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    ''' <summary>
    ''' Draws the jewel neckline for the current back dart layout. Dart code 7 and dart code 2 split
    ''' the curve at a neckline dart. Dart code 4 uses a center dart. Any other code draws one arc.
    ''' The neck length is stored in gdBNeckLength, except when the component flag is 2.
    ''' </summary>
    Friend Sub DrawBackJewelNeckline(BNeckPt As Point2d)

        Call GetCbNeckPoint(CBNeckPt)

        If udtStyle.BDarts = 7 Then

            ' With component flag 1, the neckline dart is computed fresh, with its apex
            ' BTorsoDartPosition in from center back at Y = 0. Other flags reuse the dart points
            ' left in the globals by an earlier flag-1 call, so that call must happen first.
            If giComponentFlag = 1 Then
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
                Call CalcBackNecklineDarts(dpP0, CBNeckPt.Y, BNeckPt)

                ' Sets the right dart leg to the same length as the left one, measured from the
                ' apex, so the two legs match when the dart is closed.
                LegLength = LINELENGTH(dpP0, gdpLeftBackDt)
                Call Locate(dpP0, gdpRightBackDt, LegLength, gdpRightBackDt)

                ' Publishes the neck end point as the program-wide back neck point.
                gdpBNeckPt.X = BNeckPt.X
                gdpBNeckPt.Y = BNeckPt.Y
            End If

            Select Case giComponentFlag
                ' Component flag 2 ignores the dart and draws one arc from center back to the neck
                ' point.
                Case 2
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CBNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5)
                    dpP1.Y = CBNeckPt.Y
                    Call AddArcBP(CBNeckPt, dpP1, BNeckPt)

                Case Else
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CBNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5)
                    dpP1.Y = CBNeckPt.Y

                    ' The section from center back to the left dart leg is drawn first, and its
                    ' arc length is kept in LegLength. It is added to the right-hand section
                    ' below.
                    Call AddArcBP(dpP0, dpP1, gdpLeftBackDt)
                    LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)

                    ' The right-hand section is drawn on layer 105 with its own color, then the
                    ' layer switches back to 104. Its control point lies 0.25 from the right dart
                    ' point toward the neck point and is lowered by 0.1.
                    Call Locate(gdpRightBackDt, BNeckPt, 0.25, P0)
                    P0.Y = P0.Y - 0.1

                    gActiveCAD.SetLayer(-1, 105)
                    gActiveCAD.SetColor(-1, colUSBack)
                    Call AddArcBP(gdpRightBackDt, P0, BNeckPt)

                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)

                    gdpBNeckPt.X = BNeckPt.X
                    gdpBNeckPt.Y = BNeckPt.Y

                    gdBNeckLength = LENGTHOFARC(gdpRightBackDt, P0, BNeckPt) + LegLength
            End Select

        ElseIf udtStyle.BDarts = 2 Then

            If giComponentFlag = 1 Then
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0

                Call CalcBackNecklineDarts(dpP0, CBNeckPt.Y, BNeckPt)

                LegLength = LINELENGTH(dpP0, gdpLeftBackDt)

                Call Locate(dpP0, gdpRightBackDt, LegLength, gdpRightBackDt)

                gdpBNeckPt.X = BNeckPt.X
                gdpBNeckPt.Y = BNeckPt.Y

            End If

            Select Case giComponentFlag
                Case 2
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CBNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5)
                    dpP1.Y = CBNeckPt.Y
                    Call AddArcBP(CBNeckPt, dpP1, BNeckPt)

                Case Else
                    ' Both shoulder-dart legs are drawn from gdpBShoulderDtPt to the neckline dart
                    ' points before TrueBackShoulderDart runs.
                    Call DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                    Call DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)

                    Call TrueBackShoulderDart()

                    dpP1.X = CBNeckPt.X + 0.5
                    dpP1.Y = CBNeckPt.Y


                    ' The three T1100 style names draw the curve with DrawArcMarkings. Every other
                    ' style uses a regular arc.
                    Select Case udtStyle.StyleName
                        Case "T1100-W", "T1100-M", "T1100-C"
                            Call DrawArcMarkings(CBNeckPt, dpP1, gdpLeftBackDt)
                        Case Else
                            Call AddArcBP(CBNeckPt, dpP1, gdpLeftBackDt)
                    End Select

                    LegLength = LENGTHOFARC(CBNeckPt, dpP1, gdpLeftBackDt)

                    Call Locate(gdpRightBackDt, BNeckPt, 0.25, P0)
                    P0.Y = P0.Y - 0.1

                    Select Case udtStyle.StyleName
                        Case "T1100-W", "T1100-M", "T1100-C"
                            Call DrawArcMarkings(gdpRightBackDt, P0, BNeckPt)
                        Case Else
                            Call AddArcBP(gdpRightBackDt, P0, BNeckPt)
                    End Select

                    ' The neck length is the sum of the two arc sections on either side of the
                    ' dart, leaving out the dart opening.
                    gdBNeckLength = LENGTHOFARC(gdpRightBackDt, P0, BNeckPt) + LegLength
            End Select

        ElseIf udtStyle.BDarts = 4 Then

            dpP0.X = -(gdBodyWidth - 3)
            dpP0.Y = 0
            ' CalcBackCenterDarts is skipped for component flag 2, so that case relies on
            ' gdpCbNeck, gdpBDartMidNeck and gdpBNeckPt as an earlier call left them.
            If giComponentFlag <> 2 Then

                Call CalcBackCenterDarts(CBNeckPt.Y, BNeckPt)
            End If

            Select Case udtStyle.StyleName
                Case "T1100-W", "T1100-M", "T1100-C"
                    Call DrawArcMarkings(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)
                Case Else
                    Call AddArcBP(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)
            End Select

            gdBNeckLength = LENGTHOFARC(gdpCbNeck, gdpBDartMidNeck, gdpBNeckPt)

        Else

            ' BNeckWidth and BNeckHeight move the arc's middle point. With both at 0, it sits 0.5
            ' in from center back at neck height.
            dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
            dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight

            Select Case udtStyle.StyleName
                Case "T1100-W", "T1100-M", "T1100-C"
                    Call DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
                Case Else
                    Call AddArcBP(CBNeckPt, dpP1, BNeckPt)
            End Select

            gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)

        End If

    End Sub

    ''' <summary>
    ''' Draws a scoop as an arc from center back to a corner point, then a straight line to the neck
    ''' point. The neck length is the sum of the two.
    ''' </summary>
    Friend Sub DrawBackScoopNeckline(BNeckPt As Point2d)

        GetCbNeckPoint(CBNeckPt)

        dpP1.X = CBNeckPt.X + 0.25
        dpP1.Y = CBNeckPt.Y
        ' The corner lies 0.6875 toward center back from the global neck point and 1.8125 above
        ' the center-back neck. For example, width and height of 0 with gdpBNeckPt.X = -5 and a
        ' neck Y of 14 give a corner at (-5.6875, 15.8125).
        dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP2.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        Call AddArcBP(CBNeckPt, dpP1, dpP2)
        LegLength = LENGTHOFARC(CBNeckPt, dpP1, dpP2)
        ' Repeats the corner point so the straight segment starts exactly where the arc ended.
        dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        Call AddLineBP(dpP0, BNeckPt)

        gdBNeckLength = LegLength + LINELENGTH(dpP0, BNeckPt)


    End Sub

    ''' <summary>
    ''' Draws a square neckline as two straight lines meeting at one corner. The corner is 1 toward
    ''' center back from the neck point, at center-back neck height, and is moved by BNeckWidth and
    ''' BNeckHeight. No neck length is stored.
    ''' </summary>
    Friend Sub DrawBackSquareNeckline(BNeckPt As Point2d)

        GetCbNeckPoint(CBNeckPt)

        dpP0.X = (BNeckPt.X - 1) + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
        Call AddLineBP(dpP0, BNeckPt)

        dpP0.X = (BNeckPt.X - 1) + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
        Call AddLineBP(dpP0, CBNeckPt)

    End Sub

    ''' <summary>
    ''' Draws a straight V from center back to the neck point. With no closure, it also builds the
    ''' seam allowance for any garment type other than 5.
    ''' </summary>
    Friend Sub DrawBackVNeckline(BNeckPt As Point2d)

        Call GetCbNeckPoint(CBNeckPt)

        Select Case udtStyle.BClosure
            Case 0
                ' Garment type 5 gets a plain line. Other types draw the edge with DrawMarkings.
                If giGarmentType = 5 Then
                    Call AddLineBP(CBNeckPt, BNeckPt)
                Else
                    Call DrawMarkings(CBNeckPt, BNeckPt)
                End If

                gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)

                If giGarmentType <> 5 Then
                    If udtSetting.SeamAll > 0 Then

                        ' Each end of the neckline gets a point SeamAll along the line, which is
                        ' turned by gdRAngle to sit SeamAll off the neckline. P0 is at the
                        ' center-back end and P1 at the neck end.
                        Call Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)

                        Call LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)

                        Call Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)

                        Call LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        dpP1.X = CBNeckPt.X
                        dpP1.Y = 0
                        ' The offset line P0 to P1 is intersected with the vertical center-back
                        ' line through CBNeckPt. This clips the allowance exactly at center back.
                        Call FindInt(P0, P1, CBNeckPt, dpP1, Int1)

                        Call DrawHemlineSeam(P1, Int1)

                        Call DrawCB(CBNeckPt, Int1)

                        ' Extends the allowance SeamAll beyond the neck end, then closes it with a
                        ' short segment turned by gdRAngle back toward the neckline.
                        Call Locate(P1, P0, -udtSetting.SeamAll, P0)
                        Call DrawHemlineSeam(P1, P0)

                        Call LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
                        Call DrawHemlineSeam(P0, P1)
                    End If
                End If
            ' Any closure draws only the plain V line and its length, with no allowance.
            Case Else
                Call AddLineBP(CBNeckPt, BNeckPt)
                gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a curved V through a control point 0.25 in from center back and 0.25 above the neck,
    ''' moved by BNeckWidth and BNeckHeight. Without a closure, it also builds the seam allowance
    ''' for any garment type other than 5.
    ''' </summary>
    Friend Sub DrawBackCurvedVeeNeckline(BNeckPt As Point2d)

        Call GetCbNeckPoint(CBNeckPt)

        Select Case udtStyle.BClosure
            Case 0
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight

                If giGarmentType = 5 Then
                    Call AddArcBP(CBNeckPt, dpP1, BNeckPt)
                Else
                    Call DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
                End If

                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)

                If giGarmentType <> 5 Then
                    If udtSetting.SeamAll > 0 Then

                        dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                        dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight

                        ' P2 and P3 are taken 3 and 3 - SeamAll along the arc. P2 is then swung
                        ' SeamAll off the arc, which gives the allowance curve a point to pass
                        ' through away from the neckline.
                        Call LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3, P2)
                        Call LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3 - udtSetting.SeamAll, P3)
                        Call LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)

                        Call Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)

                        Call LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)

                        Call Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)

                        Call LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)

                        ' The curved allowance meets center back SeamAll above the center-back
                        ' neck point.
                        Int1.X = CBNeckPt.X
                        Int1.Y = CBNeckPt.Y + udtSetting.SeamAll

                        dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                        dpP1.Y = Int1.Y + 0.25 + udtSetting.BNeckHeight
                        Call DrawHemlineSeamCurve(P1, P2, Int1)

                        Call DrawCB(CBNeckPt, Int1)

                        Call Locate(P1, P0, -udtSetting.SeamAll, P0)
                        Call DrawHemlineSeam(P1, P0)

                        Call LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
                        Call DrawHemlineSeam(P0, P1)
                    End If
                End If
            Case Else
                dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight

                Call AddArcBP(CBNeckPt, dpP1, BNeckPt)

                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a neckline from just below the center-back top to the neck point, plus a center-back
    ''' closure segment and two lines that form one half of a diamond opening. For closures 1 and 3,
    ''' the button extension is added as well.
    ''' </summary>
    Friend Sub DrawBackDiamondNeckline(BNeckPt As Point2d, ByVal BackFinLength As Double)

        Call GetExtensions(FExtension, BExtension)
        Call GetCbNeckPoint(CBNeckPt)

        ' Keeps the diamond tip at least 1 above BackFinLength. If the tip already clears that, a
        ' depth under 3 is forced to 3 below Cb.
        If (udtMeas.Cb - udtSetting.BNeckDepth) < BackFinLength Then
            CBNeckPt.Y = BackFinLength + 1
        ElseIf udtSetting.BNeckDepth < 3 Then
            CBNeckPt.Y = udtMeas.Cb - 3
        End If

        dpP0.X = CBNeckPt.X
        ' The neck arc starts 0.5 below Cb at center back, not at the diamond tip.
        dpP0.Y = udtMeas.Cb - 0.5

        dpP1.X = CBNeckPt.X + 0.5
        dpP1.Y = udtMeas.Cb - 0.5

        Call AddArcBP(dpP0, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt)

        'end of the neckline to start the diamond closure
        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5

        dpP1.X = CBNeckPt.X
        ' The closure segment at center back runs down from Cb - 0.5 by the button width plus 1.
        ' Without a closure it is a plain line, and with one it is drawn by DrawCB.
        dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
        If udtStyle.BClosure = 0 Then
            Call AddLineBP(dpP0, dpP1)
        Else
            Call DrawCB(dpP0, dpP1)
        End If

        ' The side vertex of the diamond sits halfway between the bottom of the closure segment
        ' and the tip. For example, Cb = 16, ButtonWidth = 0.5 and a tip Y of 10 give a closure
        ' bottom of 14 and a vertex at Y = 10 + (14 - 10) / 2 = 12.
        Dim diamondExtra As Double = ((udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1) - CBNeckPt.Y) / 2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
        ' The vertex is BTorsoDartPosition away from center back. The upper edge runs from the
        ' closure bottom to it and the lower edge from the tip to it.
        dpP1.X = CBNeckPt.X + udtSetting.BTorsoDartPosition
        dpP1.Y = CBNeckPt.Y + diamondExtra

        Call AddLineBP(dpP0, dpP1)


        dpP1.X = CBNeckPt.X + udtSetting.BTorsoDartPosition
        dpP1.Y = CBNeckPt.Y + diamondExtra
        Call AddLineBP(CBNeckPt, dpP1)

        Select Case udtStyle.BClosure
            Case 1, 3
                Call DrawBackDiamondNeckButtonExtension(CBNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a keyhole like the diamond, with the same depth limits and closure segment. The
    ''' opening is a single arc from the bottom of the closure segment to the tip.
    ''' </summary>
    Friend Sub DrawBackKeyholeNeckline(BNeckPt As Point2d, ByVal BackFinLength As Double)

        Call GetExtensions(FExtension, BExtension)
        Call GetCbNeckPoint(CBNeckPt)

        If (udtMeas.Cb - udtSetting.BNeckDepth) < BackFinLength Then
            CBNeckPt.Y = BackFinLength + 1
        ElseIf udtSetting.BNeckDepth < 3 Then
            CBNeckPt.Y = udtMeas.Cb - 3
        End If

        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5

        dpP1.X = CBNeckPt.X + 0.5
        dpP1.Y = udtMeas.Cb - 0.5

        Call AddArcBP(dpP0, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BNeckPt)

        'end of the neckline to start the keyhole closure
        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5

        dpP1.X = CBNeckPt.X
        dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
        If udtStyle.BClosure = 0 Then
            Call AddLineBP(dpP0, dpP1)
        Else
            Call DrawCB(dpP0, dpP1)
        End If

        dpP0.X = CBNeckPt.X
        dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
        ' The keyhole arc's middle point uses the same width and height offsets as the curved V
        ' control point.
        dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
        dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
        Call AddArcBP(dpP0, dpP1, CBNeckPt)

        Select Case udtStyle.BClosure
            Case 1, 3
                Call DrawBackDiamondNeckButtonExtension(CBNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws the button extension and buttonhole mark for the diamond and keyhole closures, which
    ''' share the same closure segment geometry.
    ''' </summary>
    Private Sub DrawBackDiamondNeckButtonExtension(CbNeckPt As Point2d)

        Dim ButtonShift As Double
        ' The extension grows with the button. Buttons narrower than 0.75 get 0.25 extra, and
        ' wider ones get 0.5. For example, ButtonWidth 0.5 gives an extension of 0.25 + 0.25 =
        ' 0.5.
        If udtSetting.ButtonWidth < 0.75 Then
            ButtonShift = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then

            ButtonShift = 0.5
        End If
        'Puts the buttonholes on ends of the diamond

        Dim ExtraDiamondShift As Double
        If udtStyle.BClosure = 3 Then
            ExtraDiamondShift = udtSetting.ButtonWidth / 2 + ButtonShift

        End If


        Select Case udtStyle.BClosure
            Case 1, 3

                If udtStyle.BClosure = 1 Then
                    ExtraDiamondShift = udtSetting.ButtonWidth / 2 + ButtonShift

                End If


                ' Three lines form a rectangle: an outer edge parallel to the closure segment,
                ' plus top and bottom edges back to center back at Cb - 0.5 and at the closure
                ' bottom.
                dpP0.X = CbNeckPt.X - ExtraDiamondShift
                dpP0.Y = udtMeas.Cb - 0.5
                dpP1.X = CbNeckPt.X - ExtraDiamondShift
                dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                dpP0.X = CbNeckPt.X
                dpP0.Y = udtMeas.Cb - 0.5
                dpP1.X = CbNeckPt.X - ExtraDiamondShift
                dpP1.Y = udtMeas.Cb - 0.5
                AddLineBP(dpP0, dpP1)

                dpP0.X = CbNeckPt.X
                dpP0.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
                dpP1.X = CbNeckPt.X - ExtraDiamondShift
                dpP1.Y = udtMeas.Cb - 0.5 - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)

                ' The buttonhole starts 1/8 in from center back and runs outward for the button
                ' width plus 1/8. It sits 0.25 below the middle of the closure segment, because it
                ' uses (ButtonWidth + 1.5) / 2 where the midpoint would use (ButtonWidth + 1) / 2.
                dpP0.X = CbNeckPt.X - 1 / 8
                dpP0.Y = udtMeas.Cb - 0.5 - ((udtSetting.ButtonWidth + 1.5) / 2)
                dpP1.X = dpP0.X - (udtSetting.ButtonWidth + 1 / 8)
                dpP1.Y = dpP0.Y
                DrawMarkings(dpP0, dpP1)

                ' Adds a vertical tick 1/4 long, centered on the inner end of the buttonhole.
                dpP0.Y = dpP0.Y + 1 / 8
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - 1 / 4
                DrawMarkings(dpP0, dpP1)

        End Select
    End Sub

    ''' <summary>
    ''' Moves the neck end to a point 1.25 along the existing back neck arc from gdpBNeckPt, then
    ''' draws the chosen neckline style to that point. Codes 4 and 5 draw nothing here.
    ''' </summary>
    Friend Sub DrawRaglanBackNeckline()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP1.X = -(gdBodyWidth - 0.5)
        ' CBNeckPt is not refreshed before this point, so an earlier routine in this module must
        ' already have set it.
        dpP1.Y = CBNeckPt.Y
        Call LocatePtArc(gdpBNeckPt, dpP1, CBNeckPt, 1.25, gdpRaglanBMidNeck)

        ' Setting the shared neck point here also feeds the jewel routine. Its dart branches can
        ' then write this raglan point into gdpBNeckPt.
        BNeckPt.X = gdpRaglanBMidNeck.X
        BNeckPt.Y = gdpRaglanBMidNeck.Y

        Select Case udtStyle.BNeckline
            Case 1, 17 ' Jewell Closure
                ' Jewel Neckline
                Call DrawBackJewelNeckline(BNeckPt)
            Case 2
                ' Scoop Neckline
                Call DrawBackScoopNeckline(BNeckPt)
            Case 6
                ' Square Neckline
                Call DrawBackSquareNeckline(BNeckPt)
            Case 3 ' V Neckline
                ' V Neckline
                Call DrawBackVNeckline(BNeckPt)
            Case 4
                'Curve Neckline
            Case 5
                'Curve Vee Neckline
        End Select

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    ''' <summary>
    ''' Draws the back neckline down to a yoke seam at YokeDepth on center back, then draws the
    ''' center-back treatment for the closure, and for no closure adds neck and yoke seam
    ''' allowances.
    ''' </summary>
    Friend Sub DrawYokeBackNeckline(ByVal YokeDepth As Double)

        Dim ArmInt As Point2d
        Dim YokeCb As Point2d

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        Call GetCbNeckPoint(CBNeckPt)

        YokeCb.X = -gdBodyWidth
        YokeCb.Y = YokeDepth

        ' Dart codes 0, 1, 3 and 5 end the neckline at the global neck point. Code 2 computes a
        ' neckline dart with its apex 3 in from center back. Other codes leave ArmInt unset, and
        ' the next select draws no neckline for them.
        Select Case udtStyle.BDarts ' Back Jewel Closure
            Case 0, 1, 3, 5
                ArmInt.X = gdpBNeckPt.X
                ArmInt.Y = gdpBNeckPt.Y
            Case 2
                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = 0

                Call CalcBackNecklineDarts(dpP0, CBNeckPt.Y, ArmInt)

        End Select

        Select Case udtStyle.BDarts

            Case 0, 1, 3, 5
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
                Call AddArcBP(CBNeckPt, dpP1, ArmInt)

                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, ArmInt)

            Case 2
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight

                Call AddArcBP(CBNeckPt, dpP1, gdpLeftBackDt)
                LegLength = LENGTHOFARC(CBNeckPt, dpP1, gdpLeftBackDt)

                Call Locate(gdpRightBackDt, ArmInt, 0.25, P0)
                P0.Y = P0.Y - 0.1

                Call AddArcBP(gdpRightBackDt, P0, ArmInt)
                ' As in the jewel neckline, the length adds the two arc sections on either side of
                ' the dart.
                gdBNeckLength = LegLength + LENGTHOFARC(gdpRightBackDt, P0, ArmInt)

                Call DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                Call DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                Call TrueBackShoulderDart()
        End Select

        Select Case udtStyle.BClosure
            Case 1 ' Overlap

                Call AddLineBP(YokeCb, CBNeckPt)

                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CBNeckPt.Y - 1

            Case 2 ' Closed

                Call AddLineBP(YokeCb, CBNeckPt)

                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CBNeckPt.Y - 1

            ' Closures 3 and 4 record the finished center-back length and the height of the first
            ' button. They then draw an extension BExtension beyond center back, from the neck
            ' down to the yoke line.
            Case 3, 4

                Call DrawCB(YokeCb, CBNeckPt)
                gdFinCBLength = LINELENGTH(YokeCb, CBNeckPt)
                gdBStartButton = CBNeckPt.Y

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CBNeckPt.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = YokeCb.Y
                Call AddLineBP(dpP0, dpP1)

                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CBNeckPt.Y
                Call AddLineBP(CBNeckPt, dpP1)

                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = YokeDepth
                Call AddLineBP(YokeCb, dpP1)

                dpP0.X = -(gdBodyWidth - 0.25)
                dpP0.Y = CBNeckPt.Y - 1

                Call DrawCBText(dpP0)

            Case 0

                ' With no closure, the center-back line is drawn unless the yoke seam code is 4.
                If udtStyle.YokeSeam <> 4 Then
                    Call DrawCB(YokeCb, CBNeckPt)
                End If

        End Select

        ' Only the no-closure case gets allowance lines: one SeamAll above the neck at center back
        ' and one SeamAll below the yoke point.
        If udtSetting.SeamAll > 0 Then

            Select Case udtStyle.BClosure
                Case 0

                    dpP1.X = -gdBodyWidth
                    dpP1.Y = CBNeckPt.Y + udtSetting.SeamAll

                    Call DrawHemlineSeam(CBNeckPt, dpP1)

                    dpP1.X = -gdBodyWidth
                    dpP1.Y = YokeCb.Y - udtSetting.SeamAll

                    Call DrawHemlineSeam(YokeCb, dpP1)

            End Select


        End If

    End Sub

    ''' <summary>
    ''' Draws a scoop or square back neckline that ends at the inner edge of a strap instead of at
    ''' the neck point. It also updates the global back armscye point.
    ''' </summary>
    Friend Sub DrawStrappedBackNeckline(ByVal CbNeckPt As Point2d, ByRef BackFinLength As Double, iLayerNum As Integer, LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        ' The incoming center-back point is replaced straight away by the one computed from Cb and
        ' BNeckDepth. Then the same limits as the diamond neckline apply: at least 1 above
        ' BackFinLength, and otherwise a depth of at least 3.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        If CbNeckPt.Y < (BackFinLength) Then
            CbNeckPt.Y = BackFinLength + 1
        ElseIf udtSetting.BNeckDepth < 3 Then
            CbNeckPt.Y = udtMeas.Cb - 3
        End If

        ' The armscye point is 0.5 toward center back from the shoulder X plus BChestWidth, and 3
        ' below the shoulder moved by chest level and arm drop. For example, a shoulder Y of 16,
        ' level 0 and drop 1 give Y = 12. The strap's inner edge is StrapWidth further toward
        ' center back.
        gdpBArmscyeInt.X = (gdpBShldPt.X - 0.5) + udtSetting.BChestWidth
        gdpBArmscyeInt.Y = gdpBShldPt.Y - 3 + udtSetting.BChestLevel - udtSetting.Armdrop

        Dim BackStrapIntPt As Point2d
        BackStrapIntPt.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        BackStrapIntPt.Y = gdpBArmscyeInt.Y

        Select Case udtStyle.BNeckline
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = CbNeckPt.Y


                Call AddArcBP(CbNeckPt, dpP1, BackStrapIntPt)
                gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BackStrapIntPt)

            Case 6
                ' The square corner is 1 toward center back from the strap point, at neck height.
                ' Only the side from the corner to the strap is counted in gdBNeckLength.
                dpP0.X = (BackStrapIntPt.X - 1) + udtSetting.BNeckWidth
                dpP0.Y = CbNeckPt.Y + udtSetting.BNeckHeight

                Call AddLineBP(dpP0, BackStrapIntPt)
                gdBNeckLength = LINELENGTH(dpP0, BackStrapIntPt)

                dpP0.X = (BackStrapIntPt.X - 1) + udtSetting.BNeckWidth
                dpP0.Y = CbNeckPt.Y + udtSetting.BNeckHeight

                Call AddLineBP(dpP0, CbNeckPt)

        End Select

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    ''' <summary>
    ''' Draws an off-shoulder back. It first draws an alternate center back with a hem allowance
    ''' chosen by style, then places the shoulder and neck ends away from the normal shoulder, and
    ''' draws a scoop or V to the new neck point. Both points are returned ByRef.
    ''' </summary>
    Friend Sub BackOffShoulderNeckline(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef BackFinLength As Double, iLayerNum As Integer, _
            LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Dim CbNeckPt As Point2d

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        ' A cut-on train uses the seam allowance, hem shape 1 uses the hem width, and anything
        ' else uses the seam allowance. The corset styles are then forced back to the seam
        ' allowance.
        If udtStyleText.TrainStyle = "Cut On" Then
            HemAllowance = udtSetting.SeamAll
        ElseIf udtStyle.HemShape = 1 Then
            HemAllowance = udtSetting.HemWidth
        Else
            HemAllowance = udtSetting.SeamAll
        End If

        Select Case udtStyle.StyleName
            Case "Corset 1", "Corset 2", "Corset 3", "Corset 4", "Corset 5", "Corset 6"
                HemAllowance = udtSetting.SeamAll
            Case Else

        End Select

        Call GetExtensions(FExtension, BExtension)
        ' The length passed on leaves out the center-back extension.
        DrawAlternateCenterBack(CbNeckPt, BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, iLayerNum, LayerColor)


        ' The shoulder point is placed 3 past the normal shoulder point on the line from the neck
        ' point, then turned by gdRAngle. The new neck point is 1/2 from the normal shoulder point
        ' toward it.
        Call Locate(gdpBShldPt, gdpBNeckPt, -3, ShoulderPt)
        Call Locate(ShoulderPt, gdpBShldPt, 2, P1)
        Call LinePt(ShoulderPt, P1, 2, gdRAngle, ShoulderPt)
        Call Locate(gdpBShldPt, ShoulderPt, 1 / 2, NeckPt)

        Select Case udtStyle.BNeckline
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight

                Call AddArcBP(CbNeckPt, dpP1, NeckPt)
                gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, NeckPt)

            Case 3
                ' The V routine fetches its own center-back neck point, so the depth and offsets
                ' computed here do not reach it.
                Call DrawBackVNeckline(NeckPt)

        End Select

    End Sub

    ''' <summary>
    ''' Off-shoulder variant for a princess back. The neckline is split where it crosses the dart
    ''' line from BWaistDartPt to gdpBShoulderDtPt. NeckInt1 and NeckInt2 return the two crossing
    ''' points, each on its own side of that line.
    ''' </summary>
    Friend Sub BackPrincessOffShoulderNeckline(ByRef BWaistDartPt As Point2d, ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef BackFinLength As Double,
            ByRef NeckInt1 As Point2d, ByRef NeckInt2 As Point2d)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim CbNeckPt As Point2d

        Select Case giGarmentType
            ' A strapless garment, type 3, always uses the seam allowance for the hem. Other types
            ' follow the hem shape.
            Case 3 'Strapless
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.HemShape
                    Case 1
                        HemAllowance = udtSetting.HemWidth
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Same shoulder and neck placement as the plain off-shoulder routine, except the line runs
        ' from the right dart point, the step is 1 instead of 2, and the offset is 1 instead of 2.
        Call Locate(gdpBShldPt, gdpRightBackDt, -3, ShoulderPt)
        Call Locate(ShoulderPt, gdpBShldPt, 1, P1)
        Call LinePt(ShoulderPt, P1, 1, gdRAngle, ShoulderPt)
        Call Locate(gdpBShldPt, ShoulderPt, 1 / 2, NeckPt)

        Select Case udtStyle.BNeckline
            Case 2
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight

                ' Finds where the scoop arc crosses the dart line. The segment beyond the dart is
                ' drawn on layer 105 and the center-back part on layer 104.
                Call FindArcInt(BWaistDartPt, gdpBShoulderDtPt, NeckPt, dpP1, CbNeckPt, NeckInt1, NeckInt2, lReturnVal)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                Call AddLineBP(NeckPt, NeckInt1)

                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                LegLength = LINELENGTH(BWaistDartPt, NeckInt1)
                ' NeckInt2 is placed on the other dart leg at the same distance from BWaistDartPt
                ' as NeckInt1, so both legs have equal length.
                Call Locate(BWaistDartPt, gdpBShoulderDtPt, LegLength, NeckInt2)

                Call AddArcBP(CbNeckPt, dpP1, NeckInt2)

            Case 3
                ' For the V, the straight neckline from center back to the neck point is
                ' intersected with the dart line, and then split in the same way.
                Call FindInt(CbNeckPt, NeckPt, BWaistDartPt, gdpBShoulderDtPt, NeckInt1)

                LegLength = LINELENGTH(BWaistDartPt, NeckInt1)
                Call Locate(BWaistDartPt, gdpBShoulderDtPt, LegLength, NeckInt2)

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                Call AddLineBP(NeckPt, NeckInt1)

                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                Call AddLineBP(CbNeckPt, NeckInt2)

        End Select

    End Sub

    ''' <summary>
    ''' Draws a center-back box pleat as an extra strip half the pleat width beyond center back,
    ''' from neck to hem, with allowance lines at the top and at the hem.
    ''' </summary>
    Friend Sub DrawCenterBackBoxPleat(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal HemAllowance As Double)

        ' For example, PleatWidth 4 and gdBodyWidth 8 put the pleat edge at X = -10.
        gdpCbPleatAtNeck.X = -(gdBodyWidth + (udtSetting.PleatWidth / 2))
        gdpCbPleatAtNeck.Y = CbNeckPt.Y

        'Point for the hemline
        dpP1.X = gdpCbPleatAtNeck.X
        dpP1.Y = CbHem.Y

        Call DrawHemline(gdpCbPleatAtNeck, dpP1)

        If udtSetting.SeamAll > 0 Then

            'Line from CB Neck to top of pleat
            dpP0.X = CbNeckPt.X
            dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
            dpP1.X = gdpCbPleatAtNeck.X
            dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
            Call DrawMarkings(dpP0, dpP1)

            dpP0.X = gdpCbPleatAtNeck.X
            dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll

            Call DrawMarkings(dpP0, gdpCbPleatAtNeck)

            Select Case udtStyle.HemShape
                ' Hem shapes 1, 4, 6 and 2 all draw the same hem allowance of HemAllowance, and
                ' only when HemlineTreatment is 0. Other shapes always draw a SeamAll allowance,
                ' whatever the treatment.
                Case 1, 4, 6
                    If udtStyle.HemlineTreatment = 0 Then
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = gdpCbPleatAtNeck.X
                        dpP0.Y = CbHem.Y
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
                Case 2
                    If udtStyle.HemlineTreatment = 0 Then

                        dpP0.X = CbNeckPt.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = gdpCbPleatAtNeck.X
                        dpP0.Y = CbHem.Y
                        dpP1.X = gdpCbPleatAtNeck.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                    End If
                Case Else
                    'Swirl Hemline
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = CbHem.Y - udtSetting.SeamAll
                    dpP1.X = gdpCbPleatAtNeck.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    Call DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = gdpCbPleatAtNeck.X
                    dpP0.Y = CbHem.Y
                    dpP1.X = gdpCbPleatAtNeck.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    Call DrawHemlineSeam(dpP0, dpP1)
            End Select

        End If

    End Sub

End Module
