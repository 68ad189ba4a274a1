' Drafts collar pattern pieces on the active CAD drawing in a local frame where x runs along the
' neck seam from center back (x = 0) and y rises into the collar. Each sub sets the layer and
' color, works out a front extension and the neck-seam length from the style and settings, and
' draws the outline with AddLineBP and AddArcBP. It then adds markings, adds seam allowance when
' SeamAll is positive, and labels the piece. The points and lengths declared at module level are
' scratch state shared by every sub. dStyleLineLength is assigned here only by CollarStand and
' read by ConvertibleCollar, ShirtCollar and DressShirtCollar, so their neck edges follow the
' stand's top edge only if CollarStand ran first; otherwise whatever value it already held is
' used.
Partial Module modCollars
    ''' <summary>
    ''' Module-level scratch values reused by every sub; each sub sets the ones it reads before use,
    ''' except dStyleLineLength and the extensions, which can carry over between calls.
    ''' </summary>
    Private dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d, dExtension As Double, StandWidth As Double, BackNeck As Double
    Private CbStylePt As modStructures.Point2d, CbNeckPt As modStructures.Point2d, CfNeckPt As modStructures.Point2d, CfStylePt As modStructures.Point2d, ShldNeckPt As modStructures.Point2d, Depth As Double
    Private Ff As Double, Cb As Double, Fb As Double, dStyleLineLength As Double, LegLength As Double, dAngle As Double, P0 As modStructures.Point2d, P1 As modStructures.Point2d, P2 As modStructures.Point2d, P3 As modStructures.Point2d, P4 As modStructures.Point2d
    Private P5 As modStructures.Point2d, FAngle As Double, BAngle As Double, OverlapAngle As Double, YOffset As Double, FExtension As Double, BExtension As Double

    Friend Sub BindingCollar()
        Dim BinWidth As Double, ShoulderSeam As Double

        With gActiveCAD
            .SetLayer(-1, 116)
            .SetColor(-1, colUCollar)
        End With

        ' GetExtensions fills FExtension and BExtension by reference before they enter the strip
        ' length.
        GetExtensions(FExtension, BExtension)

        ' With both closures set, the strip covers the neck once; otherwise it doubles it, and
        ' both cases take off 1. Example: front neck 4, back neck 3, extensions 0.5 and 0.5 give
        ' 4+3+1-1 = 7 with closures, else (4+3+1)*2-1 = 15.
        If udtStyle.UClosure > 0 And udtStyle.BClosure > 0 Then
            ShoulderSeam = gdFNeckLength + gdBNeckLength + FExtension + BExtension - 1
        Else
            ShoulderSeam = (gdFNeckLength + gdBNeckLength + (FExtension + BExtension)) * 2 - 1
        End If

        BinWidth = udtSetting.CollarWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = BinWidth
        ' The center-back edge is drawn first so that gActiveCAD.Last returns its handle into
        ' glEHandle0 before any other entity is added.
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' The top, bottom and far edges close a rectangle ShoulderSeam long and BinWidth high.
        dpP0.X = 0
        dpP0.Y = BinWidth
        dpP1.X = ShoulderSeam
        dpP1.Y = BinWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = ShoulderSeam
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = ShoulderSeam
        dpP0.Y = 0
        dpP1.X = ShoulderSeam
        dpP1.Y = BinWidth
        AddLineBP(dpP0, dpP1)
        ' Markings run along the mid-height of the strip, halfway between the two long edges.
        dpP0.X = 0
        dpP0.Y = BinWidth / 2
        dpP1.X = ShoulderSeam
        dpP1.Y = BinWidth / 2
        DrawMarkings(dpP0, dpP1)
        ' The grainline is placed across the strip at the back neck length and turned by
        ' -gd45Angle to run on the bias.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = BinWidth
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        ' The label sits 1 past the back neck length and 0.5 below the top edge.
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
    End Sub

    Friend Sub ConvertibleCollar()
        Dim ShoulderSeam As Double
        Dim ExtNeckPt As modStructures.Point2d

        With gActiveCAD
            .SetLayer(-1, 116)
            .SetColor(-1, colUCollar)
        End With

        ' UClosure 8 takes its extension from GetExtensions. UClosure 7 uses half the button width
        ' plus 0.25 (buttons under 0.75) or 0.5; e.g. ButtonWidth 1.0 gives 0.5 + 0.5 = 1.0. Every
        ' other closure has no extension.
        Select Case udtStyle.UClosure
            Case 8 : GetExtensions(FExtension, BExtension)
            Case 7
                If udtSetting.ButtonWidth < 0.75 Then dExtension = 0.25
                If udtSetting.ButtonWidth >= 0.75 Then dExtension = 0.5
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else : FExtension = 0
        End Select
        ' A collar band carries the extension itself, so the collar gets none.
        If udtStyle.CollarBand Then FExtension = 0

        ' Necklines 3, 16 and 29 count only half the front neck length; e.g. back 3 and front 4
        ' give 5 instead of 7.
        Select Case udtStyle.FNeckline
            Case 3, 16, 29
                ShoulderSeam = gdBNeckLength + gdFNeckLength / 2
            Case Else : ShoulderSeam = gdBNeckLength + gdFNeckLength
        End Select

        DrawCollarCB(udtSetting.CollarWidth)
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)
        ' The front neck end sits 0.5 above the base line, so the neck edge curves up from the
        ' shoulder point toward center front; ExtNeckPt lies FExtension further out.
        CfNeckPt.X = ShoulderSeam
        CfNeckPt.Y = 0.5
        ExtNeckPt.X = ShoulderSeam + FExtension
        ExtNeckPt.Y = 0.5
        ' The point 0.25 past the shoulder on the base line is the middle defining point of the
        ' neck arc.
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        ' With a band whose top edge length is known, the front end is relocated on the arc at
        ' dStyleLineLength from the shoulder point, so the collar's neck edge matches the stand.
        If udtStyle.CollarBand And dStyleLineLength > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, ExtNeckPt, dStyleLineLength, ExtNeckPt)
        End If
        AddArcBP(ShldNeckPt, dpP1, ExtNeckPt)
        ' With an extension, the diamond point is moved back onto the arc at the front neck
        ' length, leaving the extension beyond it.
        If FExtension > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, ExtNeckPt, ShoulderSeam - gdBNeckLength, CfNeckPt)
        End If

        dpP0.X = 0
        dpP0.Y = 0

        Locate(CfNeckPt, dpP0, udtSetting.SeamAll, P0)

        ' The collar point lies half the spread past the neck end and half the point depth above
        ' the collar width; e.g. ShoulderSeam 7, spread 2, point 1, width 3 give (8, 3.5).
        dpP1.X = ShoulderSeam + udtSetting.CollarSpread / 2
        dpP1.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
        AddLineBP(ExtNeckPt, dpP1)

        ' CollarStyleLine picks the outer edge. Style 1 is two straight lines meeting at the
        ' shoulder x, style 2 is a straight back part with an arc to the point, and style 3 is
        ' three scalloped arcs.
        Select Case udtStyle.CollarStyleLine
            Case 1
                dpP0.X = gdBNeckLength
                dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = ShoulderSeam + udtSetting.CollarSpread / 2
                dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = gdBNeckLength
                dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
            Case 2
                dpP0.X = gdBNeckLength
                dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = ShoulderSeam + udtSetting.CollarSpread / 2
                dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = gdBNeckLength + 0.25
                dpP1.Y = udtSetting.CollarWidth
                dpP2.X = gdBNeckLength
                dpP2.Y = udtSetting.CollarWidth
                AddArcBP(dpP0, dpP1, dpP2)
            Case 3
                dpP0.X = ShoulderSeam + udtSetting.CollarSpread / 2
                dpP0.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                dpP1.X = 0.25
                dpP1.Y = udtSetting.CollarWidth
                dpP2.X = 0
                dpP2.Y = udtSetting.CollarWidth
                ' For style 3 the reference arc from the point to the center-back top is measured,
                ' and P0 and P1 are set at one third and two thirds of its length from the
                ' center-back end.
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP2, dpP1, dpP0, LegLength / 3, P0)
                LocatePtArc(dpP2, dpP1, dpP0, LegLength / 3 * 2, P1)

                ' Each scallop ends 0.25 below a division point, and its middle point lies 0.25 to
                ' the right of it (0.25 above the top edge for the first), so the three arcs dip
                ' between divisions.
                dpP0.X = 0
                dpP0.Y = udtSetting.CollarWidth
                dpP1.X = 0.25
                dpP1.Y = udtSetting.CollarWidth + 0.25
                dpP2.X = P0.X
                dpP2.Y = P0.Y - 0.25
                AddArcBP(dpP0, dpP1, dpP2)
                dpP0.X = P0.X
                dpP0.Y = P0.Y - 0.25
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y
                dpP2.X = P1.X
                dpP2.Y = P1.Y - 0.25
                AddArcBP(dpP0, dpP1, dpP2)
                dpP0.X = P1.X
                dpP0.Y = P1.Y - 0.25
                dpP1.X = P1.X + 0.25
                dpP1.Y = P1.Y
                dpP2.X = ShoulderSeam + udtSetting.CollarSpread / 2
                dpP2.Y = udtSetting.CollarWidth + udtSetting.CollarPoint / 2
                AddArcBP(dpP0, dpP1, dpP2)
        End Select

        ' The center-front diamond is only marked when no band is present, since a band is marked
        ' at its own front.
        If Not udtStyle.CollarBand Then DrawDiamondMarking(CfNeckPt)

        ' The filled rectangle marks the shoulder point on the neck edge.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        DrawText(dpP0, 116)
    End Sub

    Friend Sub ShirtCollar()

        With gActiveCAD
            .SetLayer(-1, 116)
            .SetColor(-1, colUCollar)
        End With

        Select Case udtStyle.UClosure
            Case 8 : GetExtensions(FExtension, BExtension)
            Case 7
                If udtSetting.ButtonWidth < 0.75 Then dExtension = 0.25
                If udtSetting.ButtonWidth >= 0.75 Then dExtension = 0.5
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else : FExtension = 0
        End Select
        If udtStyle.CollarBand Then FExtension = 0

        Dim ShoulderSeam As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29 : ShoulderSeam = gdBNeckLength + gdFNeckLength / 2
            Case Else : ShoulderSeam = gdBNeckLength + gdFNeckLength
        End Select

        CfNeckPt.X = ShoulderSeam
        CfNeckPt.Y = 0
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        ' The piece is drawn CollarWidth + 1 high: the extra 1 is a stand below the collar, marked
        ' by the line at y = 1 from center back to the shoulder.
        DrawCollarCB(udtSetting.CollarWidth + 1)
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)
        dpP0.X = 0 : dpP0.Y = 1
        dpP1.X = ShldNeckPt.X : dpP1.Y = 1
        DrawMarkings(dpP0, dpP1)
        ' The front end starts ShoulderSeam from the shoulder point and is turned off the base
        ' line by dAngle. It is then placed on the neck arc at the front neck length, or half of
        ' it for necklines 3, 16 and 29.
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)
        Dim CbXFPt As modStructures.Point2d
        LinePt(ShldNeckPt, CfNeckPt, ShoulderSeam, -dAngle, CbXFPt)
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y
        Select Case udtStyle.FNeckline
            Case 3, 16, 29 : LocatePtArc(ShldNeckPt, dpP1, CbXFPt, gdFNeckLength / 2, CbXFPt)
            Case Else : LocatePtArc(ShldNeckPt, dpP1, CbXFPt, gdFNeckLength, CbXFPt)
        End Select
        ' CfNeckPt keeps the front neck length position so the diamond stays there even if the
        ' band adjustment below moves CbXFPt.
        CfNeckPt.X = CbXFPt.X
        CfNeckPt.Y = CbXFPt.Y

        If udtStyle.CollarBand Then
            If dStyleLineLength > 0 Then
                LocatePtArc(ShldNeckPt, dpP1, CbXFPt, dStyleLineLength, CbXFPt)
            End If
        End If

        AddArcBP(ShldNeckPt, dpP1, CbXFPt)
        If Not udtStyle.CollarBand Then DrawDiamondMarking(CfNeckPt)

        ' For closures 7 and 8, P2 is found on the neck arc with a negative distance of
        ' FExtension, and the straight segment to it forms the extension.
        Select Case udtStyle.UClosure
            Case 7, 8
                LocatePtArc(CbXFPt, dpP1, ShldNeckPt, -FExtension, P2)
                AddLineBP(CbXFPt, P2)
        End Select

        ' P0 is 0.375 back along the neck arc and then turned a right angle off it; it guides the
        ' roll markings and is the middle point of the front edge arc.
        LocatePtArc(CbXFPt, dpP1, ShldNeckPt, 0.375, P0)
        LinePt(CbXFPt, P0, 0.375, -gdRAngle, P0)
        dpP0.X = ShldNeckPt.X
        dpP0.Y = 1
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = 1
        DrawArcMarkings(dpP0, dpP1, P0)
        ' P1, the collar point, is found the same way with CollarPoint as both distance and
        ' offset.
        LocatePtArc(P0, dpP1, dpP0, udtSetting.CollarPoint, P1)
        LinePt(P0, P1, udtSetting.CollarPoint, -gdRAngle, P1)

        ' With an extension, the front edge runs straight from its end P2 to the point; otherwise
        ' it arcs from the neck end through P0.
        Select Case udtStyle.UClosure
            Case 7, 8
                AddLineBP(P2, P1)
            Case Else
                AddArcBP(CbXFPt, P0, P1)
        End Select

        ' The outer edge arcs from the center-back top (0, CollarWidth + 1) to the collar point.
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth + 1
        dpP1.X = 0.25
        dpP1.Y = udtSetting.CollarWidth + 1
        AddArcBP(dpP0, dpP1, P1)

        FilledRectangleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
    End Sub

    Friend Sub DressShirtCollar()
        With gActiveCAD
            .SetLayer(-1, 116)
            .SetColor(-1, colUCollar)
        End With

        ' The front end starts at the full neck length on the base line, then is placed
        ' gdFNeckLength - 0.125 from the shoulder point, turned by dAngle, so the collar is 0.125
        ' short of the neckline.
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        DrawCollarCB(udtSetting.CollarWidth)
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)
        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 0.125, -dAngle, CfNeckPt)
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y


        ' Unlike the other collars, this one follows the stand's top-edge length whenever it is
        ' known, with or without a band.
        If dStyleLineLength > 0 Then LocatePtArc(ShldNeckPt, dpP1, CfNeckPt, dStyleLineLength, CfNeckPt)
        AddArcBP(ShldNeckPt, dpP1, CfNeckPt)

        ' The style point lies CollarPoint + 1.5 from the neck end toward a point half the spread
        ' out at collar width; e.g. CollarPoint 1 puts it 2.5 away.
        P1.X = CfNeckPt.X + udtSetting.CollarSpread / 2
        P1.Y = udtSetting.CollarWidth
        Locate(CfNeckPt, P1, udtSetting.CollarPoint + 1.5, CfStylePt)
        ' The top edge runs straight from center back to the shoulder x, then arcs to the style
        ' point.
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = ShldNeckPt.X
        dpP1.Y = ShldNeckPt.Y + udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = ShldNeckPt.X + 0.25
        dpP0.Y = ShldNeckPt.Y + udtSetting.CollarWidth
        AddArcBP(dpP1, dpP0, CfStylePt)
        AddLineBP(CfNeckPt, CfStylePt)
        FilledCircleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        DrawText(dpP0, 116)
    End Sub

    Friend Sub CollarStand()
        Dim Extension As Double
        ' The overlap is 0.25 for buttons under 0.75 and 0.5 otherwise.
        If udtSetting.ButtonWidth < 0.75 Then Extension = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then Extension = 0.5

        With gActiveCAD
            .SetLayer(-1, 117)
            .SetColor(-1, colLCollar)
        End With

        ' Closures 1, 7 and 8 extend by half the button width plus the overlap. Closure 2 also
        ' adds DartPtHorz - 1; e.g. ButtonWidth 0.625 and DartPtHorz 3 give 2 + 0.3125 + 0.25 =
        ' 2.5625.
        Select Case udtStyle.UClosure
            Case 1, 7, 8 : FExtension = udtSetting.ButtonWidth / 2 + Extension
            Case 2 : FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + Extension)
            Case 3 : FExtension = 0
            Case Else : FExtension = 0
        End Select

        ' Every other closure still gets a 0.5 extension, so FExtension is always positive below.
        If FExtension = 0 Then FExtension = 0.5
        StandWidth = udtSetting.CollarBandWidth
        ' The front neck end is raised by CollarBandHeight. The front top corner lies StandWidth
        ' from it toward a base-line point at 67% of the neck length, turned a right angle, so the
        ' center-front line stands square to that direction.
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = udtSetting.CollarBandHeight
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        P0.X = (gdBNeckLength + gdFNeckLength) * 0.67
        P0.Y = 0
        Locate(CfNeckPt, P0, StandWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, StandWidth, -gdRAngle, CfStylePt)
        DrawCollarCB(StandWidth)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        DrawCF(CfNeckPt, CfStylePt)
        DrawDiamondMarking(CfNeckPt)
        dpP0.X = CfNeckPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)
        dpP0.X = 0
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth

        ' A zero band height gives a straight front top edge, otherwise an arc. Its length is kept
        ' in dStyleLineLength for the collars drawn on the stand.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(dpP0, CfStylePt)
            dStyleLineLength = LINELENGTH(dpP0, CfStylePt)
        Else
            AddArcBP(dpP0, dpP1, CfStylePt)
            dStyleLineLength = LENGTHOFARC(dpP0, dpP1, CfStylePt)
        End If

        ' The extension end is FExtension from the neck end toward the top corner, turned a right
        ' angle, so it lies beyond center front.
        If FExtension > 0 Then
            Locate(CfNeckPt, CfStylePt, FExtension, P0)
            LinePt(CfNeckPt, P0, FExtension, -gdRAngle, P0)
        Else
            P0.X = CfNeckPt.X
            P0.Y = CfNeckPt.Y
        End If
        ' For closures 2, 7 and 8, the front edge arc's middle point lies 0.25 right of and 0.05
        ' above the top corner, which squares the corner. Other closures use a point 0.25 above
        ' the extension end.
        Select Case udtStyle.UClosure
            Case 2, 7, 8
                Locate(P0, CfNeckPt, 0.25, P1)
                LinePt(P0, P1, 0.25, -gdRAngle, P1)
                P1.X = CfStylePt.X + 0.25
                P1.Y = CfStylePt.Y + 0.05
                AddArcBP(P0, P1, CfStylePt)
            Case Else
                Locate(P0, CfNeckPt, 0.25, P1)
                LinePt(P0, P1, 0.25, -gdRAngle, P1)
                P1.X = P0.X
                P1.Y = P0.Y + 0.25
                AddArcBP(P0, P1, CfStylePt)
        End Select

        ' The neck edge from the shoulder to the extension end is straight for a zero band height;
        ' otherwise it arcs through the center-front neck point.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(ShldNeckPt, P0)
        Else
            AddArcBP(ShldNeckPt, CfNeckPt, P0)
        End If

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        ' Style 5 uses the stand as the collar itself, so it gets the style name and no shoulder
        ' circle on the top edge.
        If udtStyle.CollarStyle <> 5 Then
            dpP0.X = gdBNeckLength
            dpP0.Y = StandWidth
            FilledCircleMarking(dpP0)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, True)

        dpP0.X = 1
        dpP0.Y = StandWidth - 0.25
        If udtStyle.CollarStyle = 5 Then
            gsPieceName = udtStyleText.CollarStyle & " Collar"
        Else
            gsPieceName = "Collar Stand"
        End If
        DrawText(dpP0, 117)
        ' SeparatePieces is given layer 117 and an offset 4 below the origin.
        dpP0.X = 0
        dpP0.Y = -4
        SeparatePieces(117, dpP0)
    End Sub

    Friend Sub MandarinCollar()
        With gActiveCAD
            .SetLayer(-1, 117)
            .SetColor(-1, colLCollar)
        End With

        Dim ShoulderSeam As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29 : ShoulderSeam = gdBNeckLength + gdFNeckLength / 2
            Case Else : ShoulderSeam = gdBNeckLength + gdFNeckLength
        End Select

        ' For this collar the stand width is the collar width, and the front neck end is raised
        ' 0.5.
        StandWidth = udtSetting.CollarWidth
        CfNeckPt.X = ShoulderSeam
        CfNeckPt.Y = 0.5
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        ' The top front corner is found as in CollarStand: CollarWidth toward the 67% base-line
        ' point, then turned a right angle.
        P0.X = ShoulderSeam * 0.67
        P0.Y = 0
        Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)
        DrawCollarCB(StandWidth)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = ShldNeckPt.X + 0.25
        dpP0.Y = ShldNeckPt.Y
        AddArcBP(ShldNeckPt, dpP0, CfNeckPt)
        DrawDiamondMarking(CfNeckPt)
        AddLineBP(CfNeckPt, CfStylePt)
        ' Center-front text is added only for neckline 1.
        Select Case udtStyle.FNeckline
            Case 1
                dpP0.X = CfNeckPt.X - 0.25
                dpP0.Y = StandWidth / 2
                DrawCFText(dpP0)
        End Select
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        AddArcBP(dpP0, dpP1, CfStylePt)
        ' After the top edge is drawn, P1 is set a third of the width down the center-front line,
        ' P0 1.25 back along the top arc, and CfStylePt 1.5 back. These moved points only feed the
        ' corner markings; the drawn edges are unchanged.
        Locate(CfStylePt, CfNeckPt, StandWidth / 3, P1)
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        LocatePtArc(CfStylePt, dpP1, dpP0, 1.25, P0)
        LocatePtArc(CfStylePt, dpP1, dpP0, 1.5, CfStylePt)
        DrawArcMarkings(P1, P0, CfStylePt)
        dpP0.X = 0
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, True)

        dpP0.X = 1
        dpP0.Y = StandWidth - 0.25
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        DrawText(dpP0, 117)
        dpP0.X = 0
        dpP0.Y = -4
        SeparatePieces(117, dpP0)
    End Sub

    Friend Sub NehruCollar()
        With gActiveCAD
            .SetLayer(-1, 117)
            .SetColor(-1, colLCollar)
        End With

        Dim ShoulderSeam As Double
        Select Case udtStyle.FNeckline
            Case 3, 16, 29 : ShoulderSeam = gdBNeckLength + gdFNeckLength / 2
            Case Else : ShoulderSeam = gdBNeckLength + gdFNeckLength
        End Select

        StandWidth = udtSetting.CollarWidth
        CfNeckPt.X = ShoulderSeam
        CfNeckPt.Y = 0.5
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        P0.X = ShoulderSeam * 0.67
        P0.Y = 0
        Locate(CfNeckPt, P0, udtSetting.CollarWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, udtSetting.CollarWidth, -gdRAngle, CfStylePt)
        DrawCollarCB(StandWidth)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Unlike the mandarin, the neck end is moved back 1 along the arc through the 67% point,
        ' and the top corner is moved back 1 along the top arc below. The center-front line then
        ' joins the shortened ends.
        LocatePtArc(CfNeckPt, P0, ShldNeckPt, 1, CfNeckPt)
        AddArcBP(ShldNeckPt, P0, CfNeckPt)   'Neck
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        LocatePtArc(CfStylePt, dpP1, dpP0, 1, CfStylePt)
        AddArcBP(dpP0, dpP1, CfStylePt) 'Collar
        AddLineBP(CfNeckPt, CfStylePt)    'CF
        DrawDiamondMarking(CfNeckPt)      'Neck
        dpP0.X = 0
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)             'Collar
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        FilledCircleMarking(dpP0)         'Shoulder seam

        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, True)

        dpP0.X = 1
        dpP0.Y = StandWidth - 0.25
        gsPieceName = udtStyleText.CollarStyle + " Collar"
        DrawText(dpP0, 117)
        dpP0.X = 0
        dpP0.Y = -4
        SeparatePieces(117, dpP0)
    End Sub

End Module
