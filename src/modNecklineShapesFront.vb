''' <summary>
''' Drafts the front neckline of a garment pattern into the active CAD drawing, choosing the shape
''' from udtStyle.FNeckline and related style fields. DrawFrontNeckline is the main dispatcher. The
''' raglan, yoke, shirt-yoke, right-front, strapped, off-shoulder, corset and box-pleat entry points
''' cover other drafts, and several of them call the same shape routines with a different neck point
''' and a zero dart angle. The routines read the global measurements and settings and the neck and
''' shoulder points gdpFNeckPt and gdpFShldPt, and leave results in globals such as gdpFNeckPt,
''' gdFNeckLength, gdpNeckTop and gdpDrapedFNeckPt. Module fields serve as shared scratch points, so
''' values in dpP0–dpP2, P0–P3, FUDartPoint and CfNeckPt can change whenever another routine here
''' runs. When udtStyle.FDarts is 7, many shapes turn their points about the upper dart point by
''' SideDartAngle before drawing them.
''' </summary>
Module modNecklineShapesFront
    'Drafts the front neckline
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    ''' <summary>
    ''' Hem allowance handed to the centre-front and centre-back drawing calls by the off-shoulder
    ''' and corset routines; each of those routines sets it before use.
    ''' </summary>
    Private HemAllowance As Double
    Private Int1 As Point2d
    ''' <summary>
    ''' Upper front dart point. Many routines recompute it from the same formula before use.
    ''' DrawShirtYokeFrontNeckline (scoop case) and FrontOffShoulderNeckline (vee case) pass it on
    ''' without setting it, so they rely on an earlier routine having filled it. Several routines
    ''' take a parameter or local of the same name, which hides this field.
    ''' </summary>
    Private FUDartPoint As Point2d
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Filled by GetExtensions. The corset off-shoulder routines read them without calling
    ''' GetExtensions, so they carry whatever the last such call left. DrawYokeFrontNeckline can set
    ''' FExtension to 8, and that value persists as well.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Holds the distance from a pivot to the point being moved. The pair LegLength =
    ''' LINELENGTH(pivot, pt) then LinePt(pivot, pt, LegLength, angle, pt) re-places pt at its own
    ''' distance from the pivot with the angle applied. The dart and drape rotations below use this
    ''' to move points without changing their distance from the pivot.
    ''' </summary>
    Private LegLength As Double
    Private dAngle As Double
    ''' <summary>
    ''' Centre-front neck point shared by the routines that declare no local of the same name.
    ''' DrawFrontNeckline, DrawSweetHeartNeckline, DrawTajNeckline and a few others declare locals
    ''' that hide it, so the point they compute is not the one seen by the shape routines they call.
    ''' </summary>
    Private CfNeckPt As Point2d
    ''' <summary>
    ''' Ends of the neckline opening at the dart for the jewel, pleated and Victorian shapes.
    ''' NeckBottom is a fixed offset from the neck point, and NeckTop is NeckBottom turned about
    ''' FUDartPoint by SideDartAngle, so the gap between them is the dart's width at the neckline.
    ''' </summary>
    Private NeckTop As Point2d
    Private NeckBottom As Point2d
    ''' <summary>
    ''' Passed as the last argument of FindArcInt in FrontPrincessOffShoulderNeckline; it starts at
    ''' 0.
    ''' </summary>
    Private lReturnVal As Long = 0

    ''' <summary>
    ''' Draws the front neckline for the current style. It copies the global neck and shoulder
    ''' points into locals, computes the upper dart point, selects the drawing layer and colour,
    ''' then hands off to one shape routine or to inline code chosen by udtStyle.FNeckline. Neckline
    ''' codes not listed in the Select draw nothing. gdpFNeckPt and gdpFShldPt must be set before
    ''' the call, since every shape is built from them.
    ''' </summary>
    Friend Sub DrawFrontNeckline(BustAdj As Double, SideDartAngle As Double, FinLength As Double, iLayerNum As Integer, LayerColor As Drawing.Color)
        ' This local hides the module's CfNeckPt. The inline cases below use the point computed
        ' here, while the called shape routines compute and use their own.
        Dim CfNeckPt As Point2d
        Dim FNeckPt As Point2d = New Point2d()
        Dim FShldPt As Point2d = New Point2d()
        GetCfNeckPoint(CfNeckPt)
        ' Upper dart point: X = -DartPtHorz and Y = Cf + 2.75 + FNeckPoint - DartPtVert + BustAdj.
        ' For example, DartPtHorz 3, Cf 15, FNeckPoint 0, DartPtVert 4 and BustAdj 0.5 give (-3,
        ' 14.25).
        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj

        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        FShldPt.X = gdpFShldPt.X
        FShldPt.Y = gdpFShldPt.Y
        ' Set once here, so every entity the chosen shape draws lands on iLayerNum in LayerColor
        ' unless that shape switches layers itself.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.FNeckline
            Case 7 'funnel neck
                DrawFunnelNeck(BustAdj, FNeckPt)
            Case 15 'Built up neck
                DrawBuiltUpNeck(BustAdj, FNeckPt)
            Case 8 'draped
                DrawDrapedNeckline(FShldPt, FinLength, BustAdj, FNeckPt)
            Case 31 'victorian
                DrawVictorianNeckline(FShldPt, BustAdj, FNeckPt, SideDartAngle)
            Case 24
                DrawPleatedNeckline(BustAdj, FNeckPt, SideDartAngle)
            Case 26 'Stepped neckline
                DrawSteppedNeckline(BustAdj, FNeckPt, SideDartAngle)
            Case 9 'Triangle neck
                DrawTriangleNeckline(FinLength, BustAdj, FNeckPt)
            Case 10 'Keyhole Neck
                DrawKeyholeNeckline(FinLength, BustAdj, FNeckPt)
            Case 18 'Diamond Neck
                DrawDiamondNeckline(FinLength, BustAdj, FNeckPt)

            Case 2 'scoop with Triangc waistline
                DrawScoopNeckline(FUDartPoint, FNeckPt, SideDartAngle)

            Case 28 'Jeweled Vee
                DrawJeweledVeeNeckline(FNeckPt)
            Case 17 'Vee Boat added 2/13/12
                DrawVeeBoatNeckline(FNeckPt, SideDartAngle)
            Case 3 'vee
                DrawVeeNeckline(FUDartPoint, FNeckPt, SideDartAngle)
            Case 16 'curved vee with scoop dart
                DrawCurvedVeeNeckline(FUDartPoint, FNeckPt, SideDartAngle)
            Case 27
                DrawTajNeckline(FNeckPt)
            Case 5 'sweetheart with scoop dart
                DrawSweetHeartNeckline(FUDartPoint, FNeckPt, SideDartAngle)
            Case 6 'Square with scoop dart
                DrawSquareNeckline(FUDartPoint, FNeckPt, SideDartAngle)
            Case 1, 30, 33, 37 'Jewel
                DrawJewelNeckline(BustAdj, FNeckPt, SideDartAngle)
            Case 25 'round with scoop dart
                ' Round neck. FNeckPt is turned about FUDartPoint by SideDartAngle whatever FDarts
                ' is. One arc then runs from CfNeckPt, through a point a quarter unit left of
                ' centre front, to the turned neck point.
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

                'Changed from .X = 0 to .25 so that we will consistently get an Arc.
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, FNeckPt)

                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)

                ' The circle marking goes at the arc's midpoint, found by walking half of
                ' gdFNeckLength along the same arc.
                LocatePtArc(CfNeckPt, dpP1, FNeckPt, gdFNeckLength / 2, dpP0)
                CircleMarking(dpP0)
            Case 20, 21 'Portrait and scoop same as T1104-W
                ' Draws nothing. It only stores gdpDrapedFNeckPt: the neck point turned about the
                ' shoulder point by four times SideDartAngle, so an angle of 0.05 becomes 0.2.
                LegLength = LINELENGTH(FShldPt, FNeckPt)
                LinePt(FShldPt, FNeckPt, LegLength, SideDartAngle * 4, gdpDrapedFNeckPt)
            Case 23 'T1505-W
                ' Neckline that runs from centre front to the shoulder point. The arc's middle
                ' point dpP1 sits a quarter unit left of centre front, shifted by FNeckWidth, at
                ' the centre-front neck height.
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y

                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, FShldPt)
                        LinePt(FUDartPoint, FShldPt, LegLength, SideDartAngle, FShldPt)
                End Select
                ' The arc ends at FShldPt rather than at the neck point. With FDarts 7, all three
                ' points were first turned about the dart point.
                AddArcBP(CfNeckPt, dpP1, FShldPt)
            Case 19 'T1501-W ' arc from CfNeckPt to Newneck is the same for T1501_W  and T1502-W pattern.
                'Same arc with a different dartpoint
                dpP0.X = -2 + udtSetting.FNeckWidth
                ' Two arcs meet at dpP0, a point 2 units left of centre front (plus FNeckWidth) at
                ' Cf + 0.5 + 2·BustAdj + FNeckHeight. The first arc runs out to gdpFNeckPt and the
                ' second back to CfNeckPt.
                dpP0.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight
                dpP1.X = -2.25 + udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight

                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle
                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        ' With FDarts 7 this writes the turned point into the global gdpFNeckPt
                        ' itself, so later drafting sees the moved neck point.
                        LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
                        LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)
                End Select
                AddArcBP(dpP0, dpP1, gdpFNeckPt)

                ' dpP0 is rebuilt from its formula because the block above may have turned it.
                ' Turning the fresh value again gives the same point, so the two arcs share their
                ' junction.
                dpP0.X = -2 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                'Adjust CfNeckPt for side dart angle
                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle
                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        'Changed dpP2 to CfNeckPt
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

                End Select
                AddArcBP(dpP0, dpP1, CfNeckPt)

            Case 22 'T1503-W NeckLine    'straight across between CfNeckPt and FNeckPt
                'Locate FArmcyeInt and give armhole 1/4" of fullness to ease over back
                CalcFrontUpperArmscyeInt(CfNeckPt.Y)
                ' The armhole point is found at the height of CfNeckPt. The neckline is then a
                ' straight line from centre front to that point, with both ends turned about the
                ' dart point when FDarts is 7.
                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        LegLength = LINELENGTH(FUDartPoint, gdpFArmscyeInt)
                        LinePt(FUDartPoint, gdpFArmscyeInt, LegLength, SideDartAngle, gdpFArmscyeInt)
                End Select
                AddLineBP(CfNeckPt, gdpFArmscyeInt)

            Case 4 'boat gets rectangular waistline
                DrawBoatNeckline(FUDartPoint, CfNeckPt, FNeckPt, SideDartAngle)

            Case 11 'lapel  'added 12/1/11
                ' Lapel necklines: CollarStyle 28 selects the revere routines and any other collar
                ' style selects the lapel routines. Within each, the style name "Formal Vest"
                ' picks the vest variant.
                Select Case udtStyle.CollarStyle
                    Case 28
                        Select Case udtStyle.StyleName
                            Case "Formal Vest"
                                RevereVestNeckline()
                            Case Else
                                RevereNeckline _
                                    (BustAdj, iLayerNum, LayerColor)
                        End Select
                    Case Else
                        Select Case udtStyle.StyleName
                            Case "Formal Vest"
                                LapelVestNeckline()
                            Case Else
                                LapelNeckline _
                                    (BustAdj, iLayerNum, LayerColor)
                        End Select
                End Select
            'All shawl collars are contained in modShawlCollars.vb
            Case 12
                ' Shawl collars are chosen by udtStyle.ShawlType 1 to 4; other values draw nothing
                ' here.
                Select Case udtStyle.ShawlType
                    Case 1
                        Select Case udtStyle.StyleName
                            Case "Formal Vest"
                                ShawlVestCollar()
                            Case Else
                                ShawlCollar(BustAdj, iLayerNum, LayerColor)
                        End Select
                    Case 2
                        Select Case udtStyle.StyleName
                            Case "J1105-W"
                                ShapedWingShawlCollar(BustAdj)
                            Case Else
                                WingShawlCollar _
                                    (BustAdj, iLayerNum, LayerColor)
                        End Select
                    Case 3
                        NotchedShawlCollar(BustAdj, iLayerNum,
            LayerColor)
                    Case 4
                        ScallopedShawlCollar(BustAdj, iLayerNum,
            LayerColor)
                End Select

            Case 38 'shelleyNeckline
                ShelleyNeckline(BustAdj, iLayerNum, LayerColor)
            Case 14 'Band Neck
                'Added for T1605-W push up front bags
                udtStyle.UClosure = 14
                ' UClosure was set to 14 in the global style just above. Every later reader of
                ' udtStyle.UClosure sees 14 once a band neckline has been drawn.
                BandNeckline _
                    (FinLength, BustAdj)
            Case 39 'SallyNeckline
                SallyNeckline(BustAdj, iLayerNum, LayerColor)
        End Select
    End Sub

    ''' <summary>
    ''' Draws the jewel neckline and leaves its length in gdFNeckLength and the neck point in
    ''' gdpFNeckPt. With FDarts 6 or 12, the neckline is split at the dart into a side arc ending at
    ''' NeckTop and a centre-front arc ending where NeckBottom sits. With other FDarts values it is
    ''' one arc between FNeckPt and CfNeckPt. The T1100-W, T1100-M and T1100-C style names get arc
    ''' markings instead of pattern arcs.
    ''' </summary>
    Friend Sub DrawJewelNeckline(BustAdj As Double, FNeckPt As Point2d, SideDartAngle As Double)

        Dim DartEnd As Point2d

        GetCfNeckPoint(CfNeckPt)

        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
        Select Case udtStyle.FDarts
            Case 6, 12

                ' Example: gdpFNeckPt.X = -3 and CfNeckPt.Y = 12 put NeckBottom at (-2.3125,
                ' 12.8125) and the side arc's middle point dpP1 at (-2.75, 13.75). NeckTop is
                ' overwritten below by the turned NeckBottom.
                NeckTop.X = gdpFNeckPt.X + 0.6875
                NeckTop.Y = CfNeckPt.Y + 0.8125
                dpP1.X = gdpFNeckPt.X + 0.25
                dpP1.Y = CfNeckPt.Y + 1.75
                Select Case udtStyle.FDarts
                    Case 6
                        NeckBottom.X = gdpFNeckPt.X + 0.6875
                        NeckBottom.Y = CfNeckPt.Y + 0.8125
                        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
                        ' NeckTop becomes NeckBottom turned about FUDartPoint by SideDartAngle,
                        ' which opens the dart at the neckline. dpP1 and FNeckPt are turned the
                        ' same way, so the side arc moves with the dart.
                        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                        ' Dart legs are drawn only when giComponentFlag is 1. They run from both
                        ' neckline ends to the end point TrueDartEnd derives from the two ends, a
                        ' centre-front point and the dart point.
                        If giComponentFlag = 1 Then
                            If udtStyle.FDarts = 6 Then
                                dpP0.X = 0
                                dpP0.Y = CfNeckPt.Y
                                TrueDartEnd(NeckTop, NeckBottom, dpP0, FUDartPoint, DartEnd)
                                DrawDartLeg(NeckTop, DartEnd)
                                DrawDartLeg(NeckBottom, DartEnd)
                            End If
                        End If

                    Case 12
                        NeckBottom.X = gdpFNeckPt.X + 0.6875
                        NeckBottom.Y = CfNeckPt.Y + 0.8125
                        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
                        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)

                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                End Select
                Select Case udtStyle.FDarts
                    Case 12
                        ' FDarts 12 publishes the dart ends in gdpNeckTop and gdpNeckBottom. It
                        ' draws the side arc on layer 102 unless giComponentFlag is 2, then sets
                        ' layer 100 for the markings.
                        gdpNeckTop.X = NeckTop.X
                        gdpNeckTop.Y = NeckTop.Y
                        gdpNeckBottom.X = NeckBottom.X
                        gdpNeckBottom.Y = NeckBottom.Y
                        If giComponentFlag <> 2 Then
                            gActiveCAD.SetLayer(-1, 102)
                            gActiveCAD.SetColor(-1, colUSFront)
                        End If
                        NeckTop.X = NeckTop.X
                        NeckTop.Y = NeckTop.Y
                        AddArcBP(NeckTop, dpP1, FNeckPt)
                        gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
                        'Markings appear on pattern layer
                        gActiveCAD.SetLayer(-1, 100)
                        gActiveCAD.SetColor(-1, colUFront)
                    Case Else
                        'NeckTop is adjusted in this case for jewel neckline
                        'NOTE:FOR JEWEL, WE WANT TO CHANGE ONLY THE DISTANCE AND ANGLE FROM NECKTOP TO WAISTLINE DART POINT;
                        'NOT THE POINT ADJUSTED BY JEWELWIDTH AND JEWELHEIGHT.
                        NeckTop.X = NeckTop.X
                        NeckTop.Y = NeckTop.Y
                        Select Case udtStyle.StyleName
                            Case "T1100-W", "T1100-M", "T1100-C" '3/25/10
                                DrawArcMarkings(NeckTop, dpP1, FNeckPt)
                            Case Else
                                AddArcBP(NeckTop, dpP1, FNeckPt)
                        End Select

                        gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
                End Select
                ' With giComponentFlag 2 the centre-front arc goes on layer 129; otherwise it
                ' stays on whatever layer is current.
                If giComponentFlag = 2 Then 'Draw Till Line
                    gActiveCAD.SetLayer(-1, 129)
                    gActiveCAD.SetColor(-1, colFacingFront)
                End If
                ' The centre-front arc ends at NeckBottom's untouched position (dpP2), not at the
                ' turned NeckTop, so the dart gap stays open between the two arcs.
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                dpP2.X = gdpFNeckPt.X + 0.6875
                dpP2.Y = CfNeckPt.Y + 0.8125
                Select Case udtStyle.StyleName
                    Case "T1100-W", "T1100-M", "T1100-C"
                        DrawArcMarkings(CfNeckPt, dpP1, dpP2)
                    Case Else
                        AddArcBP(CfNeckPt, dpP1, dpP2)
                End Select

                ' The total neck length is the sum of both arcs and excludes the dart gap.
                gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, dpP1, dpP2)
            ' Within this branch FDarts is already 7, so the inner Select always turns CfNeckPt,
            ' dpP1 and FNeckPt about the dart point before the single arc is drawn.
            Case 7
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle for DIRDart4
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                End Select

                'NOTE: REversed the order of CfNeckPt and FNeckpt
                AddArcBP(FNeckPt, dpP1, CfNeckPt)

                gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
            Case Else
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                Select Case udtStyle.StyleName
                    Case "T1100-W", "T1100-M", "T1100-C"  '3/25/10
                        DrawArcMarkings(FNeckPt, dpP1, CfNeckPt)
                    Case Else
                        'NOTE: REversed the order of CfNeckPt and FNeckpt
                        AddArcBP(FNeckPt, dpP1, CfNeckPt)
                End Select
                gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
        End Select
        ' Writes the neck point back to the global. A caller that passes another point, such as
        ' the raglan mid-neck point, leaves that point in gdpFNeckPt.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub

    ''' <summary>
    ''' Draws a jeweled vee: a short arc from a centre-front junction dpP0 out to FNeckPt, then a
    ''' straight line from dpP0 to CfNeckPt. For closures 0 and 5, when the front is not flared,
    ''' FDarts is not 7 and the garment type is not 5, the line is drawn as the centre front. In
    ''' that case a seam allowance is added along it if SeamAll is positive.
    ''' </summary>
    Friend Sub DrawJeweledVeeNeckline(FNeckPt As Point2d)

        'July 18 added BExtension
        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        'Get neckline Arcs

        'First calculate the center front location (The same as in Center front)
        dpP0.X = -1 + udtSetting.FNeckWidth
        ' With FNeckWidth and FNeckHeight at 0 and Cf 15, dpP0 is (-1, 14.5). The arc's middle
        ' point is FNeckPt lowered by a quarter unit in Y.
        dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight

        'Draw a small arc from dpP0 to the original FNeckPt(Modified by Jewelwidth and Jewelheight)
        dpP1.X = FNeckPt.X
        dpP1.Y = FNeckPt.Y - 0.25
        AddArcBP(dpP0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
        Select Case udtStyle.UClosure
            Case 0, 5  'Center front
                If giGarmentType = 5 Or udtStyle.FDarts = 7 Then
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                    AddLineBP(dpP0, CfNeckPt)
                Else
                    'Draw a line from dpP0 to the CfNeck point (Minus cfextension)
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                    If gbFlareCf Then
                        AddLineBP(dpP0, CfNeckPt)

                    Else
                        DrawCF(dpP0, CfNeckPt)
                        ' Seam allowance along the straight edge. P0 and P1 are points SeamAll in
                        ' from each end, pushed SeamAll off the edge at gdRAngle, so P0–P1 runs
                        ' parallel to it. Its intersection with the vertical at X = FExtension
                        ' gives Int1, where the allowance meets the extension. The remaining calls
                        ' close the ends with short seam lines.
                        If udtSetting.SeamAll > 0 Then 'Removed conditions 3/25/10
                            'Procedure to draw seam allowance on a curve
                            Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                            LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                            Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                            LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            dpP1.X = FExtension
                            dpP1.Y = 0
                            FindInt(P0, P1, dpP0, dpP1, Int1)
                            DrawHemlineSeam(P0, Int1)
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            DrawCF(dpP0, Int1)
                            Locate(P0, P1, -udtSetting.SeamAll, P1)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            DrawHemlineSeam(P0, P1)
                        End If
                    End If

                End If

            ' Other closures get the plain line from dpP0 to CfNeckPt, with no seam allowance.
            Case Else
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
                AddLineBP(dpP0, CfNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a scoop: an arc from CfNeckPt to a join point, then a straight line from the join
    ''' point to FNeckPt, with both summed into gdFNeckLength. With FDarts 6 the straight line is
    ''' turned about the dart point, and dart legs are drawn at the join.
    ''' </summary>
    Friend Sub DrawScoopNeckline(FUDartPoint As Point2d, FNeckPt As Point2d, SideDartAngle As Double)

        Dim JoinPt As Point2d
        Dim LineEnd As Point2d
        Dim MidPt As Point2d
        GetCfNeckPoint(CfNeckPt)

        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y

        ' Join point example: FNeckPt.X = -3, CfNeckPt.Y = 12 and zero width and height settings
        ' give (-2.3125, 13.8125).
        JoinPt.X = FNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        JoinPt.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4
                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                LegLength = LINELENGTH(FUDartPoint, JoinPt)
                LinePt(FUDartPoint, JoinPt, LegLength, SideDartAngle, JoinPt)
        End Select

        AddArcBP(CfNeckPt, dpP1, JoinPt)
        gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, JoinPt)
        Select Case udtStyle.FDarts
            Case 6
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

                LegLength = LINELENGTH(FUDartPoint, JoinPt)
                ' LineEnd is the join point turned by SideDartAngle. The gap between LineEnd and
                ' JoinPt is the dart opening at the neckline.
                LinePt(FUDartPoint, JoinPt, LegLength, SideDartAngle, LineEnd)
                If giComponentFlag = 1 Then
                    ' TrueDartEnd writes its result into FUDartPoint, so the dart legs below end
                    ' at the point it returns rather than at the one passed in.
                    TrueDartEnd(LineEnd, JoinPt, CfNeckPt, FUDartPoint, FUDartPoint)
                    Select Case udtStyle.FDartShape
                        Case 1 'Curved vertical
                            ' Curved legs: each leg's middle control point is the leg's midpoint
                            ' pushed 0.25 sideways. The two legs use opposite signs of gdRAngle
                            ' for that push.
                            LocateMid(FUDartPoint, LineEnd, MidPt)
                            LegLength = LINELENGTH(FUDartPoint, MidPt)
                            LinePt(MidPt, FUDartPoint, LegLength, -gdRAngle, dpP2)
                            Locate(MidPt, dpP2, 0.25, dpP2)
                            DrawCurvedUpperDartLeg(FUDartPoint, dpP2, LineEnd)
                            LocateMid(FUDartPoint, JoinPt, MidPt)
                            LegLength = LINELENGTH(FUDartPoint, MidPt)
                            LinePt(MidPt, FUDartPoint, LegLength, gdRAngle, dpP2)
                            Locate(MidPt, dpP2, 0.25, dpP2)
                            DrawCurvedUpperDartLeg(FUDartPoint, dpP2, JoinPt)

                        Case Else
                            DrawDartLeg(LineEnd, FUDartPoint)
                            DrawDartLeg(JoinPt, FUDartPoint)
                    End Select
                End If

                AddLineBP(FNeckPt, LineEnd)
                ' JoinPt takes the turned end, so the length added below is measured along the
                ' line actually drawn.
                JoinPt = LineEnd

            Case 7
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                AddLineBP(FNeckPt, JoinPt)

            Case Else
                AddLineBP(FNeckPt, JoinPt)

        End Select

        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

        ' Adds the straight segment to the arc length computed above.
        gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, JoinPt)

    End Sub

    ''' <summary>
    ''' Draws a vee as a straight line to FNeckPt from the centre front, which is at X = FExtension
    ''' for closures 0 and 5 and at CfNeckPt otherwise. For closures 0 and 5 without flare, the line
    ''' is a centre-front marking and can get an offset seam line that runs to the extension.
    ''' </summary>
    Friend Sub DrawVeeNeckline(FUDartPoint As Point2d, FNeckPt As Point2d, SideDartAngle As Double)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        Select Case udtStyle.UClosure
            Case 0, 5
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle for DIRDart4
                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                End Select
                If gbFlareCf Then
                    AddLineBP(dpP0, FNeckPt)
                Else
                    'Vee neckline 11 is being allowed for Drapey.
                    Select Case udtStyle.StyleName
                        ' The T1107-W style draws nothing for this neckline and leaves
                        ' gdFNeckLength untouched.
                        Case "T1107-W" '2/22/10
                        Case Else
                            ' The markings call is used unless FDarts is 7 or the garment type is
                            ' 5; those two get an ordinary pattern line.
                            If udtStyle.FDarts <> 7 And giGarmentType <> 5 Then
                                DrawMarkings(dpP0, FNeckPt)
                            Else
                                AddLineBP(dpP0, FNeckPt)

                            End If
                            gdFNeckLength = LINELENGTH(dpP0, FNeckPt)
                            ' Seam allowance is added only when SeamAll is positive, there is no
                            ' centre-front box pleat, FDarts is not 7 and the garment type is not
                            ' 5. The construction matches the jeweled vee's, with the gdRAngle
                            ' signs flipped to suit this edge's direction.
                            If udtSetting.SeamAll > 0 And Not udtStyle.CFBoxPleat And udtStyle.FDarts <> 7 And giGarmentType <> 5 Then
                                Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                                LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)
                                Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                                LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = 0
                                FindInt(P0, P1, dpP0, dpP1, Int1)
                                DrawHemlineSeam(P1, Int1)
                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y
                                DrawCF(dpP0, Int1)
                                Locate(P1, P0, -udtSetting.SeamAll, P0)
                                DrawHemlineSeam(P1, P0)
                                LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                                DrawHemlineSeam(P0, P1)

                            End If

                    End Select
                End If
            Case Else
                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle for DIRDart4
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

                End Select
                AddLineBP(CfNeckPt, FNeckPt)
                gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)
        End Select
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub

    ''' <summary>
    ''' Draws a curved vee as one arc from the centre front to FNeckPt. The arc's middle point is
    ''' 0.25 less in X and 0.25 more in Y than the start, shifted by FNeckWidth and FNeckHeight. For
    ''' closures 0 and 5, when the front is not flared, FDarts is not 7 and the garment type is not
    ''' 5, the arc becomes markings and a curved seam allowance is added.
    ''' </summary>
    Friend Sub DrawCurvedVeeNeckline(FUDartPoint As Point2d, FNeckPt As Point2d, SideDartAngle As Double)

        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        Select Case udtStyle.UClosure
            Case 0, 5

                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle for DirDart4
                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                End Select
                If gbFlareCf Then
                    ' Example: FExtension 1 and CfNeckPt.Y 12 give dpP0 (1, 12) and, with zero
                    ' settings, dpP1 (0.75, 12.25). gdFNeckLength is not set on the flared path.
                    dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                    dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
                    AddArcBP(dpP0, dpP1, FNeckPt)
                Else
                    'Used FDARTS = 7 for DirDart4 and DirDart5
                    dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                    dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
                    If udtStyle.FDarts = 7 Or giGarmentType = 5 Then
                        AddArcBP(dpP0, dpP1, FNeckPt)

                    Else 'Reversed markings and arc to account for pointed sleeve facing.
                        DrawArcMarkings(dpP0, dpP1, FNeckPt)

                        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
                        If udtSetting.SeamAll > 0 And udtStyle.FDarts <> 7 And giGarmentType <> 5 Then
                            dpP1.X = dpP0.X - 0.25 + udtSetting.FNeckWidth
                            dpP1.Y = dpP0.Y + 0.25 + udtSetting.FNeckHeight
                            ' P2 is the point 3 units along the arc, pushed SeamAll off the arc at
                            ' gdRAngle, using the point 3 - SeamAll along for direction. It
                            ' becomes the middle point of the curved seam line.
                            LocatePtArc(dpP0, dpP1, FNeckPt, 3.0#, P2)
                            LocatePtArc(dpP0, dpP1, FNeckPt, 3.0# - udtSetting.SeamAll, P3)
                            LinePt(P2, P3, udtSetting.SeamAll, gdRAngle, P2)
                            Locate(dpP0, FNeckPt, udtSetting.SeamAll, P0)
                            LinePt(dpP0, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            Locate(FNeckPt, dpP0, udtSetting.SeamAll, P1)
                            LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                            ' The curved seam allowance ends on the extension edge, SeamAll beyond
                            ' the centre-front neck height in Y.
                            Int1.X = FExtension
                            Int1.Y = CfNeckPt.Y + udtSetting.SeamAll
                            DrawHemlineSeamCurve(P1, P2, Int1)
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            DrawCF(dpP0, Int1)
                            Locate(P1, P0, -udtSetting.SeamAll, P0)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            DrawHemlineSeam(P0, P1)

                        End If
                    End If
                End If
            Case Else
                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle for DIRDart4
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                        dpP1.X = 0
                        dpP1.Y = CfNeckPt.Y
                        LegLength = LINELENGTH(FUDartPoint, dpP1)
                        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP0)
                End Select
                ' Other closures: the arc starts at CfNeckPt itself. Closures 1 and 2 add a
                ' straight extension from CfNeckPt out to X = FExtension.
                dpP1.X = CfNeckPt.X - 0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + 0.25 + udtSetting.FNeckHeight
                AddArcBP(CfNeckPt, dpP1, FNeckPt)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, FNeckPt)
                Select Case udtStyle.UClosure
                    Case 1, 2
                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y
                        AddLineBP(CfNeckPt, dpP1)
                End Select
        End Select
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub

    ''' <summary>
    ''' Draws a sweetheart: a straight line from FNeckPt to a join point, then an arc from the join
    ''' point to CfNeckPt. Closures 0 and 5 draw both as hemline edges unless FDarts is 7 or the
    ''' garment type is 5. With seam allowance, they also add offset seam lines.
    ''' </summary>
    Friend Sub DrawSweetHeartNeckline(FUDartPoint As Point2d, FNeckPt As Point2d, SideDartAngle As Double)

        Dim CfNeckPt As Point2d
        Dim TrainsJoinPt As Point2d
        Dim SeamCvPt As Point2d
        Dim ChestCvPt As Point2d
        'Must initialize ArcInt to -1 instead of 0.  0 is taken as the thread identifier for the first thread.
        Dim ArcInt As Long = -1
        GetCfNeckPoint(CfNeckPt)
        ' Join point example: gdpFNeckPt.X = -3, Cf 15, FNeckDepth 5 and zero width and height
        ' settings give (-2.5, 11).
        TrainsJoinPt.X = gdpFNeckPt.X + 0.5
        TrainsJoinPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
        TrainsJoinPt.X = TrainsJoinPt.X + udtSetting.FNeckWidth
        TrainsJoinPt.Y = TrainsJoinPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                LegLength = LINELENGTH(FUDartPoint, TrainsJoinPt)
                LinePt(FUDartPoint, TrainsJoinPt, LegLength, SideDartAngle, TrainsJoinPt)
        End Select
        Select Case udtStyle.UClosure
            Case 0, 5
                If udtStyle.FDarts = 7 Or giGarmentType = 5 Then
                    AddLineBP(FNeckPt, TrainsJoinPt)
                Else
                    DrawHemline(FNeckPt, TrainsJoinPt)
                End If
            Case Else
                AddLineBP(FNeckPt, TrainsJoinPt)
        End Select
        Dim NeckLinePt As Point2d = FNeckPt
        ' Fixed point (0, 20), handed to FindArcInt together with CfNeckPt when the end of the
        ' seam curve is found.
        ChestCvPt.X = 0
        ChestCvPt.Y = 20
        ' P1 is the arc's middle point. With FDarts 7 it lies 0.25 off the join point at gdRAngle
        ' to the straight edge; otherwise it lies 0.25 further along X.
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4
                Locate(TrainsJoinPt, FNeckPt, 0.25, P1)
                LinePt(TrainsJoinPt, P1, 0.25, -gdRAngle, P1)
                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
            Case Else
                P1.X = TrainsJoinPt.X + 0.25
                P1.Y = TrainsJoinPt.Y
        End Select
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            If udtStyle.FDarts = 7 Or giGarmentType = 5 Then
                AddArcBP(TrainsJoinPt, P1, CfNeckPt)

            Else
                DrawHemlineCurve(TrainsJoinPt, P1, CfNeckPt)

            End If
        Else
            AddArcBP(TrainsJoinPt, P1, CfNeckPt)
        End If
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            If udtSetting.SeamAll > 0 And Not udtStyle.CFBoxPleat And udtStyle.FDarts <> 7 And giGarmentType <> 5 Then
                LocatePtArc(CfNeckPt, P1, TrainsJoinPt, udtSetting.SeamAll, P0)
                LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, SeamCvPt)
                Locate(TrainsJoinPt, FNeckPt, udtSetting.SeamAll, P0)
                LinePt(P0, TrainsJoinPt, udtSetting.SeamAll, gdRAngle, TrainsJoinPt)
                Locate(FNeckPt, TrainsJoinPt, udtSetting.SeamAll, P1)
                LinePt(FNeckPt, P1, udtSetting.SeamAll, gdRAngle, FNeckPt)
                P1.X = TrainsJoinPt.X + 0.25
                P1.Y = TrainsJoinPt.Y
                ' FindArcInt receives SeamCvPt as both an input and an output, so the end of the
                ' seam curve is refined in place; ArcInt is its last argument.
                FindArcInt(ChestCvPt, CfNeckPt, SeamCvPt, P1, TrainsJoinPt, Int1, SeamCvPt, ArcInt)
                DrawHemlineSeam(FNeckPt, TrainsJoinPt)
                DrawHemlineSeamCurve(TrainsJoinPt, P1, SeamCvPt)
                DrawCF(CfNeckPt, SeamCvPt)
                Locate(FNeckPt, TrainsJoinPt, -udtSetting.SeamAll, P0)
                DrawHemlineSeam(FNeckPt, P0)
                LinePt(FNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                Locate(P0, P1, udtSetting.SeamAll, P1)
                DrawHemlineSeam(P0, P1)

            End If
        End If
        ' If the seam block ran, FNeckPt was overwritten there with its offset position, so
        ' gdpFNeckPt takes the neckline point saved before that block.
        gdpFNeckPt.X = NeckLinePt.X
        gdpFNeckPt.Y = NeckLinePt.Y
    End Sub

    ''' <summary>
    ''' Draws a square neckline as two straight lines meeting at a corner: FNeckPt to the corner,
    ''' and the corner to the centre-front point at X = 0. Only the first segment counts in
    ''' gdFNeckLength.
    ''' </summary>
    Friend Sub DrawSquareNeckline(FUDartPoint As Point2d, FNeckPt As Point2d, SideDartAngle As Double)

        GetCfNeckPoint(CfNeckPt)
        ' Corner example: gdpFNeckPt.X = -3 with zero width and height settings gives (-2,
        ' CfNeckPt.Y).
        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4
                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(FNeckPt, dpP1)
        gdFNeckLength = LINELENGTH(FNeckPt, dpP1)
        ' The corner is rebuilt from its formula because the block above may have turned dpP1.
        ' Turning the fresh value again gives the same corner, so both segments meet.
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y
        dpP1.X = gdpFNeckPt.X + 1 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4

                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub

    'new T1100-W 2/13/12
    Friend Sub DrawVeeBoatNeckline(FNeckPt As Point2d, SideDartAngle As Double)
        ' Draws a vee boat: an arc from a junction one unit left of centre front out to
        ' gdpFNeckPt, then a straight line from the junction to CfNeckPt. Closures 0 and 5 also
        ' get a seam allowance on that line when the front is not flared.
        GetExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        ' Same dart point formula as elsewhere but without a BustAdj term, since this routine
        ' receives no bust adjustment.
        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert
        ' Example: Cf 15 with zero settings gives the junction (-1, 15.5) and the arc's middle
        ' point (-1.25, 15.5).
        dpP0.X = -1 + udtSetting.FNeckWidth
        dpP0.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight

        dpP1.X = -1.25 + udtSetting.FNeckWidth
        dpP1.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4
                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
                LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)

        End Select
        AddArcBP(dpP0, dpP1, gdpFNeckPt)
        Select Case udtStyle.UClosure
            Case 0, 5
                If giGarmentType = 5 Or udtStyle.FDarts = 7 Then
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight
                    Select Case udtStyle.FDarts
                        Case 7 'Adjust for side dart angle for DirDart4
                            LegLength = LINELENGTH(FUDartPoint, dpP0)
                            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                            LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                            LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                    End Select
                    AddLineBP(dpP0, CfNeckPt)
                Else
                    'Draw a line from dpP0 to the CfNeck point (Minus cfextension)
                    dpP0.X = -1 + udtSetting.FNeckWidth
                    dpP0.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight
                    Select Case udtStyle.FDarts
                        Case 7 'Adjust for side dart angle for DirDart4
                            LegLength = LINELENGTH(FUDartPoint, dpP0)
                            LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                            LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                            LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                    End Select

                    If gbFlareCf Then
                        AddLineBP(dpP0, CfNeckPt)

                    Else
                        DrawCF(dpP0, CfNeckPt)
                        If udtSetting.SeamAll > 0 Then 'Removed conditions 3/25/10
                            'Procedure to draw seam allowance on a curve
                            Locate(dpP0, CfNeckPt, udtSetting.SeamAll, P0)
                            LinePt(dpP0, P0, udtSetting.SeamAll, gdRAngle, P0)
                            Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P1)
                            LinePt(CfNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            dpP1.X = FExtension
                            dpP1.Y = 0
                            FindInt(P0, P1, dpP0, dpP1, Int1)
                            DrawHemlineSeam(P0, Int1)
                            dpP0.X = FExtension
                            dpP0.Y = CfNeckPt.Y
                            DrawCF(dpP0, Int1)
                            Locate(P0, P1, -udtSetting.SeamAll, P1)
                            DrawHemlineSeam(P1, P0)
                            LinePt(P1, P0, udtSetting.SeamAll, -gdRAngle, P0)
                            DrawHemlineSeam(P0, P1)
                        End If
                    End If
                End If
            Case Else
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + udtSetting.FNeckHeight
                Select Case udtStyle.FDarts
                    Case 7 'Adjust for side dart angle for DirDart4
                        LegLength = LINELENGTH(FUDartPoint, dpP0)
                        LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                End Select
                AddLineBP(dpP0, CfNeckPt)
        End Select
        ' Sets gdpFNeckPt from the FNeckPt argument, replacing the point the FDarts 7 block may
        ' have turned above.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub

    ''' <summary>
    ''' Draws a Taj neckline as two arcs joined at BustPt, one from BustPt to FNeckPt and one from
    ''' CfNeckPt to BustPt, and adds both to gdFNeckLength. For closures 0 and 5 outside garment
    ''' type 5, the centre-front arc is drawn as a hemline curve. With seam allowance it also gets
    ''' an offset seam curve.
    ''' </summary>
    Friend Sub DrawTajNeckline(FNeckPt As Point2d)
        Dim BustPt As Point2d
        Dim CfNeckPt As Point2d
        Dim SeamCvPt As Point2d
        Dim BustSeamPt As Point2d
        Dim ArcInt As Long = -1
        GetCfNeckPoint(CfNeckPt)
        Dim ChestCvPt As Point2d
        ChestCvPt.X = 0
        ChestCvPt.Y = 20

        ' BustPt sits halfway between the heights of the neck point and the centre-front neck
        ' point. Example: gdpFNeckPt.X = -3, FNeckPt.Y = 18, CfNeckPt.Y = 12 and zero settings
        ' give (-2.25, 15), with the arc's middle point at (-2.5, 15.25).
        BustPt.X = gdpFNeckPt.X + 0.75 + udtSetting.FNeckWidth
        BustPt.Y = FNeckPt.Y - (FNeckPt.Y - CfNeckPt.Y) / 2 + udtSetting.FNeckHeight
        dpP1.X = gdpFNeckPt.X + 0.5
        dpP1.Y = BustPt.Y + 0.25
        AddArcBP(BustPt, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(BustPt, dpP1, FNeckPt)
        P1.X = 0
        P1.Y = CfNeckPt.Y + 0.25

        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            If giGarmentType = 5 Then
                AddArcBP(CfNeckPt, P1, BustPt)

            Else
                DrawHemlineCurve(CfNeckPt, P1, BustPt)

            End If
        Else

            AddArcBP(CfNeckPt, P1, BustPt)
        End If
        gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, P1, BustPt)
        If udtStyle.UClosure = 0 Or udtStyle.UClosure = 5 Then
            If udtSetting.SeamAll > 0 And Not udtStyle.CFBoxPleat And giGarmentType <> 5 Then
                ' SeamCvPt and BustSeamPt are the arc's ends pushed SeamAll off the curve. P1 is
                ' rebuilt as the offset middle point before FindArcInt refines SeamCvPt. The seam
                ' curve then runs from BustSeamPt through Int1 to SeamCvPt.
                LocatePtArc(CfNeckPt, P1, BustPt, udtSetting.SeamAll, P0)
                LinePt(CfNeckPt, P0, udtSetting.SeamAll, -gdRAngle, SeamCvPt)
                LocatePtArc(BustPt, P1, CfNeckPt, udtSetting.SeamAll, P0)
                LinePt(BustPt, P0, udtSetting.SeamAll, gdRAngle, BustSeamPt)
                LocatePtArc(CfNeckPt, P1, BustPt, udtSetting.SeamAll, P0)
                LinePt(P0, CfNeckPt, udtSetting.SeamAll, gdRAngle, P1)
                FindArcInt(ChestCvPt, CfNeckPt, SeamCvPt, P1, BustPt, Int1, SeamCvPt, ArcInt)
                LocatePtArc(BustSeamPt, SeamCvPt, P1, udtSetting.SeamAll, Int1)
                DrawHemlineSeamCurve(BustSeamPt, Int1, SeamCvPt)
                DrawCF(CfNeckPt, SeamCvPt)

            End If
        End If
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y
    End Sub

    ''' <summary>
    ''' Draws a boat neckline as one arc from the given centre-front point, through a point a
    ''' quarter unit left of centre front, to gdpFNeckPt. With FDarts 7, the three points are turned
    ''' about the dart point first, including the global gdpFNeckPt.
    ''' </summary>
    Friend Sub DrawBoatNeckline(FUDartPoint As Point2d, CfNeckPt As Point2d, FNeckPt As Point2d, SideDartAngle As Double)

        dpP1.X = -0.25 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4
                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)

                LegLength = LINELENGTH(FUDartPoint, gdpFNeckPt)
                LinePt(FUDartPoint, gdpFNeckPt, LegLength, SideDartAngle, gdpFNeckPt)

                AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)

            Case Else
                AddArcBP(CfNeckPt, dpP1, gdpFNeckPt)
        End Select

        ' Sets gdpFNeckPt from FNeckPt, replacing the value the rotation above may have written.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    ''' <summary>
    ''' Draws a triangle neckline. A small arc runs from the top of the centre-front opening to
    ''' FNeckPt, and closures 0, 1, 3 and 5 get a centre-front line down the opening. Two straight
    ''' lines then meet at (-3, CfNeckPt.Y). gdpFNeckPt is left unchanged.
    ''' </summary>
    Friend Sub DrawTriangleNeckline(FrontFinLength As Double, BustAdj As Double, FNeckPt As Point2d)

        GetCfNeckPoint(CfNeckPt)
        'CfNeckpt now depends on CfOutseam for the jacket.
        If udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength Then CfNeckPt.Y = FrontFinLength + 1 Else _
            If udtSetting.FNeckDepth < 3 Then CfNeckPt.Y = udtMeas.Cf - 3
        dpP0.X = 0
        ' The opening runs from Cf + 2·BustAdj - 0.5 to Cf + 2·BustAdj - (ButtonWidth + 1). With
        ' Cf 15, BustAdj 0.5 and ButtonWidth 1 that is 15.5 to 14.
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        dpP1.X = -0.25

        dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        AddArcBP(dpP0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
        Select Case udtStyle.UClosure
            Case 0, 1, 3, 5
                DrawCF(dpP0, dpP1)
        End Select
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
        dpP1.X = -3
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)
        dpP1.X = -3
        dpP1.Y = CfNeckPt.Y
        AddLineBP(CfNeckPt, dpP1)
        DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj)

    End Sub

    ''' <summary>
    ''' Draws a keyhole: the same opening arc as the triangle neckline, with the opening marked as
    ''' centre front only for closures 1 and 3. It then adds an arc from the bottom of the opening
    ''' to CfNeckPt, whose middle point is offset by (-0.25, +0.25) from CfNeckPt.
    ''' </summary>
    Friend Sub DrawKeyholeNeckline(FrontFinLength As Double, BustAdj As Double, FNeckPt As Point2d)

        GetCfNeckPoint(CfNeckPt)
        'CfNeckpt now depends on CfOutseam for the jacket.
        If udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength Then CfNeckPt.Y = FrontFinLength + 1 Else _
            If udtSetting.FNeckDepth < 3 Then CfNeckPt.Y = udtMeas.Cf - 3
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        dpP1.X = -0.25

        dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        AddArcBP(dpP0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
        Select Case udtStyle.UClosure
            Case 1, 3

                DrawCF(dpP0, dpP1)
            Case Else

                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y + 0.25
        AddArcBP(dpP0, dpP1, CfNeckPt)
        DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj)

    End Sub

    ''' <summary>
    ''' Draws a diamond: like the triangle neckline, but its point sits halfway between the bottom
    ''' of the opening and CfNeckPt, shifted by FNeckWidth and FNeckHeight.
    ''' </summary>
    Friend Sub DrawDiamondNeckline(FrontFinLength As Double, BustAdj As Double, FNeckPt As Point2d)

        Dim ButtonLength As Double
        GetCfNeckPoint(CfNeckPt)
        'CfNeckpt now depends on CfOutseam for the jacket.
        If udtMeas.Cf - udtSetting.FNeckDepth < FrontFinLength Then CfNeckPt.Y = FrontFinLength + 1 Else _
            If udtSetting.FNeckDepth < 3 Then CfNeckPt.Y = udtMeas.Cf - 3


        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        AddArcBP(dpP0, dpP1, FNeckPt)
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
        Select Case udtStyle.UClosure
            Case 1, 3
                DrawCF(dpP0, dpP1)
            Case Else
                AddLineBP(dpP0, dpP1)
        End Select

        ' Example: Cf 15, BustAdj 0.5 and ButtonWidth 1 put the bottom of the opening at 14. With
        ' CfNeckPt.Y 10, ButtonLength is 2 and the point lands at (-3, 12).
        ButtonLength = (udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1) - CfNeckPt.Y) / 2

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
        dpP1.X = -3 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + ButtonLength + udtSetting.FNeckHeight
        AddLineBP(dpP0, dpP1)
        dpP1.X = -3 + udtSetting.FNeckWidth
        dpP1.Y = CfNeckPt.Y + ButtonLength + udtSetting.FNeckHeight
        AddLineBP(CfNeckPt, dpP1)
        DrawTriangleNeckButtonExtension(CfNeckPt, BustAdj)
    End Sub
    'T1008-W and T1201-W
    Private Sub DrawTriangleNeckButtonExtension(CfNeckPt As Point2d, BustAdj As Double)
        ' Draws the button extension for the triangle, keyhole and diamond necklines. Its width is
        ' half the button width plus a correction: 0.25 below a button width of 0.75, and 0.5 from
        ' there up. Width 1 gives 1.0 and width 0.5 gives 0.5. Closures other than 0, 1, 3 and 5
        ' draw nothing.
        Dim ExtensionforCorrection As Double
        Dim ButtoningExtension As Double
        If udtSetting.ButtonWidth < 0.75 Then ExtensionforCorrection = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then ExtensionforCorrection = 0.5

        ' Only closure 1 has the width set before the neck line. For closures 0, 3 and 5,
        ' ButtoningExtension is still 0 at that line and is set just after it for the opening
        ' lines.
        If udtStyle.UClosure = 1 Then ButtoningExtension = udtSetting.ButtonWidth / 2 + ExtensionforCorrection

        Select Case udtStyle.UClosure
            Case 0, 1, 3, 5

                dpP1.X = ButtoningExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(CfNeckPt, dpP1)
                If udtStyle.UClosure = 0 Or udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Then ButtoningExtension = udtSetting.ButtonWidth / 2 + ExtensionforCorrection
                dpP0.X = ButtoningExtension
                dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                dpP1.X = ButtoningExtension
                dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                dpP1.X = ButtoningExtension
                dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
                dpP1.X = ButtoningExtension
                dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - (udtSetting.ButtonWidth + 1)
                AddLineBP(dpP0, dpP1)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a stepped neckline as five straight segments forming a staircase from FNeckPt to
    ''' centre front. The steps fall at 30% and 67% of the X and Y distances between the neck point
    ''' and the centre-front neck. With FDarts 7, every segment's ends are turned about the dart
    ''' point.
    ''' </summary>
    Friend Sub DrawSteppedNeckline(BustAdj As Double, FNeckPt As Point2d, SideDartAngle As Double)

        GetCfNeckPoint(CfNeckPt)
        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
        'DartLeg   CF neck to the NeckInt2...The point where the dart meets the neckline
        Dim HorzLength As Double = gdpFNeckPt.Y - CfNeckPt.Y
        Dim VertLength As Double = Math.Abs(gdpFNeckPt.X)
        dpP1.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        dpP1.Y = gdpFNeckPt.Y - (HorzLength * 0.3)
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4

                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(FNeckPt, dpP1)

        ' Each segment rebuilds its start from the formula instead of reusing the turned end of
        ' the previous segment. Turning the same value again yields the same point, so the
        ' segments join.
        dpP0.X = gdpFNeckPt.X + udtSetting.FNeckWidth
        dpP0.Y = gdpFNeckPt.Y - (HorzLength * 0.3)

        dpP1.X = gdpFNeckPt.X + VertLength * 0.3
        dpP1.Y = gdpFNeckPt.Y - HorzLength * 0.3
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4

                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        '      Segment from NeckInt2 to NeckInt3
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdpFNeckPt.X + VertLength * 0.3
        dpP0.Y = gdpFNeckPt.Y - HorzLength * 0.3
        dpP1.X = gdpFNeckPt.X + VertLength * 0.3
        dpP1.Y = gdpFNeckPt.Y - HorzLength * 0.67
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4

                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdpFNeckPt.X + VertLength * 0.3
        dpP0.Y = gdpFNeckPt.Y - HorzLength * 0.67
        dpP1.X = gdpFNeckPt.X + VertLength * 0.67
        dpP1.Y = gdpFNeckPt.Y - HorzLength * 0.67
        'From NeckInt3 to NeckInt4
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4

                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdpFNeckPt.X + VertLength * 0.67
        dpP0.Y = gdpFNeckPt.Y - HorzLength * 0.67
        dpP1.X = gdpFNeckPt.X + VertLength * 0.67
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        'From Neckint4  to NeckInt5
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4

                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y
        dpP1.X = gdpFNeckPt.X + VertLength * 0.67
        dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
        'From CfNeckPt to NeckInt5
        Select Case udtStyle.FDarts
            Case 7 'Adjust for side dart angle for DirDart4

                LegLength = LINELENGTH(FUDartPoint, dpP0)
                LinePt(FUDartPoint, dpP0, LegLength, SideDartAngle, dpP0)
                LegLength = LINELENGTH(FUDartPoint, dpP1)
                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        End Select
        AddLineBP(dpP0, dpP1)
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y


    End Sub

    ''' <summary>
    ''' Draws a neckline with three pleats. The dart gap at the neck, less 0.25, is shared among the
    ''' pleats. The neckline is built from straight pieces between points located along the arc from
    ''' centre front to the turned FNeckPt; the arc itself is not drawn. The pleat centres sit at
    ''' 10%, 30% and 50% of the arc length.
    ''' </summary>
    Friend Sub DrawPleatedNeckline(BustAdj As Double, FNeckPt As Point2d, SideDartAngle As Double)
        Dim PleatWidth As Double

        GetCfNeckPoint(CfNeckPt)
        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
        NeckBottom.X = gdpFNeckPt.X + 0.6875
        NeckBottom.Y = CfNeckPt.Y + 0.8125
        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)
        ' Example: a gap of 1.75 between NeckTop and NeckBottom gives PleatWidth 1.5, so each
        ' pleat spans 0.5, from 0.25 before its centre to 0.25 after it. With a 10-unit arc, the
        ' first pleat covers 0.75 to 1.25.
        PleatWidth = LINELENGTH(NeckTop, NeckBottom) - 0.25
        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y

        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FNeckPt)
        LocatePtArc(dpP0, dpP1, FNeckPt, gdFNeckLength * 0.1, P0)
        'Pleat one from CF waist to P0
        LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.1 - PleatWidth / 3 / 2), P1)
        LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.1 + PleatWidth / 3 / 2), P2)
        ' Each pleat edge gets a 2-unit marking line that starts at gdRAngle off the neckline. The
        ' centre gets a pleat-centre line from P0 moved 0.125 away from its marking. The neckline
        ' then runs through that moved centre, making a small peak at each pleat.
        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)
        DrawMarkings(P1, P3)
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)
        DrawMarkings(P2, P3)
        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        Locate(P0, P3, -0.125, P0)
        DrawPleatCenter(P0, P3)
        ' The neckline chain starts at centre front and passes the edge, centre and edge of each
        ' pleat in turn. The last edge joins FNeckPt.
        AddLineBP(dpP0, P1)
        AddLineBP(P1, P0)
        AddLineBP(P0, P2)
        'Pleat two from P0 to P1
        LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.3), P0)
        LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.3 - PleatWidth / 3 / 2), P1)
        AddLineBP(P2, P1)
        LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.3 + PleatWidth / 3 / 2), P2)
        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)
        DrawMarkings(P1, P3)
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)
        DrawMarkings(P2, P3)
        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        Locate(P0, P3, -0.125, P0)
        DrawPleatCenter(P0, P3)
        AddLineBP(P1, P0)
        AddLineBP(P0, P2)
        'Pleat three from P0 to P1
        LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.5), P0)
        LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.5 - PleatWidth / 3 / 2), P1)
        AddLineBP(P2, P1)
        LocatePtArc(dpP0, dpP1, FNeckPt, (gdFNeckLength * 0.5 + PleatWidth / 3 / 2), P2)
        LinePt(P1, P0, 0.25, gdRAngle, P3)
        Locate(P1, P3, 2, P3)
        DrawMarkings(P1, P3)
        LinePt(P2, P0, 0.25, -gdRAngle, P3)
        Locate(P2, P3, 2, P3)
        DrawMarkings(P2, P3)
        LinePt(P0, P1, 0.25, -gdRAngle, P3)
        Locate(P0, P3, 2, P3)
        Locate(P0, P3, -0.125, P0)
        DrawPleatCenter(P0, P3)
        AddLineBP(P1, P0)
        AddLineBP(P0, P2)
        'Pleat four from P0 to P1
        AddLineBP(P2, FNeckPt)

        ' The turned neck point becomes the global neck point.
        gdpFNeckPt.X = FNeckPt.X
        gdpFNeckPt.Y = FNeckPt.Y

    End Sub

    ''' <summary>
    ''' Draws a draped front. The neckline is swung twice, first about the shoulder point and then
    ''' about a point on the shoulder line. The resulting gdpDrapedFNeckPt anchors a centre-front
    ''' fold, a facing edge and a rotated label.
    ''' </summary>
    Friend Sub DrawDrapedNeckline(ShoulderPt As Point2d, FinLength As Double, BustAdj As Double, FNeckPt As Point2d)

        GetCfNeckPoint(CfNeckPt)

        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
        ' FNeckPt moves 0.5 toward ShoulderPt, and P1 lies 1.5 beyond that new point on the same
        ' line.
        Locate(FNeckPt, ShoulderPt, 0.5, FNeckPt)
        Locate(FNeckPt, ShoulderPt, 1.5, P1)
        'CF neck intersect line will be used to find
        'the intersection with the shoulderline.
        P2.X = 0
        P2.Y = CfNeckPt.Y
        P3.X = 0
        P3.Y = CfNeckPt.Y - 1
        dpP2.X = ShoulderPt.X + 1
        dpP2.Y = ShoulderPt.Y
        ' dAngle is the angle at ShoulderPt between P3 and a point one unit further along X at the
        ' shoulder's height. P3, P2, P1 and FNeckPt are then turned about ShoulderPt by that
        ' angle, each keeping its distance.
        dAngle = CalcAngle(ShoulderPt, P3, dpP2)
        LegLength = LINELENGTH(ShoulderPt, P3)
        LinePt(ShoulderPt, P3, LegLength, dAngle, P3)
        LegLength = LINELENGTH(ShoulderPt, P2)
        LinePt(ShoulderPt, P2, LegLength, dAngle, P2)
        LegLength = LINELENGTH(ShoulderPt, P1)
        LinePt(ShoulderPt, P1, LegLength, dAngle, P1)
        LegLength = LINELENGTH(ShoulderPt, FNeckPt)
        LinePt(ShoulderPt, FNeckPt, LegLength, dAngle, FNeckPt)

        ' P2 will be altered
        dpP2.X = P1.X + 1
        dpP2.Y = P1.Y
        ' Second swing, about P1, by the angle between P2 and the horizontal through P1. The swung
        ' neck point becomes gdpDrapedFNeckPt.
        dAngle = CalcAngle(P1, P2, dpP2)
        LegLength = LINELENGTH(P1, P2)
        LinePt(P1, P2, LegLength, dAngle, P2)
        LegLength = LINELENGTH(P1, FNeckPt)
        LinePt(P1, FNeckPt, LegLength, dAngle, gdpDrapedFNeckPt)
        ' A horizontal line from the draped neck point is intersected with the line from (0,
        ' FinLength) to P2. Int1 is the top of the centre-front fold.
        dpP0.X = gdpDrapedFNeckPt.X + 10
        dpP0.Y = gdpDrapedFNeckPt.Y
        dpP1.X = 0
        dpP1.Y = FinLength
        FindInt(gdpDrapedFNeckPt, dpP0, dpP1, P2, Int1)
        DrawCF(dpP1, Int1)
        ' Fetches the handle of the entity just drawn, the fold line, so it can be passed to
        ' SetMirrorLineXData.
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        DrawMarkings(gdpDrapedFNeckPt, Int1)
        ' Facing edge: P0 is first found FacingWidth along the arc. It is then re-placed
        ' FacingWidth from the draped neck point, at minus twice its angle to a point one unit
        ' less in X. The facing's lower end sits FacingWidth beyond Int1, away from (0,
        ' FinLength).
        LocatePtArc(gdpDrapedFNeckPt, P1, ShoulderPt, udtSetting.FacingWidth, P0)
        dpP0.X = gdpDrapedFNeckPt.X - 1
        dpP0.Y = gdpDrapedFNeckPt.Y
        dAngle = CalcAngle(gdpDrapedFNeckPt, dpP0, P0)
        LinePt(gdpDrapedFNeckPt, P0, udtSetting.FacingWidth, -(dAngle * 2), P0)
        AddLineBP(gdpDrapedFNeckPt, P0)
        dpP1.X = 0
        dpP1.Y = FinLength
        Locate(Int1, dpP1, -udtSetting.FacingWidth, P1)
        AddLineBP(P0, P1)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = P1.X 'Facing width adjusted to avoid curve in pkr style for 3-piece jacket
            dpP0.Y = P1.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, P1)
        End If
        DrawCF(Int1, P1)
        dpP0.X = 0
        dpP0.Y = 3
        gsPieceName = "Place on Bias Foldline"
        ' The text angle is set only around this call and reset to 0, so later text is not
        ' rotated.
        gActiveCAD.SetTextAngle(-1, gdRAngle)
        DrawTextToAngle(dpP0, gdRAngle)
        gActiveCAD.SetTextAngle(-1, 0)

    End Sub

    ''' <summary>
    ''' Draws a Victorian neckline with a dart at the neck, where NeckTop is NeckBottom turned about
    ''' the dart point. The side arc runs from a point near the turned shoulder to a NeckTop moved
    ''' toward the dart point. The centre-front arc ends at a NeckBottom moved the same way. The
    ''' side arc is drawn on layer 101 before layer 100 is restored.
    ''' </summary>
    Friend Sub DrawVictorianNeckline(ShoulderPt As Point2d, BustAdj As Double, FNeckPt As Point2d, SideDartAngle As Double)
        GetCfNeckPoint(CfNeckPt)

        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj

        NeckBottom.X = gdpFNeckPt.X + 0.6875
        NeckBottom.Y = CfNeckPt.Y + 0.8125

        LegLength = LINELENGTH(FUDartPoint, NeckBottom)
        LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)

        LegLength = LINELENGTH(FUDartPoint, dpP1)
        LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
        LegLength = LINELENGTH(FUDartPoint, FNeckPt)
        LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)


        ' The dart ends are published before the width and height settings move NeckTop; both
        ' globals are overwritten again further down.
        gdpNeckTop.X = NeckTop.X
        gdpNeckTop.Y = NeckTop.Y
        gdpNeckBottom.X = NeckBottom.X
        gdpNeckBottom.Y = NeckBottom.Y
        'WE WANT TO ADD FNEckWidth and FNeckHeight only to NeckTop!
        NeckTop.X = NeckTop.X + udtSetting.FNeckWidth
        NeckTop.Y = NeckTop.Y + udtSetting.FNeckHeight


        ' The shoulder point is turned with the dart. gdpFNeckPt becomes the point 2 units from it
        ' toward the turned neck point.
        LegLength = LINELENGTH(FUDartPoint, gdpFShldPt)
        LinePt(FUDartPoint, gdpFShldPt, LegLength, SideDartAngle, ShoulderPt)
        Locate(ShoulderPt, FNeckPt, 2, gdpFNeckPt)

        'Locate Point on neckbottom threw NeckTop so that arc matches shoulderline
        LegLength = LINELENGTH(NeckTop, FUDartPoint)
        ' Both dart ends move toward the dart point by a third of NeckTop's distance from it. With
        ' that distance at 6, each moves 2. NeckBottom uses the same step rather than its own
        ' distance.
        Locate(NeckTop, FUDartPoint, LegLength / 3, gdpNeckTop)
        Locate(NeckBottom, FUDartPoint, LegLength / 3, gdpNeckBottom)
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)
        dpP1.X = gdpNeckTop.X - 0.25
        dpP1.Y = gdpNeckTop.Y
        AddArcBP(gdpFNeckPt, dpP1, gdpNeckTop)
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' The lower arc's centre-front end sits 3 less in Y than the moved NeckBottom, not at the
        ' computed centre-front neck height.
        CfNeckPt.Y = gdpNeckBottom.Y - 3
        dpP1.X = gdpNeckBottom.X + 0.25
        dpP1.Y = gdpNeckBottom.Y - 0.15
        AddArcBP(CfNeckPt, dpP1, gdpNeckBottom)
    End Sub

    ''' <summary>
    ''' Draws a funnel neck. An extension point P0 is found from a construction point and turned by
    ''' the angle INCHtoRAD returns. One arc then runs from FNeckPt to P0 and another from P0 to
    ''' CfNeckPt.
    ''' </summary>
    Friend Sub DrawFunnelNeck(BustAdj As Double, FNeckPt As Point2d)
        Dim CPoint As Point2d
        Dim HalfFWidth As Double
        GetCfNeckPoint(CfNeckPt)

        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
        HalfFWidth = udtMeas.FWidth / 2
        ' CPoint lies HalfFWidth left of centre front, at the height where a leg of length
        ' gdFSlope reaches that offset. With gdFSlope 10 and FWidth 12, HalfFWidth is 6, the
        ' square root is 8, and CPoint is (-6, 8 + FShoulderPoint). If gdFSlope is smaller than
        ' HalfFWidth, Math.Sqrt returns NaN.
        CPoint.Y = Math.Sqrt((gdFSlope ^ 2) - (HalfFWidth ^ 2)) + udtSetting.FShoulderPoint
        CPoint.X = -HalfFWidth
        ' P0 sits ShLth/2 + 1.5 from CPoint toward FNeckPt before being turned about CPoint.
        Locate(CPoint, FNeckPt, udtMeas.ShLth / 2 + 1.5, P0)
        dAngle = INCHtoRAD(gdpBShldPt, P0, 1)
        LegLength = LINELENGTH(CPoint, P0)
        LinePt(CPoint, P0, LegLength, dAngle, P0)
        ' The first arc's middle point is 0.25 along from FNeckPt toward P0, dropped by 0.1 in Y.
        Locate(FNeckPt, P0, 0.25, dpP1)
        dpP1.Y = dpP1.Y - 0.1
        AddArcBP(FNeckPt, dpP1, P0)

        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        AddArcBP(P0, dpP1, CfNeckPt)
    End Sub

    ''' <summary>
    ''' Same construction as the funnel neck; only the centre-front arc differs.
    ''' </summary>
    Friend Sub DrawBuiltUpNeck(BustAdj As Double, FNeckPt As Point2d)

        Dim CPoint As Point2d
        Dim HalfFWidth As Double
        GetCfNeckPoint(CfNeckPt)
        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj
        HalfFWidth = udtMeas.FWidth / 2
        CPoint.Y = Math.Sqrt((gdFSlope ^ 2) - (HalfFWidth ^ 2)) + udtSetting.FShoulderPoint
        CPoint.X = -HalfFWidth
        Locate(CPoint, FNeckPt, udtMeas.ShLth / 2 + 1.5, P0)
        dAngle = INCHtoRAD(gdpBShldPt, P0, 1)

        LegLength = LINELENGTH(CPoint, P0)
        LinePt(CPoint, P0, LegLength, dAngle, P0)
        Locate(FNeckPt, P0, 0.25, dpP1)
        dpP1.Y = dpP1.Y - 0.1
        AddArcBP(FNeckPt, dpP1, P0)

        'BUILT UP NECK MODS

        dpP1.X = 0
        ' The built-up centre-front arc runs from CfNeckPt to P0. Its middle point is at X = 0,
        ' 0.25 higher in Y than CfNeckPt, instead of the funnel's point a quarter unit left of
        ' centre front.
        dpP1.Y = CfNeckPt.Y + 0.25
        AddArcBP(CfNeckPt, dpP1, P0)

    End Sub
    'New Raglan Front (23-Jul-06)
    Friend Sub DrawRaglanFrontNeckline(FrontFinLength As Double, BustAdj As Double, iLayerNum As Integer, LayerColor As Drawing.Color)
        ' Draws a raglan front neckline. A mid-neck point 1.25 along the default neck arc from
        ' gdpFNeckPt replaces the neck point, and the chosen shape routine is called with it and a
        ' zero dart angle. Neckline codes not listed draw nothing.
        Dim CfNeckPt As Point2d
        GetCfNeckPoint(CfNeckPt)

        FUDartPoint.X = -udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj

        Dim FNeckPt As Point2d = New Point2d()
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        'First Halfswap the necklines at FNeckPt and CfNeckpt.
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        ' gdpRaglanFMidNeck is 1.25 along the arc from gdpFNeckPt, through a point a quarter unit
        ' left of centre front, to CfNeckPt. The triangle, keyhole and diamond cases recompute it
        ' on a different arc.
        LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, 1.25, gdpRaglanFMidNeck)
        Select Case udtStyle.FNeckline
            Case 1, 30, 33 'Jewel Neckline
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y
                LocatePtArc(gdpFNeckPt, dpP1, CfNeckPt, 1.25, gdpRaglanFMidNeck)
                ' DrawJewelNeckline writes its neck point back to gdpFNeckPt. The length measured
                ' next therefore runs from this routine's CfNeckPt to that point, through dpP1 as
                ' DrawJewelNeckline left it.
                DrawJewelNeckline(BustAdj, gdpRaglanFMidNeck, 0)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, gdpFNeckPt)

            Case 9 'Triangle
                ' Triangle, keyhole and diamond locate the mid-neck point along the arc toward the
                ' top of the opening. The length set here is then replaced by the one the shape
                ' routine computes.
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                dpP1.X = -0.25
                dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                LocatePtArc(gdpFNeckPt, dpP1, dpP0, 1.25, gdpRaglanFMidNeck)
                gdFNeckLength = LENGTHOFARC(dpP0, dpP1, gdpRaglanFMidNeck)
                DrawTriangleNeckline(FrontFinLength, BustAdj, gdpRaglanFMidNeck)

            Case 10 'Keyhole
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                dpP1.X = -0.25
                dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                LocatePtArc(gdpFNeckPt, dpP1, dpP0, 1.25, gdpRaglanFMidNeck)
                gdFNeckLength = LENGTHOFARC(dpP0, dpP1, gdpRaglanFMidNeck)
                DrawKeyholeNeckline(FrontFinLength, BustAdj, gdpRaglanFMidNeck)

            Case 18 'Diamond
                dpP0.X = 0
                dpP0.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                dpP1.X = -0.25
                dpP1.Y = udtMeas.Cf + BustAdj * 2.0# - 0.5
                LocatePtArc(gdpFNeckPt, dpP1, dpP0, 1.25, gdpRaglanFMidNeck)
                gdFNeckLength = LENGTHOFARC(dpP0, dpP1, gdpRaglanFMidNeck)
                DrawDiamondNeckline(FrontFinLength, BustAdj, gdpRaglanFMidNeck)

            Case 2 'Scoop
                DrawScoopNeckline(FUDartPoint, gdpRaglanFMidNeck, 0)

            Case 5 'SweetHeart Neckline

                DrawSweetHeartNeckline(FUDartPoint, gdpRaglanFMidNeck, 0)
            Case 6 'Square Neckline
                DrawSquareNeckline(FUDartPoint, gdpRaglanFMidNeck, 0)
            Case 16 'curved Vee Neckline
                DrawCurvedVeeNeckline(FUDartPoint, gdpRaglanFMidNeck, 0)
            Case 3 'V Neckline
                DrawVeeNeckline(FUDartPoint, gdpRaglanFMidNeck, 0)
            Case 11
                LapelNeckline(BustAdj, iLayerNum, LayerColor)
            Case Else

        End Select

    End Sub
    'End of New Raglan Front

    Friend Sub DrawYokeFrontNeckline(YokeDepth As Double, BustAdj As Double)
        ' Draws the neckline and centre front of a front yoke on layer 131. Yoke style 4 draws its
        ' own arc, centre front and extension box. Other yoke styles call a shape routine and
        ' then, unless YokeSeam is 4, draw the closure between the yoke neck and the yoke depth.
        Dim Yokept As Point2d = New Point2d()
        Dim FNeckPt As Point2d = New Point2d()
        Dim CfYoke As Point2d = New Point2d()
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        GetCfNeckPoint(Yokept)
        GetExtensions(FExtension, BExtension)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' Keeps the neck point past the yoke line: with Yokept.Y 13 and YokeDepth 14, Yokept.Y
        ' becomes 14.5.
        If YokeDepth > Yokept.Y Then Yokept.Y = YokeDepth + 0.5
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        CfYoke.X = 0
        CfYoke.Y = YokeDepth
        ' The yoke's centre-front length, from the neck point to the yoke depth, is published in
        ' gdFinCFLength.
        gdFinCFLength = LINELENGTH(Yokept, CfYoke)
        Select Case udtStyle.YokeStyle
            Case 4 'Riveria CombGown is similar to shirt yoke
                ' Sets the module FExtension to 8. Later routines that read FExtension without
                ' calling GetExtensions will also see this value.
                If udtStyle.YokeStyle = 4 Then FExtension = 8
                dpP1.X = -0.25
                dpP1.Y = Yokept.Y
                AddArcBP(FNeckPt, dpP1, Yokept)
                gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, Yokept)
                DrawCF(CfYoke, Yokept)
                dpP1.X = FExtension
                dpP1.Y = Yokept.Y
                AddLineBP(Yokept, dpP1)
                dpP0.X = FExtension
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, CfYoke)
                dpP0.X = FExtension
                dpP0.Y = Yokept.Y
                dpP1.X = FExtension
                dpP1.Y = YokeDepth
                AddLineBP(dpP0, dpP1)

            Case Else
                Select Case udtStyle.FNeckline
                    Case 1, 33 'jewel
                        DrawJewelNeckline(BustAdj, FNeckPt, 0)
                    Case 28 'Jeweled Vee
                        DrawJeweledVeeNeckline(FNeckPt)
                    Case 16 'curved Vee Neckline
                        DrawCurvedVeeNeckline(FUDartPoint, FNeckPt, 0)
                    Case 3 'V Neckline
                        DrawVeeNeckline(FUDartPoint, FNeckPt, 0)
                    Case 17 'Vee Boat added 3/6/05
                        DrawVeeBoatNeckline(FNeckPt, 0)
                    Case 5 'SweetHeart Neckline
                        DrawSweetHeartNeckline(FUDartPoint, FNeckPt, 0)
                    Case 2 'Scoop
                        DrawScoopNeckline(FUDartPoint, FNeckPt, 0)
                    Case 4 'Bateau 'boat gets rectangular waistline
                        ' The boat neckline starts at the yoke's neck point rather than at a
                        ' centre-front neck point.
                        DrawBoatNeckline(FUDartPoint, Yokept, FNeckPt, 0)
                    Case 6 'Square Neckline
                        DrawSquareNeckline(FUDartPoint, FNeckPt, 0)
                End Select
                If udtStyle.YokeSeam <> 4 Then
                    Select Case udtStyle.UClosure
                        Case 8
                            DrawButtonPlacketClosure(FExtension, Yokept, CfYoke, udtSetting.SeamAll, 131, colYFront)
                        Case 1, 2, 7, 11, 12
                            DrawSingleBreastedClosure(FExtension, Yokept, CfYoke, udtSetting.SeamAll, 131, colYFront)
                        Case 3, 15
                            DrawFrontZipperClosure(FExtension, Yokept, CfYoke, udtSetting.SeamAll, 0, 131, colYFront)
                        Case 0, 5
                            DrawFrontNoClosure(FExtension, Yokept, CfYoke, udtSetting.SeamAll, 0, 131, colYFront)
                            ' With seam allowance, short seam lines are added at both ends of the
                            ' centre front: SeamAll beyond the neck point in Y and SeamAll short
                            ' of the yoke depth.
                            If udtSetting.SeamAll > 0 Then
                                dpP1.X = Yokept.X
                                dpP1.Y = Yokept.Y + udtSetting.SeamAll
                                DrawHemlineSeam(Yokept, dpP1)
                                dpP1.X = CfYoke.X
                                dpP1.Y = CfYoke.Y - udtSetting.SeamAll
                                DrawHemlineSeam(CfYoke, dpP1)
                            End If
                    End Select
                End If


        End Select


    End Sub

    ''' <summary>
    ''' Draws a shirt-yoke front: first the alternate centre front, then a jewel, jeweled vee or
    ''' scoop neckline. Other neckline codes draw only the centre front.
    ''' </summary>
    Friend Sub DrawShirtYokeFrontNeckline(FNeckPt As Point2d, FinLength As Double)

        Dim CfNeckPt As Point2d
        Dim BustAdj As Double
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

        GetCfNeckPoint(CfNeckPt)

        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterFront(CfNeckPt, FinLength, FExtension, udtSetting.SeamAll, 100, colUFront)
        ' BustAdj stays 0 unless BodyType is 0, in which case BustCupAdjustment fills it.
        If udtGlobal.BodyType = 0 Then BustCupAdjustment(BustAdj)

        Select Case udtStyle.FNeckline
            Case 1, 33 'Jewel
                DrawJewelNeckline(BustAdj, FNeckPt, 0)
            Case 28 'Jeweled Vee
                DrawJeweledVeeNeckline(FNeckPt)
            Case 2
                ' The scoop uses the module FUDartPoint as an earlier routine left it, since this
                ' routine does not set it.
                DrawScoopNeckline(FUDartPoint, FNeckPt, 0)
        End Select

    End Sub

    ''' <summary>
    ''' Draws the right-hand front neckline as a mirror of the left. The X values of the neck,
    ''' shoulder and dart points are negated, and most horizontal offsets are subtracted instead of
    ''' added. Local NeckTop, NeckBottom, CfNeckPt and FUDartPoint hide the module fields, so the
    ''' left side's points are left alone. gdpFNeckPt is not written.
    ''' </summary>
    Friend Sub DrawRightFrontNeckline(BustAdj As Double, SideDartAngle As Double)
        Dim NeckTop As Point2d = New Point2d()
        Dim NeckBottom As Point2d = New Point2d()
        Dim CfNeckPt As Point2d
        Dim DartEnd As Point2d
        Dim NeckInt2 As Point2d
        Dim FUDartPoint As Point2d
        GetCfNeckPoint(CfNeckPt)

        FUDartPoint.X = udtSetting.DartPtHorz
        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj

        Dim FNeckPt As Point2d = New Point2d()
        Dim FShldPt As Point2d = New Point2d()
        FNeckPt.X = -gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        FShldPt.X = -gdpFShldPt.X
        FShldPt.Y = gdpFShldPt.Y
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyle.FNeckline
            Case 1, 33 'Jewel
                Select Case udtStyle.FDarts
                    Case 6, 12
                        ' Mirror of the left jewel: with FNeckPt.X = 3, NeckTop and NeckBottom
                        ' start at X = 2.3125. Unlike the left side, dart legs are drawn for
                        ' FDarts 6 whatever giComponentFlag is. FNeckWidth and FNeckHeight move
                        ' NeckTop after the dart is drawn.
                        NeckTop.X = FNeckPt.X - 0.6875
                        NeckTop.Y = CfNeckPt.Y + 0.8125
                        dpP1.X = FNeckPt.X - 0.25
                        dpP1.Y = CfNeckPt.Y + 1.75
                        Select Case udtStyle.FDarts
                            Case 6
                                NeckBottom.X = FNeckPt.X - 0.6875
                                NeckBottom.Y = CfNeckPt.Y + 0.8125
                                LegLength = LINELENGTH(FUDartPoint, NeckBottom)
                                LinePt(FUDartPoint, NeckBottom, LegLength, SideDartAngle, NeckTop)
                                LegLength = LINELENGTH(FUDartPoint, dpP1)
                                LinePt(FUDartPoint, dpP1, LegLength, SideDartAngle, dpP1)
                                LegLength = LINELENGTH(FUDartPoint, FNeckPt)
                                LinePt(FUDartPoint, FNeckPt, LegLength, SideDartAngle, FNeckPt)

                                TrueDartEnd(NeckTop, NeckBottom, CfNeckPt, FUDartPoint, DartEnd)
                                DrawDartLeg(NeckTop, DartEnd)
                                DrawDartLeg(NeckBottom, DartEnd)
                        End Select
                        NeckTop.X = NeckTop.X - udtSetting.FNeckWidth
                        NeckTop.Y = NeckTop.Y + udtSetting.FNeckHeight
                        AddArcBP(NeckTop, dpP1, FNeckPt)
                        gdFNeckLength = LENGTHOFARC(NeckTop, dpP1, FNeckPt)
                        dpP1.X = 0.25
                        dpP1.Y = CfNeckPt.Y
                        dpP2.X = FNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                        dpP2.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
                        AddArcBP(CfNeckPt, dpP1, dpP2)

                        gdFNeckLength = gdFNeckLength + LENGTHOFARC(CfNeckPt, dpP1, dpP2)
                    Case Else
                        dpP1.X = 0.25
                        dpP1.Y = CfNeckPt.Y
                        AddArcBP(FNeckPt, dpP1, CfNeckPt)
                        gdFNeckLength = LENGTHOFARC(FNeckPt, dpP1, CfNeckPt)
                End Select
            Case 2 'Scoop with Triangle Waistline
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                dpP2.X = FNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                AddArcBP(CfNeckPt, dpP1, dpP2)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, dpP2)
                dpP1.X = FNeckPt.X - 0.6875 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
                AddLineBP(FNeckPt, dpP1)
                gdFNeckLength = gdFNeckLength + LINELENGTH(FNeckPt, dpP1)
            Case 4 'Bateau 'boat gets rectangular waistline
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, FNeckPt)
            Case 5 'SweetHeart Neckline
                NeckBottom.X = FNeckPt.X - 0.5
                NeckBottom.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1
                dpP1.X = NeckBottom.X - udtSetting.FNeckWidth
                dpP1.Y = NeckBottom.Y + BustAdj * 2.0# + udtSetting.FNeckHeight
                AddLineBP(FNeckPt, dpP1)
                dpP0.X = NeckBottom.X - udtSetting.FNeckWidth
                dpP0.Y = NeckBottom.Y + BustAdj * 2.0# + udtSetting.FNeckHeight
                dpP1.X = NeckBottom.X - 0.25
                dpP1.Y = NeckBottom.Y + BustAdj * 2.0#
                'Draw Arc from CfNeckpt to the Waistline First
                AddArcBP(dpP0, dpP1, CfNeckPt)
            Case 6 'Square Neckline
                dpP1.X = FNeckPt.X - 1 - udtSetting.FNeckWidth
                'Strait line between NeckWaist Point and Armhole Point
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(FNeckPt, dpP1)
                gdFNeckLength = LINELENGTH(FNeckPt, dpP1)
                dpP0.X = FNeckPt.X - 1 - udtSetting.FNeckWidth
                dpP0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(dpP0, CfNeckPt)

            Case 17 'Vee Boat
                dpP0.X = 1 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight
                dpP1.X = 1.25 - udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight
                AddArcBP(dpP0, dpP1, FNeckPt)
                dpP0.X = 1 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight
                AddLineBP(dpP0, CfNeckPt)
            Case 19
                dpP0.X = 2 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight
                dpP1.X = 2.25 - udtSetting.FNeckWidth
                dpP1.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight
                AddArcBP(dpP0, dpP1, FNeckPt)
                dpP0.X = 2 - udtSetting.FNeckWidth
                dpP0.Y = udtMeas.Cf + 0.5 + BustAdj * 2.0# + udtSetting.FNeckHeight
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                AddArcBP(dpP0, dpP1, CfNeckPt)
            Case 22
                'Locate FArmcyeInt and give armhole 1/4" of fullness to ease over back
                CalcFrontUpperArmscyeInt(CfNeckPt.Y)
                dpP2.X = -gdpFArmscyeInt.X
                dpP2.Y = gdpFArmscyeInt.Y
                AddLineBP(CfNeckPt, dpP2)
            Case 15
                ' Built-up mirror: NeckInt2 takes P0's role, and a short line joins the
                ' quarter-unit point to CfNeckPt. The arc from NeckInt2 ends at that quarter-unit
                ' point.
                Locate(FShldPt, FNeckPt, udtMeas.ShLth / 2 + 1.5, NeckInt2)
                dAngle = INCHtoRAD(gdpBShldPt, NeckInt2, 1)
                LegLength = LINELENGTH(FShldPt, NeckInt2)
                LinePt(FShldPt, NeckInt2, LegLength, dAngle, NeckInt2)
                Locate(FNeckPt, NeckInt2, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                AddArcBP(FNeckPt, dpP1, NeckInt2)
                dpP1.X = 0.25
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP1, CfNeckPt)
                dpP1.X = -0.5
                dpP1.Y = CfNeckPt.Y + 0.05
                dpP2.X = 0.25
                dpP2.Y = CfNeckPt.Y
                AddArcBP(NeckInt2, dpP1, dpP2)
            Case 3
                AddLineBP(CfNeckPt, FNeckPt)
                gdFNeckLength = LINELENGTH(CfNeckPt, FNeckPt)

            Case 23
                FShldPt.X = -gdpFShldPt.X
                FShldPt.Y = gdpFShldPt.Y
                dpP1.X = 0.25 - udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, FShldPt)
            Case 26 'Stepped neckline
                ' Same staircase as DrawSteppedNeckline, with the X offsets subtracted and no dart
                ' rotation.
                Dim HorzLength As Double = gdpFNeckPt.Y - CfNeckPt.Y
                Dim VertLength As Double = Math.Abs(gdpFNeckPt.X)
                dpP1.X = FNeckPt.X - udtSetting.FNeckWidth
                dpP1.Y = gdpFNeckPt.Y - HorzLength * 0.3
                AddLineBP(FNeckPt, dpP1)
                dpP0.X = FNeckPt.X - udtSetting.FNeckWidth
                dpP0.Y = gdpFNeckPt.Y - HorzLength * 0.3
                dpP1.X = FNeckPt.X - VertLength * 0.3
                dpP1.Y = gdpFNeckPt.Y - HorzLength * 0.3
                AddLineBP(dpP0, dpP1)
                dpP0.X = FNeckPt.X - VertLength * 0.3
                dpP0.Y = gdpFNeckPt.Y - HorzLength * 0.3
                dpP1.X = FNeckPt.X - VertLength * 0.3
                dpP1.Y = gdpFNeckPt.Y - HorzLength * 0.67
                AddLineBP(dpP0, dpP1)
                dpP0.X = FNeckPt.X - VertLength * 0.3
                dpP0.Y = gdpFNeckPt.Y - HorzLength * 0.67
                dpP1.X = FNeckPt.X - VertLength * 0.67
                dpP1.Y = gdpFNeckPt.Y - HorzLength * 0.67
                AddLineBP(dpP0, dpP1)
                dpP0.X = FNeckPt.X - VertLength * 0.67
                dpP0.Y = gdpFNeckPt.Y - HorzLength * 0.67
                dpP1.X = FNeckPt.X - VertLength * 0.67
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = FNeckPt.X - VertLength * 0.67
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(dpP0, dpP1)

        End Select
    End Sub


    ''' <summary>
    ''' Draws a strapped front. Codes in the first list are rewritten to 2 in the global style, and
    ''' CfNeckPt is reset from the measurements and returned to the caller. The neckline ends at an
    ''' armhole point shifted StrapWidth along X.
    ''' </summary>
    Friend Sub DrawStrappedFrontNeckline(ByRef CfNeckPt As Point2d, BustAdj As Double, SideDartAngle As Double, FrontFinLength As Double, iLayerNum As Integer, LayerColor As Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        ' The listed codes become 2 for every later reader of udtStyle.FNeckline; the empty cases
        ' leave their codes unchanged.
        Select Case udtStyle.FNeckline
            Case 1, 7, 11, 12, 13, 14, 15, 16, 23, 24, 25, 28
                udtStyle.FNeckline = 2
            Case 8
            Case 9
            Case 10
            Case 17
            Case 18
            Case 19
            Case 20
            Case 21
            Case 22
        End Select

        Dim FrontDartStart As Point2d
        GetFrontDartPoint(FrontDartStart, FLDartPoint)
        CfNeckPt.X = 0
        ' This first height only fixes where CalcFrontUpperArmscyeInt finds the armhole point; it
        ' is replaced just below.
        CfNeckPt.Y = udtMeas.Cf - 1 + BustAdj * 2

        CalcFrontUpperArmscyeInt(CfNeckPt.Y)
        Dim ArmholePoint As Point2d = New Point2d()
        ArmholePoint.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
        ArmholePoint.Y = gdpFArmscyeInt.Y


        ' Example: Cf 15, BustAdj 0.5 (first height 15) and FNeckDepth 4 give 11. With
        ' FrontFinLength 12 that is below it, so CfNeckPt.Y becomes 13. With FrontFinLength 10 it
        ' becomes 15 - 4 + 1 = 12.
        If CfNeckPt.Y - udtSetting.FNeckDepth < FrontFinLength Then CfNeckPt.Y = FrontFinLength + 1 Else _
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + BustAdj * 2

        Select Case udtStyle.FNeckline
            Case 3
                ' The armhole point stands in for the neck point and FrontDartStart for the dart
                ' point. DrawVeeNeckline computes its own centre-front point and writes the
                ' armhole point into gdpFNeckPt.
                DrawVeeNeckline(FrontDartStart, ArmholePoint, SideDartAngle)
            Case 2 'Moved from 22 to 2 for new CAD definitions

                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddArcBP(CfNeckPt, dpP1, ArmholePoint)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, ArmholePoint)
            Case 4 'Bateau 'same T1101-W Tube Top waistline
                CfNeckPt.Y = gdpFArmscyeInt.Y - 0.75
                dpP1.X = CfNeckPt.X - 1
                dpP1.Y = CfNeckPt.Y
                AddArcBP(CfNeckPt, dpP1, ArmholePoint)
            Case 17 'vee boat neckline
                dpP0.X = -1 + udtSetting.FNeckWidth
                dpP0.Y = gdpFArmscyeInt.Y - 0.75
                dpP1.X = -1.25 + udtSetting.FNeckWidth
                dpP1.Y = gdpFArmscyeInt.Y - 0.75 + udtSetting.FNeckHeight
                AddArcBP(dpP0, dpP1, ArmholePoint)
                AddLineBP(dpP0, CfNeckPt)
            Case 6 'Square Neck
                dpP1.X = ArmholePoint.X + 1 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(ArmholePoint, dpP1)
                gdFNeckLength = LINELENGTH(ArmholePoint, dpP1)
                dpP0.X = ArmholePoint.X + 1 + udtSetting.FNeckWidth
                dpP0.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddLineBP(dpP0, CfNeckPt)
            Case 5
                ' Keeps the centre-front point at least one unit beyond the dart start in Y.
                If CfNeckPt.Y < FrontDartStart.Y + 1 Then CfNeckPt.Y = FrontDartStart.Y + 1

                P0.X = ArmholePoint.X + 0.5
                P0.Y = CfNeckPt.Y + 1
                dpP1.X = P0.X + udtSetting.FNeckWidth
                dpP1.Y = P0.Y + BustAdj * 2.0# + udtSetting.FNeckHeight
                ' The parentheses make VB pass a temporary copy of ArmholePoint, so the call
                ' cannot change it.
                AddLineBP((ArmholePoint), dpP1)
                dpP0.X = P0.X + udtSetting.FNeckWidth
                dpP0.Y = P0.Y + BustAdj * 2.0# + udtSetting.FNeckHeight
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y + 0.1 + BustAdj * 2.0#
                AddArcBP(dpP0, dpP1, CfNeckPt)
        End Select

    End Sub

    ''' <summary>
    ''' Draws an off-shoulder front. The shoulder point moves out past the original, and a new neck
    ''' point is set half a unit from the original shoulder toward it; both are returned ByRef. It
    ''' then draws the alternate centre front with the chosen hem allowance, followed by a scoop arc
    ''' or a vee line to the new neck point.
    ''' </summary>
    Friend Sub FrontOffShoulderNeckline(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, FrontFinLength As Double, iLayerNum As Integer, LayerColor As Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        'CfNeckpt should depend on outseam
        Dim CfNeckPt As Point2d = New Point2d()
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        ' ShoulderPt goes 3 units beyond gdpFShldPt on the line from the neck point. It is then
        ' re-placed 2 units away at -gdRAngle to the shoulder line.
        Locate(gdpFShldPt, gdpFNeckPt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpFShldPt, 2, P1)
        LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
        Locate(gdpFShldPt, ShoulderPt, 0.5, NeckPt)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Hem allowance is SeamAll for a cut-on train or for any hem shape other than 1, and
        ' HemWidth for hem shape 1. The corset style names below force SeamAll.
        If udtStyleText.TrainStyle = "Cut On" Then HemAllowance = udtSetting.SeamAll Else _
        If udtStyle.HemShape <> 1 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        Select Case udtStyle.StyleName
            Case "Corset 1", "Corset 2", "Corset 3", "Corset 4", "Corset 5", "Corset 6"
                HemAllowance = udtSetting.SeamAll
        End Select

        GetExtensions(FExtension, BExtension)
        'FrontFinLength should be reduced by gdCfextension to achieve
        'original CfOutseam. (then CFHem is drawn correctly).
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, iLayerNum, LayerColor)

        Select Case udtStyle.FNeckline
            Case 2 'Moved from 2 to 22 with change to new CAD definitions
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                AddArcBP(CfNeckPt, dpP1, NeckPt)
                gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP1, NeckPt)
            Case 3
                ' The vee uses FUDartPoint as an earlier routine left it, since this routine does
                ' not set it.
                DrawVeeNeckline(FUDartPoint, NeckPt, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Princess off-shoulder front. It finds where the neckline crosses the left princess edge
    ''' (NeckInt1) and places NeckInt2 on the right edge at the same distance from the dart point,
    ''' so both edges meet the neckline at matching lengths. The piece between NeckPt and NeckInt1
    ''' goes on layer 102, the rest on layer 100.
    ''' </summary>
    Friend Sub FrontPrincessOffShoulderNeckline(ByRef OldShoulderPt As Point2d, ByRef ShoulderLeft As Point2d, ByRef ShoulderRight As Point2d, ByRef BustAdj As Double, ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef FrontFinLength As Double, ByRef NeckInt1 As Point2d, ByRef NeckInt2 As Point2d)
        Dim CfNeckPt As Point2d
        GetCfNeckPoint(CfNeckPt)
        FUDartPoint.X = -udtSetting.DartPtHorz

        FUDartPoint.Y = udtMeas.Cf + 2.75 + udtSetting.FNeckPoint - udtSetting.DartPtVert + BustAdj

        Locate(OldShoulderPt, ShoulderLeft, -3, ShoulderPt)
        Locate(ShoulderPt, OldShoulderPt, 2, P1)
        LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
        Locate(OldShoulderPt, ShoulderPt, 0.5, NeckPt)

        ' Garment type 3 takes SeamAll. Other types take HemWidth for hem shape 1 and SeamAll
        ' otherwise.
        Select Case giGarmentType
            Case 3
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyle.HemShape
                    Case 1
                        HemAllowance = udtSetting.HemWidth
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select
        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        Select Case udtStyle.FNeckline
            Case 2
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + udtSetting.FNeckHeight
                ' FindArcInt receives the dart point, ShoulderLeft and the neckline arc points,
                ' and writes NeckInt1 and NeckInt2. NeckInt2 is then replaced by the matching
                ' point on the right edge.
                FindArcInt(FUDartPoint, ShoulderLeft, NeckPt, dpP1, dpP0, NeckInt1, NeckInt2, lReturnVal)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                AddLineBP(NeckPt, NeckInt1)
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                LegLength = LINELENGTH(FUDartPoint, NeckInt1)
                Locate(FUDartPoint, ShoulderRight, LegLength, NeckInt2)
                AddArcBP(dpP0, dpP1, NeckInt2)
            Case 3
                ' Vee: NeckInt1 is where the straight neckline from CfNeckPt to NeckPt crosses the
                ' left edge.
                FindInt(CfNeckPt, NeckPt, FUDartPoint, ShoulderLeft, NeckInt1)
                LegLength = LINELENGTH(FUDartPoint, NeckInt1)
                Locate(FUDartPoint, ShoulderRight, LegLength, NeckInt2)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                AddLineBP(NeckPt, NeckInt1)
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                AddLineBP(CfNeckPt, NeckInt2)
        End Select
        ' Closures 1, 2 and 8 add a straight extension from CfNeckPt out to X = FExtension.
        Select Case udtStyle.UClosure
            Case 1, 2, 8
                'In all cases we should add FExtension to the waistline point...
                dpP1.X = FExtension  '9.9.05
                dpP1.Y = CfNeckPt.Y
                AddLineBP(CfNeckPt, dpP1)
        End Select
    End Sub


    ''' <summary>
    ''' Corset off-shoulder front. It builds the shoulder and neck points as
    ''' FrontOffShoulderNeckline does and draws the plain centre front with SeamAll as hem
    ''' allowance. It then draws a scoop arc or vee line to the neck point from a centre-front point
    ''' raised by twice BustAdj. Only the module CfNeckPt.Y is set here; its X and the module
    ''' FExtension come from earlier routines.
    ''' </summary>
    Friend Sub CorsetOffShoulderFrontNeckline(ByRef BustAdj As Double, ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef FrontFinLength As Double)

        'CfNeckpt should depend on outseam
        CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
        HemAllowance = udtSetting.SeamAll
        Locate(gdpFShldPt, gdpFNeckPt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpFShldPt, 2, P1)
        LinePt(ShoulderPt, P1, 2, -gdRAngle, ShoulderPt)
        Locate(gdpFShldPt, ShoulderPt, 0.5, NeckPt)
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        DrawCenterFront(0, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
        Select Case udtStyle.FNeckline
            Case 2 'Moved from 2 to 22 with change to new CAD definitions
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y + BustAdj * 2
                dpP1.X = -0.25 + udtSetting.FNeckWidth
                dpP1.Y = CfNeckPt.Y + BustAdj * 2.0# + udtSetting.FNeckHeight
                AddArcBP(dpP0, dpP1, NeckPt)
                gdFNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
            Case 3
                dpP0.X = 0
                dpP0.Y = CfNeckPt.Y + BustAdj * 2
                AddLineBP(dpP0, NeckPt)
                gdFNeckLength = LINELENGTH(dpP0, NeckPt)
        End Select
    End Sub


    ''' <summary>
    ''' Corset off-shoulder back, drawn on layer 104 on the back pattern. The centre back is at X =
    ''' -gdBodyWidth, the shoulder turn uses +gdRAngle, and the length is left in gdBNeckLength.
    ''' BExtension comes from the last GetExtensions call in this module.
    ''' </summary>
    Friend Sub CorsetOffShoulderBackNeckline(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef BackFinLength As Double)
        Dim CBNeck As Double
        ' CBNeck is the centre-back neck height, Cb - BNeckDepth.
        CBNeck = udtMeas.Cb - udtSetting.BNeckDepth
        HemAllowance = udtSetting.SeamAll
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        DrawCenterBack(BackFinLength, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Locate(gdpBShldPt, gdpBNeckPt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpBShldPt, 2, P1)
        LinePt(ShoulderPt, P1, 2, gdRAngle, ShoulderPt)
        Locate(gdpBShldPt, ShoulderPt, 0.5, NeckPt)

        Select Case udtStyle.BNeckline
            Case 2 'Moved from 2 to 22 with change to new CAD definitions
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBNeck
                ' The arc's middle point is a quarter unit in from the centre back, shifted by
                ' BNeckWidth and BNeckHeight.
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CBNeck + udtSetting.BNeckHeight
                AddArcBP(dpP0, dpP1, NeckPt)
                gdBNeckLength = LENGTHOFARC(dpP0, dpP1, NeckPt)
            Case 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBNeck
                AddLineBP(dpP0, NeckPt)
                gdBNeckLength = LINELENGTH(dpP0, NeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Draws the centre-front box pleat edge. It fixes the pleat's top corner gdpCfPleatAtNeck,
    ''' marks from the neck to it and draws the pleat edge down to the hem. With seam allowance it
    ''' also adds markings at the neck and at the hem.
    ''' </summary>
    Friend Sub DrawCenterFrontBoxPleat(CfNeckPt As Point2d, CfHem As Point2d, HemAllowance As Double)

        Select Case udtStyle.FNeckline
            Case 1, 33 'Jewel
                ' The pleat corner sits half the pleat width out from centre front. Jewel
                ' necklines without a yoke shift it by 0.25 + PleatWidth/3 in Y. Example:
                ' PleatWidth 3 gives X 1.5 and, for a jewel without a yoke, Y = CfNeckPt.Y + 1.25.
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                If udtStyle.FYoke Then
                    gdpCfPleatAtNeck.Y = CfNeckPt.Y
                Else
                    gdpCfPleatAtNeck.Y = CfNeckPt.Y + 0.25 + udtSetting.PleatWidth / 3

                End If

            Case Else
                gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                gdpCfPleatAtNeck.Y = CfNeckPt.Y
        End Select
        If Not udtStyle.FYoke Then
            Select Case udtStyle.FNeckline
                Case 1, 33
                    dpP1.X = 0.25
                    dpP1.Y = CfNeckPt.Y
                    DrawArcMarkings(CfNeckPt, dpP1, gdpCfPleatAtNeck)

                Case Else
                    DrawMarkings(CfNeckPt, gdpCfPleatAtNeck)

            End Select
        End If
        ' The pleat edge runs straight from the corner to the hem's height at the same X.
        dpP1.X = gdpCfPleatAtNeck.X
        dpP1.Y = CfHem.Y
        DrawHemline(gdpCfPleatAtNeck, dpP1)


        ' With a yoke, the neck seam markings sit SeamAll beyond the corner. Without one they sit
        ' SeamAll beyond CfNeckPt: as an arc for jewel necklines and as straight lines for the
        ' others.
        If udtSetting.SeamAll > 0 Then
            If udtStyle.FYoke Then
                dpP0.X = CfNeckPt.X
                dpP0.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
                dpP1.X = gdpCfPleatAtNeck.X
                dpP1.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
                DrawMarkings(dpP0, dpP1)
                dpP0.X = gdpCfPleatAtNeck.X
                dpP0.Y = gdpCfPleatAtNeck.Y + udtSetting.SeamAll
                DrawMarkings(dpP0, gdpCfPleatAtNeck)
            Else
                Select Case udtStyle.FNeckline
                    Case 1, 33
                        dpP0.X = CfNeckPt.X
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = CfNeckPt.X + 0.25
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        DrawArcMarkings(gdpCfPleatAtNeck, dpP1, dpP0)
                    Case Else
                        dpP0.X = CfNeckPt.X
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = gdpCfPleatAtNeck.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        DrawMarkings(dpP0, dpP1)
                        dpP0.X = gdpCfPleatAtNeck.X
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                        DrawMarkings(dpP0, gdpCfPleatAtNeck)
                End Select
            End If

            ' Hem shape 1 uses the HemAllowance argument and other shapes use SeamAll. Each draws
            ' a seam line across from centre front to the pleat edge and a line up the edge from
            ' the hem by that amount.
            Select Case udtStyle.HemShape
                Case 1
                    'Drawing Hemline
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = gdpCfPleatAtNeck.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = gdpCfPleatAtNeck.X
                    dpP0.Y = CfHem.Y
                    dpP1.X = gdpCfPleatAtNeck.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Case Else
                    'Draw CfLine AND HemLine
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - udtSetting.SeamAll 'Should Be seamall
                    dpP1.X = gdpCfPleatAtNeck.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll 'Should Be seamall
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = gdpCfPleatAtNeck.X
                    dpP0.Y = CfHem.Y
                    dpP1.X = gdpCfPleatAtNeck.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll 'Should Be seamall
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If

    End Sub

End Module
