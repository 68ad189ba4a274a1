' Draws collar, band and hood pattern pieces on layer 116 in colour colUCollar. Each routine lays
' out points from the neck lengths gdBNeckLength and gdFNeckLength and from the sizes in
' udtSetting. Every Friend Sub sets the layer and colour first, then reuses the shared scratch
' points dpP0, dpP1 and dpP2, which are overwritten between drawing calls, so each coordinate must
' be set again before it is read. gActiveCAD.Last(glEHandle0) always comes straight after the
' drawing call whose entity is to be tagged with XData. Each sub puts the piece name in
' gsPieceName before DrawText and calls AddSeams last when SeamAll is positive.
Partial Module modCollars

    'for garrison collar

    'for new wing collars

    '
    ' *** new
    '
    Friend Sub WingCollar()

        ' Build Collar block, for duration
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Branch on collar first
        Select Case udtStyle.UClosure
            ' For a notched overlap, GetExtensions is handed both module fields to set the front
            ' and back extension amounts.
            Case UClosureStyle.NotchedOverlap
                GetExtensions(FExtension, BExtension)
            Case UClosureStyle.Button
                ' The two Ifs together cover every width: below 3/4 adds 0.25, and 3/4 or more
                ' adds 0.5. A 5/8 button gives 0.3125 + 0.25 = 0.5625, and a 1 button gives 0.5 +
                ' 0.5 = 1.
                If udtSetting.ButtonWidth < 3 / 4 Then dExtension = 0.25
                If udtSetting.ButtonWidth >= 3 / 4 Then dExtension = 0.5
                FExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else
                FExtension = 0
        End Select
        ' A collar band overrides every closure style. With zero extension FrontVPt lands on the
        ' same x as CfNeckPt, and the later LocatePtArc that moves CfNeckPt is skipped.
        If udtStyle.CollarBand Then FExtension = 0

        Dim dCfNeckX As Double
        ' Asymmetrical and concave fronts stop at half the front neck length, so back 3 and front
        ' 4 put the CF at x = 5 instead of 7.
        Select Case udtStyle.FNeckline
            Case NecklineStyle.UAsymmetrical, NecklineStyle.UConcaveFront, NecklineStyle.UConcaveV
                ' CF neck pt
                dCfNeckX = gdBNeckLength + gdFNeckLength / 2
            Case Else
                ' CF neck pt
                dCfNeckX = gdBNeckLength + gdFNeckLength
        End Select

        ' Get shoulder neck corner pt
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        ' DrawCollarCB is given the collar width before any other outline is drawn.
        DrawCollarCB(udtSetting.CollarWidth)

        ' Get closure extension pts
        dpP0.X = 0
        dpP0.Y = 0
        ' The top edge of the back part runs along y = 0 from the origin to the shoulder neck
        ' point.
        AddLineBP(dpP0, ShldNeckPt)

        CfNeckPt.X = dCfNeckX
        ' Both centre front points sit at y = 0.5. FrontVPt is shifted a further FExtension along
        ' x from CfNeckPt.
        CfNeckPt.Y = 0.5
        Dim FrontVPt As modStructures.Point2d
        FrontVPt.X = dCfNeckX + FExtension
        FrontVPt.Y = 0.5 ' collar cf pt

        ' dpP1 is the arc's middle point, 0.25 past the shoulder neck on y = 0.
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0 'arc pt to be returned
        ' With a band and a positive style line length, LocatePtArc writes its result back into
        ' FrontVPt, so the neckline arc then ends at that located point.
        If udtStyle.CollarBand And dStyleLineLength > 0 Then
            LocatePtArc(ShldNeckPt, dpP1, FrontVPt, dStyleLineLength, FrontVPt)
        End If
        ' The neckline arc runs through ShldNeckPt, dpP1 and FrontVPt. FrontVPt may already have
        ' been moved by LocatePtArc.
        AddArcBP(ShldNeckPt, dpP1, FrontVPt) ' collar neckline

        ' Build CF extension to center front line
        ' true only when mirroring on right pattern piece
        If FExtension > 0 Then
            ' CfNeckPt is re-placed on the same arc at a distance equal to the front neck span
            ' (dCfNeckX - gdBNeckLength). That span is 4 for a front of 4, or 2 for the halved
            ' styles.
            LocatePtArc(ShldNeckPt, dpP1, FrontVPt, dCfNeckX - gdBNeckLength, CfNeckPt)
        End If

        ' Build bottom collar ater
        dpP0.X = 0
        ' The bottom edge runs from x = 0 to the shoulder at depth CollarWidth, parallel to the
        ' top edge.
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        ' Build front closure
        dpP1.X = dCfNeckX - 0.375
        ' dpP1 starts 0.375 short of the CF and 0.5 below the collar width. Locate takes CfNeckPt,
        ' that point and CollarWidth + 1.25, and writes its result back into dpP1.
        dpP1.Y = udtSetting.CollarWidth + 0.5
        Locate(CfNeckPt, dpP1, udtSetting.CollarWidth + 1.25, dpP1)
        ' The front edge starts at FrontVPt, so it begins at the end of any closure extension
        ' rather than at CfNeckPt.
        AddLineBP(FrontVPt, dpP1) ' collar cf extension

        ' Get shoulder arc, &
        dpP0.X = dpP1.X
        dpP0.Y = dpP1.Y
        dpP1.X = gdBNeckLength + 0.5
        dpP1.Y = udtSetting.CollarWidth + 0.05
        dpP2.X = gdBNeckLength
        dpP2.Y = udtSetting.CollarWidth
        AddArcBP(dpP2, dpP1, dpP0) ' collar neckline

        ' CB fold to be mirored
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        ' A filled circle marks the shoulder neck point on the top edge.
        FilledCircleMarking(dpP0)

        ' The CF diamond is only drawn when there is no band.
        If Not udtStyle.CollarBand Then
            DrawDiamondMarking(CfNeckPt)
        End If
        If udtSetting.SeamAll > 0 Then
            ' Here AddSeams runs before the text and gets True. The strip-shaped pieces below pass
            ' False and run it after the text.
            AddSeams(116, colUCollar, True)
        End If

        ' Add text
        dpP0.X = gdBNeckLength
        dpP0.Y = udtSetting.CollarWidth / 2
        ' gsPieceName must be set before DrawText, which is given only a position and the layer.
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub

    '
    ' *** new
    '
    Friend Sub TurtleNeckCollar()

        '   Build Collar block, for duration
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Draw fold line
        dpP0.X = 0
        dpP0.Y = 0
        ' The strip spans both halves of the neckline, 2 × (back + front). Back 3 and front 4 give
        ' 14.
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Last fetches the handle of the line just added, so SetDoNotCopyXData tags the fold line
        ' and not some later entity.
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' draw closures lines
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        ' The piece is doubled in height, 2 × CollarWidth, with the midline at CollarWidth.
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' draw middlel folds
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        ' DrawMarkings spans the full length along the midline y = CollarWidth.
        DrawMarkings(dpP0, dpP1)

        ' notch markings
        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        ' Rectangles sit at x = back and x = back + 2 × front. These lie the same distance from
        ' each end, 3 and 11 of 14 in the example.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        ' The bias grainline stays 0.5 inside both long edges at the shoulder position and is
        ' drawn at -gd45Angle.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' Add text
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth - 1
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Run after all text is added
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub

    '
    ' *** new
    '
    Friend Sub MockTurtleNeckCollar()

        '   Build Collar block, for duration
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Draw fold line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' draw closures lines
        dpP0.X = 0
        dpP0.Y = 0
        ' Each short end is a shallow V: from a corner it runs 3/8 inward at the midline and back
        ' out to the opposite corner. The right end mirrors this, inset 0.375.
        dpP1.X = 3 / 8
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 3 / 8
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' CF closure seams
        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' draw middlel folds
        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP1.X = gdBNeckLength * 2 + gdFNeckLength * 2 - 0.375
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 3 / 8
        dpP0.Y = udtSetting.CollarWidth
        ' The midline markings span only between the two inset V points, not the full length.
        DrawMarkings(dpP0, dpP1)

        ' notch markings
        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength + gdFNeckLength * 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength * 2
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' Add text
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth - 1
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Run after all text is added
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub

    '
    ' *** new
    '
    Friend Sub KnitBand()

        '   Build Collar block, for duration
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Despite its name, this value is back + front, half the neckline. The band covers only
        ' one half, so 3 + 4 gives a 7-long strip.
        Dim BackNeckLength As Double = gdBNeckLength + gdFNeckLength

        ' Draw fold line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = BackNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' draw closures lines
        dpP1.X = BackNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' draw separation lines
        dpP0.X = BackNeckLength
        dpP0.Y = 0
        dpP1.X = BackNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' For a plain back, the CB is drawn with DrawCB and tagged through Last and
        ' SetMirrorLineXData. With seam allowance it overshoots both edges by SeamAll, so width 2
        ' and SeamAll 0.5 run it from -0.5 to 4.5. Other back closures get an ordinary line at x =
        ' 0.
        If udtStyle.BClosure = BClosureStyle.Plain Then
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
            Else
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth * 2
                DrawCB(dpP0, dpP1)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
            End If
        Else
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtSetting.CollarWidth * 2
            AddLineBP(dpP0, dpP1)
        End If

        ' notch markings
        dpP0.X = BackNeckLength
        dpP0.Y = 0
        dpP1.X = BackNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        DrawDiamondMarking(dpP0)
        DrawDiamondMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP1.X = BackNeckLength
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        ' A straight grainline runs along the midline, and the bias grainline sits at the shoulder
        ' position.
        DrawGrainline(dpP0, dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' Add text
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Run after all text is added
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub

    '
    ' *** new
    '
    Friend Sub SportCollar()

        '   Build Collar block, for duration
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Get closure extension
        GetExtensions(FExtension, BExtension)

        Dim BackNeckLength As Double = gdBNeckLength + gdFNeckLength

        ' Draw fold line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = BackNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' draw closures lines
        dpP1.X = BackNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, dpP1)

        ' draw separation lines
        Select Case udtStyle.UClosure
            ' For overlapping closures the strip continues FExtension past back + front, with
            ' closing lines top, bottom and end. Diamonds keep the original CF at back + front, so
            ' an extension of 0.75 on a 7 strip ends at 7.75.
            Case UClosureStyle.Overlap, UClosureStyle.DoubleBreasted, UClosureStyle.Button, UClosureStyle.NotchedOverlap
                dpP0.X = BackNeckLength
                dpP0.Y = udtSetting.CollarWidth * 2
                dpP1.X = BackNeckLength + FExtension
                dpP1.Y = udtSetting.CollarWidth * 2
                AddLineBP(dpP0, dpP1)

                dpP0.X = BackNeckLength
                dpP0.Y = 0
                dpP1.X = BackNeckLength + FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = BackNeckLength + FExtension
                dpP0.Y = 0
                dpP1.X = BackNeckLength + FExtension
                dpP1.Y = udtSetting.CollarWidth * 2
                AddLineBP(dpP0, dpP1)

                dpP0.X = BackNeckLength
                dpP0.Y = 0
                dpP1.X = BackNeckLength
                dpP1.Y = udtSetting.CollarWidth * 2
                DrawDiamondMarking(dpP0)
                DrawDiamondMarking(dpP1)
            ' Every other closure just closes the end at back + front, with no diamonds.
            Case Else
                dpP0.X = BackNeckLength
                dpP0.Y = 0
                dpP1.X = BackNeckLength
                dpP1.Y = udtSetting.CollarWidth * 2
                AddLineBP(dpP0, dpP1)
        End Select

        ' CB line
        If udtStyle.BClosure = BClosureStyle.Plain Then
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth * 2 + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
                TinyCircleMarking(dpP1)
                gActiveCAD.Last(glEHandle0)
                SetNumCopiesXData(glEHandle0, 1)
            Else
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = udtSetting.CollarWidth * 2
                DrawCB(dpP0, dpP1)
                gActiveCAD.Last(glEHandle0)
                SetMirrorLineXData(glEHandle0)
                TinyCircleMarking(dpP1)
                gActiveCAD.Last(glEHandle0)
                SetNumCopiesXData(glEHandle0, 1)
            End If
        Else
            ' left closure extension
            dpP0.X = 0
            dpP0.Y = udtSetting.CollarWidth * 2
            dpP1.X = -BExtension
            dpP1.Y = udtSetting.CollarWidth * 2
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -BExtension
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = -BExtension
            dpP0.Y = 0
            dpP1.X = -BExtension
            dpP1.Y = udtSetting.CollarWidth * 2
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtSetting.CollarWidth * 2
            FilledCircleMarking(dpP0)
            FilledCircleMarking(dpP1)
        End If

        ' notch markings
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP1.X = BackNeckLength
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        DrawGrainline(dpP0, dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = 0.5
        dpP1.X = gdBNeckLength
        dpP1.Y = udtSetting.CollarWidth * 2 - 0.5
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        ' Add text
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Run after all text is added
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

    End Sub

    '
    ' *** new
    '
    Friend Sub DartedHood()

        ' Build Collar block, for duration
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Dim dHClosure As Double
        Dim HoodCfPt As modStructures.Point2d
        Dim FrontVPt As modStructures.Point2d
        ' Point2d is filled field by field without New, so BackVPt starts at zero, and its Y of 0
        ' is read before BackVPt is assigned.
        Dim BackVPt As modStructures.Point2d

        ' Get arc layout values
        dpP0.X = gdBNeckLength
        dpP0.Y = BackVPt.Y
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = BackVPt.Y
        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25
        ' LocatePtArc works on an arc through (back, 0), (back + 0.25, 0) and (back + front,
        ' -1.25). It is given the front neck length as its distance and returns the CF neck point
        ' in HoodCfPt.
        LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, HoodCfPt)

        ' Original collar layout values
        dHClosure = udtSetting.CollarBandWidth - HoodCfPt.X
        BackVPt.X = -dHClosure
        BackVPt.Y = 0
        FrontVPt.X = HoodCfPt.X
        ' FrontVPt keeps the CF x and is offset by CollarBandHeight in y from HoodCfPt.
        FrontVPt.Y = HoodCfPt.Y + udtSetting.CollarBandHeight

        ' Build top folds
        Dim FoldPt1 As modStructures.Point2d
        FoldPt1.X = gdBNeckLength
        FoldPt1.Y = BackVPt.Y
        Dim FoldPt2 As modStructures.Point2d
        ' The second fold sits at back - dHClosure. Back 3 and closure 3 put it at x = 0.
        FoldPt2.X = -(dHClosure - gdBNeckLength)
        FoldPt2.Y = BackVPt.Y
        FilledRectangleMarking(FoldPt1)
        FilledRectangleMarking(FoldPt2)

        ' draw closures lines
        AddLineBP(BackVPt, FoldPt2)

        ' draw dart legs
        Dim DartTipPt As modStructures.Point2d
        ' The tip is dHClosure / 2 along x from the second fold and dHClosure + 2 along y. With
        ' closure 3 this gives (1.5, 5), and both legs meet there.
        DartTipPt.X = FoldPt2.X + dHClosure / 2
        DartTipPt.Y = BackVPt.Y + (dHClosure + 2)
        DrawDartLeg(FoldPt2, DartTipPt)
        DrawDartLeg(FoldPt1, DartTipPt)

        ' Build front neck
        dpP0.X = gdBNeckLength
        dpP0.Y = FoldPt1.Y
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = FoldPt1.Y
        ' The front neck arc starts with the same two points used to locate HoodCfPt and ends on
        ' it.
        AddArcBP(dpP0, dpP1, HoodCfPt)

        ' Build CF extension to center front line
        DrawCF(HoodCfPt, FrontVPt)

        ' Build center front fold marking mark
        DrawDiamondMarking(HoodCfPt)

        ' Build top button and hole marking
        dpP0.X = HoodCfPt.X - 1 / 2
        dpP0.Y = HoodCfPt.Y + 2
        CircleMarking(dpP0)

        ' Build closure and front closure lines
        dpP0.X = HoodCfPt.X
        dpP0.Y = FrontVPt.Y
        dpP1.X = HoodCfPt.X / 2
        dpP1.Y = FrontVPt.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = HoodCfPt.X / 2
        dpP0.Y = FrontVPt.Y
        dpP1.X = HoodCfPt.X / 2 - 1 / 4
        dpP1.Y = FrontVPt.Y
        dpP2.X = -dHClosure
        dpP2.Y = FrontVPt.Y / 2
        AddArcBP(dpP0, dpP1, dpP2)

        ' Build closure up line
        dpP1.X = -dHClosure
        dpP1.Y = FrontVPt.Y / 2
        AddLineBP(BackVPt, dpP1)

        ' Build closure up line
        dpP0.X = HoodCfPt.X
        dpP0.Y = FrontVPt.Y
        dpP1.X = HoodCfPt.X + 1
        dpP1.Y = FrontVPt.Y
        AddLineBP(dpP0, dpP1)

        ' Build closure up line
        dpP0.X = HoodCfPt.X + 1
        dpP0.Y = FrontVPt.Y
        dpP1.X = HoodCfPt.X + 1
        dpP1.Y = HoodCfPt.Y
        AddLineBP(dpP0, dpP1)

        ' Build closure up line
        dpP0.X = HoodCfPt.X + 1
        dpP0.Y = HoodCfPt.Y
        AddLineBP(dpP0, HoodCfPt)

        ' Add text
        dpP0.X = 4
        dpP0.Y = FrontVPt.Y / 2
        ' This piece uses a fixed name rather than the collar style text.
        gsPieceName = "Fitted Hood"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            ' Seams here take True, as for the wing collar.
            AddSeams(116, colUCollar, True)
        End If

    End Sub


End Module
