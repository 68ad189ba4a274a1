''' <summary>
''' Draws the flat pattern pieces for eight hat styles into the active CAD drawing, sized from the
''' measurements in udtAccess (Circum, Height, Depth) and the seam allowance udtSetting.SeamAll.
''' Each routine works the same way: it picks a layer and colour with gActiveCAD for one piece,
''' builds its outline from lines, three-point arcs and circles, adds notches, markings, a grainline
''' and a label (gsPieceName is set just before DrawText), then moves on to the next piece. Once
''' every piece is drawn, AddSeams runs per layer when SeamAll is positive, and SeparatePieces then
''' moves chosen layers apart by fixed offsets. The module-level points, CRadius and LegLength are
''' shared scratch values that every routine overwrites. No routine relies on values left behind by
''' another.
''' </summary>
Friend Module modHats

#Region "Global Variables"
    ''' <summary>
    ''' Scratch points that the routines reuse to describe the line, arc or grainline about to be
    ''' drawn. Their contents only matter between being set and the next drawing call.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Shared construction points. GatheredCloche, ShapedBeret, RuchedSunHat and Tricorn declare
    ''' locals with some of these names, and inside those routines the locals hide the module
    ''' fields.
    ''' </summary>
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    Private P3 As modStructures.Point2d
    Private P4 As modStructures.Point2d
    Private P5 As modStructures.Point2d
    Private P6 As modStructures.Point2d
    Private P7 As modStructures.Point2d
    Private P8 As modStructures.Point2d
    Private P9 As modStructures.Point2d
    Private P10 As modStructures.Point2d

    ''' <summary>
    ''' Radius for the current piece. It is recomputed at the start of every routine, and
    ''' DartedBeret and GatheredCloche reassign it midway for a later piece.
    ''' </summary>
    Private CRadius As Double
    ''' <summary>
    ''' Holds whichever length was measured most recently, either along an arc or between two
    ''' points. Within one routine it changes meaning several times.
    ''' </summary>
    Private LegLength As Double
#End Region

#Region "Darted Beret"
    ''' <summary>
    ''' Draws a band on layer 100, shaped around a half circle, and a darted crown on layer 101. The
    ''' crown is sized from the length of the band's outer edge.
    ''' </summary>
    Friend Sub DartedBeret()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Gives CRadius = Circum / π, so a half circle of this radius is π × CRadius = Circum
        ' long. For example, Circum 22 gives a radius of about 7.003.
        CRadius = udtAccess.Circum / (2 * Math.PI) * 2

        ' The three points are the left, bottom and right points of a circle of radius CRadius
        ' about (Height, Height). The arc through them is the lower half circle that forms the
        ' band's inner edge.
        dpP0.X = udtAccess.Height - CRadius
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Height
        dpP1.Y = udtAccess.Height - CRadius

        dpP2.X = udtAccess.Height + CRadius
        dpP2.Y = udtAccess.Height

        AddArcBP(dpP0, dpP1, dpP2)

        ' LegLength is measured along that arc. P0 sits halfway along it, at the bottom, and P1
        ' and P2 sit 2 and 4 units short of halfway, marking a short span on the inner edge.
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 2), P0)
        LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 2) - 2, P1)
        LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 2) - 4, P2)
        RectangleMarking(P1)
        RectangleMarking(P2)

        ' A point is started 2 units out from P1 and from P2, turned by gdRAngle with opposite
        ' signs, and then pushed by Locate to Height / 2 from its base point. All four points get
        ' rectangle markings.
        LinePt(P1, P2, 2, gdRAngle, P3)
        Locate(P1, P3, (udtAccess.Height / 2), P3)
        LinePt(P2, P1, 2, -gdRAngle, P4)
        Locate(P2, P4, (udtAccess.Height / 2), P4)
        RectangleMarking(P3)
        RectangleMarking(P4)

        ' Two straight top-edge pieces at y = Height, each Height long, continue outward from the
        ' ends of the half circle. Each one is notched at its midpoint.
        dpP0.X = -CRadius
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Height - CRadius
        dpP1.Y = udtAccess.Height

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        TopNotch(P10)

        dpP0.X = udtAccess.Height + CRadius
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Height + CRadius + udtAccess.Height
        dpP1.Y = udtAccess.Height

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        TopNotch(P10)

        ' The outer edge is an arc from the far left end (−CRadius, Height), down through (Height,
        ' −CRadius), to the far right end (2 × Height + CRadius, Height), which closes the band.
        ' Its length is kept in LegLength to size the crown.
        dpP0.X = -CRadius
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Height
        dpP1.Y = -CRadius

        dpP2.X = udtAccess.Height + CRadius + udtAccess.Height
        dpP2.Y = udtAccess.Height

        AddArcBP(dpP0, dpP1, dpP2)
        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        CircleMarking(dpP1)
        ' Circle markings go on the lowest point of the outer arc and on a point 4 units past
        ' halfway along it.
        LocatePtArc(dpP0, dpP1, dpP2, (LegLength / 2) + 4, dpP0)
        CircleMarking(dpP0)

        ' The grainline runs down x = Height, from 0.5 below the inner edge's lowest point (P0) to
        ' 0.5 above the outer edge's lowest point at −CRadius.
        dpP0.X = udtAccess.Height
        dpP0.Y = P0.Y - 0.5

        dpP1.X = udtAccess.Height
        dpP1.Y = -(CRadius - 0.5)

        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Height + 4
        dpP0.Y = udtAccess.Height - CRadius
        gsPieceName = "Darted Beret - Band"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The crown uses a new CRadius = (outer band edge length + 6) / π, the same diameter-style
        ' formula as the band, with 6 units added to the band edge.
        CRadius = (LegLength + 6) / (2 * Math.PI) * 2

        Dim CircleCenter As modStructures.Point2d

        ' CircleCenter is the point every dart is swung around, and the right-hand edges run
        ' toward it.
        CircleCenter.X = CRadius * 0.5 + 0.5
        CircleCenter.Y = CRadius * 0.5

        ' MidP1 becomes the midpoint of the segment on x = 0 from CRadius − 0.5 down to half that
        ' height, i.e. y = 0.75 × (CRadius − 0.5). The first dart's apex is pulled toward it.
        dpP0.X = 0
        dpP0.Y = CRadius - 0.5

        dpP1.X = 0
        dpP1.Y = (CRadius - 0.5) / 2

        Dim MidP1 As modStructures.Point2d

        LocateMid(dpP0, dpP1, MidP1)

        ' This arc runs from the leftmost crown point (−(CRadius/2 + 0.5), CRadius/2), through
        ' (−0.25, CRadius − 0.5), to (0, CRadius − 0.5), which is the upper outline that the darts
        ' are cut into.
        dpP0.X = -(CRadius * 0.5 + 0.5)
        dpP0.Y = CRadius * 0.5

        dpP1.X = -0.25
        dpP1.Y = CRadius - 0.5

        dpP2.X = 0
        dpP2.Y = CRadius - 0.5

        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        ' P0 is halfway along the upper arc. LegLength is then reused as the CircleCenter–P0
        ' distance, so P1 is P0 swung by −5° about CircleCenter at the same distance, opening the
        ' first dart.
        LocatePtArc(dpP0, dpP1, dpP2, LegLength * 0.5, P0)
        LegLength = LINELENGTH(CircleCenter, P0)
        LinePt(CircleCenter, P0, LegLength, DEG2RAD(-5), P1)

        Dim MIdP2 As modStructures.Point2d
        Dim MIdP3 As modStructures.Point2d

        ' The dart apex MIdP3 is halfway between the middle of the dart opening (MIdP2) and MidP1.
        ' Both legs are drawn from the opening points to that apex and then trued.
        LocateMid(P0, P1, MIdP2)
        LocateMid(MIdP2, MidP1, MIdP3)
        DrawDartLeg(P0, MIdP3)
        DrawDartLeg(P1, MIdP3)
        TrueDartEndHats(P0, P1, MIdP3)

        ' P6 is 1 unit from MidP1 toward the opening's midpoint. The marking runs from the apex to
        ' there.
        Locate(MidP1, MIdP2, 1, P6)
        DrawMarkings(MIdP3, P6)

        ' At this point LegLength still holds the CircleCenter–P0 distance, so the second dart's
        ' opening starts at 0.125 of that distance along the upper arc, not 0.125 of the arc.
        LocatePtArc(dpP0, dpP1, dpP2, (LegLength * 0.125), P2)

        LegLength = LINELENGTH(CircleCenter, P2)
        LinePt(CircleCenter, P2, LegLength, DEG2RAD(-5), P3)

        ' The second dart's apex is pulled toward a point on x = 0 that is CRadius / 16 above half
        ' the crown height.
        MidP1.X = 0
        MidP1.Y = CRadius / 2 + (CRadius * 0.0625)
        LocateMid(P2, P3, MIdP2)
        LocateMid(MIdP2, MidP1, MIdP3)
        DrawDartLeg(P2, MIdP3)
        DrawDartLeg(P3, MIdP3)
        TrueDartEndHats(P2, P3, MIdP3)

        Locate(MidP1, MIdP2, 1, P6)
        DrawMarkings(MIdP3, P6)

        dpP0.X = 0
        dpP0.Y = CRadius - 0.5

        dpP1.X = -0.25
        dpP1.Y = CRadius - 0.5

        ' The top outline is closed from (0, CRadius − 0.5) back to P1 with an arc through (−0.25,
        ' CRadius − 0.5).
        AddArcBP(dpP0, dpP1, P1)

        ' The third dart sits on a lower arc from the leftmost point to (0, 0.5). Its opening
        ' starts at LegLength × 0.0625, where LegLength is the CircleCenter–P2 distance, and it is
        ' swung +5°, opposite to the upper darts.
        dpP0.X = -(CRadius * 0.5 + 0.5)
        dpP0.Y = CRadius * 0.5

        dpP1.X = -0.25
        dpP1.Y = 0.5

        dpP2.X = 0
        dpP2.Y = 0.5

        LocatePtArc(dpP0, dpP1, dpP2, LegLength * 0.0625, P4)
        LegLength = LINELENGTH(CircleCenter, P4)
        LinePt(CircleCenter, P4, LegLength, DEG2RAD(5), P5)

        ' The third dart's apex is pulled toward a point CRadius / 16 below half the crown height,
        ' mirroring the second dart.
        MidP1.X = 0
        MidP1.Y = CRadius / 2 - (CRadius * 0.0625)

        LocateMid(P4, P5, MIdP2)
        LocateMid(MIdP2, MidP1, MIdP3)
        DrawDartLeg(P4, MIdP3)
        DrawDartLeg(P5, MIdP3)
        TrueDartEndHats(P4, P5, MIdP3)

        Locate(MidP1, MIdP2, 1, P6)
        DrawMarkings(MIdP3, P6)

        ' The outline is joined between the darts: an arc from P4 through the leftmost point to
        ' P2, a straight line from P3 to P0, and an arc from P5 to (0, 0.5). The last arc still
        ' uses the dpP1 and dpP2 values set for the lower arc.
        dpP0.X = -(CRadius * 0.5 + 0.5)
        dpP0.Y = CRadius * 0.5
        AddArcBP(P4, dpP0, P2)
        AddLineBP(P3, P0)
        AddArcBP(P5, dpP1, dpP2)

        ' Two short arcs from the right ends of the top and bottom outline run through points 0.25
        ' further right and finish at CircleCenter. Circle markings go at the top end and 4 units
        ' along that arc.
        dpP0.X = 0
        dpP0.Y = CRadius - 0.5

        dpP1.X = 0.25
        dpP1.Y = CRadius - 0.5

        AddArcBP(dpP0, dpP1, CircleCenter)
        CircleMarking(dpP0)
        LocatePtArc(dpP0, dpP1, CircleCenter, 4, dpP0)
        CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = 0.5

        dpP1.X = 0.25
        dpP1.Y = 0.5

        AddArcBP(dpP0, dpP1, CircleCenter)

        ' The crown label is placed at the third dart's target point, which MidP1 holds at this
        ' moment.
        dpP0.X = MidP1.X
        dpP0.Y = MidP1.Y
        gsPieceName = "Darted Beret - Crown"
        DrawText(dpP0, 101)

        ' Seams are added for both layers while the pieces still sit where they were drawn.
        ' SeparatePieces runs only afterwards.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' Only the crown layer is moved, by (3, 5). The band stays in place.
        dpP0.X = 3
        dpP0.Y = 5
        SeparatePieces(101, dpP0)
    End Sub
#End Region
#Region "Gathered Cloche"
    ''' <summary>
    ''' Draws a band-and-knot rectangle (100), a crown centre (101), left and right crown sides
    ''' (102, 105) and a circular lining (104).
    ''' </summary>
    Friend Sub GatheredCloche()
        Dim CopyDistance As Double
        Dim ExtraCircum As Double

        ' The crown circle is given a circumference of Circum + 8. For example, Circum 22 gives
        ' 30, so CRadius is about 4.775.
        ExtraCircum = udtAccess.Circum + 2 + 6
        CRadius = ExtraCircum / (2 * Math.PI)

        ' The band is drawn CopyDistance (10) longer than Circum.
        CopyDistance = 10

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Height

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum + CopyDistance
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum + CopyDistance
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum + CopyDistance
        dpP1.Y = udtAccess.Height

        AddLineBP(dpP0, dpP1)
        ' Small circle markings go 4.5 units ((10 / 2) − 0.5) in from each end of the top edge,
        ' with a small rectangle marking at its middle.
        Locate(dpP0, dpP1, (CopyDistance / 2) - 0.5, P10)
        SmallCircleMarking(P10)
        Locate(dpP1, dpP0, (CopyDistance / 2) - 0.5, P10)
        SmallCircleMarking(P10)
        LocateMid(dpP0, dpP1, P10)
        SmallRectangleMarking(P10)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = udtAccess.Circum + CopyDistance
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        ' The bottom edge gets the same markings as the top edge.
        Locate(dpP0, dpP1, (CopyDistance / 2) - 0.5, P10)
        SmallCircleMarking(P10)
        Locate(dpP1, dpP0, (CopyDistance / 2) - 0.5, P10)
        SmallCircleMarking(P10)
        LocateMid(dpP0, dpP1, P10)
        SmallRectangleMarking(P10)

        dpP0.X = (udtAccess.Circum + CopyDistance) / 2
        dpP0.Y = 0.25

        dpP1.X = (udtAccess.Circum + CopyDistance) / 2
        dpP1.Y = udtAccess.Height - 0.5

        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Gathered Cloche Band and Knot"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' These points are the bottom, leftmost and top points of a circle of radius CRadius about
        ' (0, CRadius). P0 and P1 are set (Circum / 2) × 0.165 along the left half, from the
        ' bottom and from the top; Circum 22 gives 1.815.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = -CRadius
        dpP1.Y = CRadius

        dpP2.X = 0
        dpP2.Y = CRadius * 2

        Dim P0 As modStructures.Point2d
        Dim P1 As modStructures.Point2d

        LocatePtArc(dpP0, dpP1, dpP2, ((udtAccess.Circum / 2) * 0.165), P0)
        LocatePtArc(dpP2, dpP1, dpP0, ((udtAccess.Circum / 2) * 0.165), P1)

        ' The chord P0–P1 is the seam line between the crown centre and the left side piece, and
        ' it is notched at its middle.
        AddLineBP(P0, P1)
        LocateMid(P0, P1, P10)
        LeftNotch(P10)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = CRadius
        dpP1.Y = CRadius

        dpP2.X = 0
        dpP2.Y = CRadius * 2

        Dim P2 As modStructures.Point2d
        Dim P3 As modStructures.Point2d

        ' The same construction on the right half of the circle gives P2, P3 and the right-hand
        ' chord.
        LocatePtArc(dpP0, dpP1, dpP2, ((udtAccess.Circum / 2) * 0.165), P2)
        LocatePtArc(dpP2, dpP1, dpP0, ((udtAccess.Circum / 2) * 0.165), P3)

        AddLineBP(P2, P3)
        LocateMid(P2, P3, P10)
        RightNotch(P10)

        ' The crown centre is closed by an arc from P1 over the top of the circle to P3, and an
        ' arc from P0 under the bottom to P2.
        dpP1.X = 0
        dpP1.Y = CRadius * 2
        AddArcBP(P1, dpP1, P3)

        SmallRectangleMarking(P1)

        dpP1.X = 0
        dpP1.Y = 0
        AddArcBP(P0, dpP1, P2)

        Dim CircleCenter As modStructures.Point2d

        ' A small circle marking is placed 0.5 along the bottom arc, measured from P2.
        LocatePtArc(P2, dpP1, P0, 0.5, CircleCenter)
        SmallCircleMarking(CircleCenter)

        dpP0.X = 0
        dpP0.Y = 0.5

        dpP1.X = 0
        dpP1.Y = (CRadius * 2) - 0.5

        DrawGrainline(dpP0, dpP1)

        dpP0.X = P0.X + 0.125
        dpP0.Y = CRadius + 0.5
        gsPieceName = "Gathered Cloche - Crown Center"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The left side piece runs from P4 to P5, which are 0.5 in from P0 and P1 along the left
        ' arc. Its outer edge passes through the leftmost circle point, and its inner edge is an
        ' arc through the midpoint of the P0–P1 chord.
        dpP1.X = -CRadius
        dpP1.Y = CRadius

        Dim P4 As modStructures.Point2d
        Dim P5 As modStructures.Point2d
        LocatePtArc(P0, dpP1, P1, 0.5, P4)
        LocatePtArc(P1, dpP1, P0, 0.5, P5)
        AddArcBP(P4, dpP1, P5)
        SmallRectangleMarking(P5)

        Dim Center As modStructures.Point2d

        LocateMid(P0, P1, Center)
        AddArcBP(P4, Center, P5)
        RightNotch(Center)

        ' The grainline sits 1 unit left of P0, running between 1 unit inside the side piece's
        ' ends.
        dpP0.X = P0.X - 1
        dpP0.Y = P5.Y - 1

        dpP1.X = P0.X - 1
        dpP1.Y = P4.Y + 1

        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(CRadius - 0.125)
        dpP0.Y = CRadius + 0.5
        gsPieceName = "Gathered Cloche Crown - Left Side"
        DrawText(dpP0, 102)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The right side piece mirrors the left one, using P2, P3 and the rightmost circle point.
        ' The local P0 is no longer needed here, so it is reused for the small circle marking
        ' halfway along the outer arc.
        dpP1.X = CRadius
        dpP1.Y = CRadius

        Dim P6 As modStructures.Point2d
        Dim P7 As modStructures.Point2d
        LocatePtArc(P2, dpP1, P3, 0.5, P6)
        LocatePtArc(P3, dpP1, P2, 0.5, P7)
        AddArcBP(P6, dpP1, P7)
        LocatePtArc(P6, dpP1, P7, 0.5, P0)
        SmallCircleMarking(P0)

        LocateMid(P2, P3, Center)
        AddArcBP(P6, Center, P7)
        LeftNotch(Center)

        dpP0.X = P2.X + 1
        dpP0.Y = P7.Y - 1

        dpP1.X = P2.X + 1
        dpP1.Y = P6.Y + 1

        DrawGrainline(dpP0, dpP1)

        dpP0.X = Center.X + 0.125
        dpP0.Y = CRadius + 0.5
        gsPieceName = "Gathered Cloche Right Side - Cut 1"
        DrawText(dpP0, 105)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' CRadius is reset so that the lining circle's circumference is Circum itself; Circum 22
        ' gives a radius of about 3.501.
        CRadius = udtAccess.Circum / (2 * Math.PI)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = CRadius

        AddCircleBP(dpP0, dpP1)
        FilledRectangleMarking(dpP1)
        ' The lining is a single circle, so its seam line is drawn directly as a second circle
        ' SeamAll larger and recoloured colSeams. Layer 104 is not passed to AddSeams.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = 0
            dpP1.Y = CRadius + udtSetting.SeamAll

            AddCircleBP(dpP0, dpP1)
            gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        dpP0.X = -(CRadius / 2)
        dpP0.Y = 0
        gsPieceName = "Gathered Cloche - Lining"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' Each crown layer and the lining are moved out by fixed offsets, with the lining placed
        ' twice as far up as the crown pieces.
        dpP0.X = 12
        dpP0.Y = udtAccess.Height * 2
        SeparatePieces(101, dpP0)

        dpP0.X = 9
        dpP0.Y = udtAccess.Height * 2
        SeparatePieces(102, dpP0)

        dpP0.X = 15
        dpP0.Y = udtAccess.Height * 2
        SeparatePieces(105, dpP0)

        dpP0.X = -3
        dpP0.Y = udtAccess.Height * 4
        SeparatePieces(104, dpP0)
    End Sub
#End Region
#Region "Shaped Beret"
    ''' <summary>
    ''' Draws a band (100), a lower crown (102) and a crown (101). The crown is sized from Circum
    ''' plus 10.
    ''' </summary>
    Friend Sub ShapedBeret()
        Dim ExtraCircum As Double

        ' The crown circle gets a circumference of Circum + 10, and CRadius is its radius.
        ExtraCircum = udtAccess.Circum + 2 + 8
        CRadius = ExtraCircum / (2 * Math.PI)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The band's sides flare out 0.5 at the bottom, so the bottom spans Circum + 1 while the
        ' top spans Circum.
        dpP0.X = -0.5
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Height

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum + 0.5
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        ' The top edge is an arc that dips 0.5 at the middle. The bottom edge bows 0.5 below y =
        ' 0.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = udtAccess.Height - 0.5

        dpP2.X = udtAccess.Circum
        dpP2.Y = udtAccess.Height

        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P10)
        FilledCircleMarking(P10)

        dpP0.X = -0.5
        dpP0.Y = 0

        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = -0.5

        dpP2.X = udtAccess.Circum + 0.5
        dpP2.Y = 0

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = 0

        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = udtAccess.Height - 1

        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Shaped Beret - Band"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The lower crown starts from an arc running from (0, Height) through a point 4 lower at
        ' mid-width to (Circum, Height). LegLength is its full length.
        dpP0.X = 0
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = udtAccess.Height - 4

        dpP2.X = udtAccess.Circum
        dpP2.Y = udtAccess.Height

        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        Dim P0 As modStructures.Point2d
        Dim P1 As modStructures.Point2d
        Dim P2 As modStructures.Point2d
        Dim P3 As modStructures.Point2d
        Dim P4 As modStructures.Point2d

        ' P0 and P1 are trimmed (LegLength − Circum) / 2 in from each end, so the arc kept between
        ' them is Circum long, the same as the band's top. For example, LegLength 23 with Circum
        ' 22 trims 0.5 from each end.
        LocatePtArc(dpP0, dpP1, dpP2, (LegLength - udtAccess.Circum) / 2, P0)
        LocatePtArc(dpP2, dpP1, dpP0, (LegLength - udtAccess.Circum) / 2, P1)
        AddArcBP(P0, dpP1, P1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        LocateMidArc(P0, dpP1, P1, P4)
        FilledCircleMarking(P4)

        ' P2 is found Depth along the arc from P0 and then turned by −gdRAngle about P0 at the
        ' same distance, giving a side edge of length Depth. P3 mirrors this from P1 with
        ' +gdRAngle.
        LocatePtArc(P0, dpP1, P1, udtAccess.Depth, P2)
        LinePt(P0, P2, udtAccess.Depth, -gdRAngle, P2)
        AddLineBP(P0, P2)
        LocateMid(P0, P2, P10)
        RectangleMarking(P10)

        LocatePtArc(P1, dpP1, P0, udtAccess.Depth, P3)
        LinePt(P1, P3, udtAccess.Depth, gdRAngle, P3)
        AddLineBP(P1, P3)
        LocateMid(P1, P3, P10)
        RectangleMarking(P10)

        ' The arc midpoint P4 is moved down by Depth, so the lower edge runs from P2 through it to
        ' P3.
        P4.Y = P4.Y - udtAccess.Depth
        AddArcBP(P2, P4, P3)
        LocateMidArc(P2, P4, P3, P10)
        SmallCircleMarking(P10)
        SmallRectangleMarking(P2)
        SmallRectangleMarking(P3)

        dpP0.X = P4.X
        dpP0.Y = P4.Y + (udtAccess.Depth - 0.5)

        dpP1.X = P4.X
        dpP1.Y = P4.Y + 0.5

        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = P4.Y + 2
        gsPieceName = "Shaped Beret - Lower Crown"
        DrawText(dpP0, 102)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The crown uses the left half of a circle of radius CRadius about (0, CRadius), trimmed 1
        ' unit in from each end at P0 and P1.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = -CRadius
        dpP1.Y = CRadius

        dpP2.X = 0
        dpP2.Y = CRadius * 2

        LocatePtArc(dpP0, dpP1, dpP2, 1, P0)
        LocatePtArc(dpP2, dpP1, dpP0, 1, P1)
        AddArcBP(P0, dpP1, P1)
        SmallCircleMarking(P1)
        SmallRectangleMarking(P0)

        ' The crown is closed by an arc from P0 through the circle centre (0, CRadius) to P1, and
        ' a filled rectangle marks that centre point.
        dpP1.X = 0
        dpP1.Y = CRadius
        AddArcBP(P0, dpP1, P1)
        FilledRectangleMarking(dpP1)

        dpP0.X = -0.5
        dpP0.Y = CRadius

        dpP1.X = -(CRadius - 0.5)
        dpP1.Y = CRadius

        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(CRadius - 0.5)
        dpP0.Y = CRadius + 0.5
        gsPieceName = "Shaped Beret - Crown"
        DrawText(dpP0, 101)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' The crown is moved left by its radius, and the lower crown is moved up by four times
        ' Depth.
        dpP0.X = -CRadius
        dpP0.Y = 0
        SeparatePieces(101, dpP0)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth * 4
        SeparatePieces(102, dpP0)
    End Sub
#End Region
#Region "Ruched Pillbox"
    ''' <summary>
    ''' Draws a ruching strip cut on a fold (100), a band (101), a band lining (107) and a circular
    ''' crown (104).
    ''' </summary>
    Friend Sub RuchedPillbox()
        ' CRadius gives a crown circle whose circumference is Circum.
        CRadius = udtAccess.Circum / (2 * Math.PI)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The ruching strip is Height / 3 tall and reaches 1.5 × Circum to the fold. Its left edge
        ' is flagged not to be copied.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Height / 3

        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height / 3

        dpP1.X = udtAccess.Circum * 1.5
        dpP1.Y = udtAccess.Height / 3

        AddLineBP(dpP0, dpP1)

        ' The fold line at x = 1.5 × Circum reaches SeamAll past both the top and bottom edges,
        ' and it is flagged as the mirror line.
        dpP0.X = udtAccess.Circum * 1.5
        dpP0.Y = udtAccess.Height / 3 + udtSetting.SeamAll

        dpP1.X = udtAccess.Circum * 1.5
        dpP1.Y = -udtSetting.SeamAll

        DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        ' The fold label sits 0.375 left of the fold, rotated 90.
        dpP0.X = udtAccess.Circum * 1.5 - 0.375
        dpP0.Y = 0

        DrawFoldlineText(100, dpP0, 90)

        dpP0.X = udtAccess.Circum * 1.5
        dpP0.Y = udtAccess.Height / 3

        dpP1.X = udtAccess.Circum * 1.5
        dpP1.Y = 0

        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = udtAccess.Circum * 1.5
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height / 3 / 2
        gsPieceName = "Ruched Pillbox - Ruching"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The band is Height × 0.33 tall, slightly less than the strip's Height / 3. For example,
        ' Height 6 gives 1.98 for the band against 2 for the strip.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Height * 0.33

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height * 0.33

        dpP1.X = udtAccess.Circum
        dpP1.Y = udtAccess.Height * 0.33

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        SmallCircleMarking(P10)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height * 0.33

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = udtAccess.Circum
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        SmallCircleMarking(P10)

        dpP0.X = udtAccess.Circum * 0.5
        dpP0.Y = udtAccess.Height * 0.33 - 0.375

        dpP1.X = udtAccess.Circum * 0.5
        dpP1.Y = 0.375

        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = udtAccess.Height * 0.33 / 2
        gsPieceName = "Ruched Pillbox - Band"
        DrawText(dpP0, 101)

        ' The band lining is a full Height tall and Circum long, and its left edge is flagged not
        ' to be copied.
        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Height

        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum
        dpP1.Y = udtAccess.Height

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum * 0.5
        dpP0.Y = udtAccess.Height - 0.375

        dpP1.X = udtAccess.Circum * 0.5
        dpP1.Y = 0.375

        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2 + 0.5
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Ruched Pillbox Band - Lining"
        DrawText(dpP0, 107)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The crown is a circle of radius CRadius, flagged not to be copied. When SeamAll is
        ' positive, its seam circle is drawn directly, as in the other circular linings.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = CRadius

        AddCircleBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = 0
            dpP1.Y = CRadius + udtSetting.SeamAll

            AddCircleBP(dpP0, dpP1)
            gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        dpP0.X = -(CRadius / 2)
        dpP0.Y = 0
        gsPieceName = "Ruched Pillbox - Crown"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)

        ' The band, lining and crown are stacked below the ruching strip, each further down than
        ' the last.
        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height + 2)
        SeparatePieces(101, dpP0)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = -(udtAccess.Height * 2 + 4)
        SeparatePieces(107, dpP0)

        dpP0.X = 0
        dpP0.Y = -(CRadius * 2)
        SeparatePieces(104, dpP0)
    End Sub
#End Region
#Region "Ruched Sun Hat"
    ''' <summary>
    ''' Draws one sun hat piece on a fold (100) and a binding strip (105).
    ''' </summary>
    Friend Sub RuchedSunHat()
        Dim SunHatLength As Double
        Dim d1 As Double

        CRadius = udtAccess.Circum / (2 * Math.PI)

        ' SunHatLength = Height + 2 × Depth + CRadius, and d1 = 0.625 × Circum is the piece width.
        ' For example, Circum 22 gives d1 = 13.75 and CRadius of about 3.501.
        SunHatLength = udtAccess.Height + (udtAccess.Depth * 2) + CRadius
        d1 = (udtAccess.Circum * 2.5) / 4

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The fold line at x = 0 reaches SeamAll past both ends, and it is flagged as the mirror
        ' line.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll

        dpP1.X = 0
        dpP1.Y = SunHatLength + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = SunHatLength

        dpP1.X = d1
        dpP1.Y = SunHatLength

        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 1)

        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        ' Marking lines run across the piece CRadius below the top and at y = 2 × Depth.
        dpP0.X = 0
        dpP0.Y = SunHatLength - CRadius

        dpP1.X = d1
        dpP1.Y = SunHatLength - CRadius

        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = SunHatLength - CRadius

        dpP1.X = 0
        dpP1.Y = udtAccess.Depth * 2

        Dim P0 As modStructures.Point2d
        Dim P1 As modStructures.Point2d
        Dim P2 As modStructures.Point2d
        Dim P3 As modStructures.Point2d
        Dim P4 As modStructures.Point2d
        Dim P5 As modStructures.Point2d
        Dim P6 As modStructures.Point2d
        Dim P7 As modStructures.Point2d

        ' The span from y = 2 × Depth up to SunHatLength − CRadius is exactly Height long, so
        ' 0.2–0.8 of Height splits it into fifths. For example, Height 5 puts points at 1, 2, 3
        ' and 4 above the lower line.
        Locate(dpP1, dpP0, udtAccess.Height * 0.2, P0)
        Locate(dpP1, dpP0, udtAccess.Height * 0.4, P2)
        Locate(dpP1, dpP0, udtAccess.Height * 0.6, P4)
        Locate(dpP1, dpP0, udtAccess.Height * 0.8, P6)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = d1
        dpP0.Y = SunHatLength - CRadius

        dpP1.X = d1
        dpP1.Y = udtAccess.Depth * 2

        ' The same four points are set on the right edge at x = d1. Each left point is then joined
        ' to its right partner by a marking line.
        Locate(dpP1, dpP0, udtAccess.Height * 0.2, P1)
        Locate(dpP1, dpP0, udtAccess.Height * 0.4, P3)
        Locate(dpP1, dpP0, udtAccess.Height * 0.6, P5)
        Locate(dpP1, dpP0, udtAccess.Height * 0.8, P7)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        DrawMarkings(P0, P1)
        DrawMarkings(P2, P3)
        DrawMarkings(P4, P5)
        DrawMarkings(P6, P7)

        SmallCircleMarking(P0)
        SmallCircleMarking(P1)
        SmallCircleMarking(P2)
        SmallCircleMarking(P3)
        SmallCircleMarking(P4)
        SmallCircleMarking(P5)
        SmallCircleMarking(P6)
        SmallCircleMarking(P7)

        dpP0.X = d1
        dpP0.Y = udtAccess.Depth * 2

        dpP1.X = 0
        dpP1.Y = udtAccess.Depth * 2

        DrawMarkings(dpP0, dpP1)

        ' The right edge runs the full height, with a filled circle marking 2 up from the bottom.
        dpP0.X = d1
        dpP0.Y = SunHatLength

        dpP1.X = d1
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        Locate(dpP1, dpP0, 2, P10)
        FilledCircleMarking(P10)

        dpP0.X = d1
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        SmallCircleMarking(dpP0)
        SmallCircleMarking(dpP1)

        dpP0.X = d1 / 2
        dpP0.Y = udtAccess.Depth / 2
        gsPieceName = "Ruched Sun Hat"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The binding is a strip Circum long and 1 unit tall, and its left edge is flagged not to
        ' be copied.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 1

        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 1

        dpP1.X = udtAccess.Circum
        dpP1.Y = 1

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = 1

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Circum / 2) + 0.5
        dpP0.Y = 0.5
        gsPieceName = "Ruched Sun Hat - Binding"
        DrawText(dpP0, 105)

        ' Only the sun hat layer gets seams. The binding layer is moved down by 3.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        dpP0.X = 0
        dpP0.Y = -3
        SeparatePieces(105, dpP0)
    End Sub
#End Region
#Region "Pleated Sun Hat"
    ''' <summary>
    ''' Draws a sun hat piece on a fold whose width is 1.5 × Circum, with pleat legs and pleat
    ''' centres spaced PC apart across the band between the two marking heights.
    ''' </summary>
    Friend Sub PleatedSunHat()
        Dim SunHatLength As Double
        Dim FabricNeeded As Double
        Dim PleatWidth As Double
        Dim i As Integer
        Dim X As Double
        Dim PC As Double

        CRadius = udtAccess.Circum / (2 * Math.PI)
        SunHatLength = udtAccess.Height + (udtAccess.Depth * 2) + CRadius

        ' PC (1.5) is used both as the fabric multiplier for FabricNeeded and as the step between
        ' pleats.
        PC = 1.5
        PleatWidth = (udtAccess.Circum / (udtAccess.Circum * PC))

        FabricNeeded = udtAccess.Circum * PC / 1

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = SunHatLength
        DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = SunHatLength

        dpP1.X = FabricNeeded
        dpP1.Y = SunHatLength

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = SunHatLength - CRadius

        dpP1.X = FabricNeeded
        dpP1.Y = SunHatLength - CRadius

        DrawMarkings(dpP0, dpP1)

        X = 0
        ' The Integer counter runs to a Double limit. For example, Circum 20 gives FabricNeeded 30
        ' and a limit of 14, so 15 pleat legs are drawn at x = 1, 2.5, …, 22.
        For i = 0 To (FabricNeeded / 2) - 1
            dpP0.X = X + 1
            dpP0.Y = SunHatLength - CRadius

            dpP1.X = X + 1
            dpP1.Y = udtAccess.Depth * 2

            DrawPleatLeg(dpP0, dpP1)
            SmallCircleMarking(dpP0)
            SmallCircleMarking(dpP1)
            X += PC
        Next

        X = 0
        ' The second set of legs starts at x = 3 and stops one pleat earlier. With Circum 20 that
        ' is 14 legs, from x = 3 to 22.5.
        For i = 0 To (FabricNeeded / 2) - 2
            dpP0.X = X + 3
            dpP0.Y = SunHatLength - CRadius

            dpP1.X = X + 3
            dpP1.Y = udtAccess.Depth * 2

            DrawPleatLeg(dpP0, dpP1)
            SmallCircleMarking(dpP0)
            SmallCircleMarking(dpP1)
            X += PC
        Next

        X = 0
        ' The pleat centres start at x = 2 and use the same limit as the first set of legs, so
        ' with Circum 20 they run from x = 2 to 23.
        For i = 0 To (FabricNeeded / 2) - 1
            dpP0.X = X + 2
            dpP0.Y = SunHatLength - CRadius

            dpP1.X = X + 2
            dpP1.Y = udtAccess.Depth * 2

            DrawPleatCenter(dpP0, dpP1)
            SmallRectangleMarking(dpP0)
            SmallRectangleMarking(dpP1)
            X += PC
        Next

        ' The right edge is notched at its midpoint, and the bottom edge closes the piece.
        dpP0.X = FabricNeeded
        dpP0.Y = SunHatLength

        dpP1.X = FabricNeeded
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = FabricNeeded
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum * 1
        dpP0.Y = udtAccess.Depth * 2

        dpP1.X = 0
        dpP1.Y = udtAccess.Depth * 2

        dpP0.X = udtAccess.Circum * 1
        dpP0.Y = udtAccess.Depth

        dpP1.X = 0
        dpP1.Y = udtAccess.Depth

        dpP0.X = (udtAccess.Circum * 1.5) / 2
        dpP0.Y = udtAccess.Depth / 2
        gsPieceName = "Pleated Sun Hat - Cut 1 on Fold"
    End Sub
#End Region
#Region "Looped Beret"
    ''' <summary>
    ''' Draws a crown wedge (100), a brim (101), a loop strip (102) and a circular lining (104).
    ''' </summary>
    Friend Sub LoopedBeret()
        Dim Length As Double
        Dim Height As Double
        Dim PleatAlowance As Double
        Dim PC As Double

        ' Length = Circum / 6, PleatAlowance = 30 + 1.5 × Length and PC = 1.5 × Length / 4. For
        ' example, Circum 24 gives Length 4, PleatAlowance 36 and PC 1.5.
        Length = udtAccess.Circum / 6
        Height = udtAccess.Height
        PleatAlowance = 30 + (Length + (Length / 2))
        PC = ((Length + (Length / 2)) / 4)
        CRadius = udtAccess.Circum / (2 * Math.PI)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = Length
        dpP1.Y = 0

        ' The wedge's base is flagged with a copy count of 5.
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 5)

        dpP0.X = Length / 2
        dpP0.Y = 0.5

        dpP1.X = Length / 2
        dpP1.Y = Height - 1

        DrawGrainline(dpP0, dpP1)

        ' Each side is an arc from a base corner, through a point 0.25 above that corner, to the
        ' apex (Length / 2, Height). Each side gets a filled circle at its midpoint.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0.25

        dpP2.X = Length / 2
        dpP2.Y = Height

        AddArcBP(dpP0, dpP1, dpP2)

        LocateMidArc(dpP0, dpP1, dpP2, P3)
        FilledCircleMarking(P3)

        dpP0.X = Length
        dpP0.Y = 0

        dpP1.X = Length
        dpP1.Y = 0.25

        dpP2.X = Length / 2
        dpP2.Y = Height

        AddArcBP(dpP0, dpP1, dpP2)
        LocateMidArc(dpP0, dpP1, dpP2, P3)
        FilledCircleMarking(P3)

        dpP0.X = Length / 3
        dpP0.Y = 2
        gsPieceName = "Looped Beret - Crown"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The brim is a rectangle Circum long and Depth tall. Its left edge is flagged not to be
        ' copied.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Depth

        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Depth

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth

        dpP1.X = udtAccess.Circum
        dpP1.Y = udtAccess.Depth

        AddLineBP(dpP0, dpP1)

        Dim d1 As Integer

        Dim TempX As Double

        ' Five rectangle markings go along the top edge from 0 to 4 × PC. Since 4 × PC = 1.5 ×
        ' Length = Circum / 4, they cover the first quarter of the brim; Circum 24 gives 0, 1.5,
        ' 3, 4.5 and 6. TempX starts at 0, the default for a Double local.
        For d1 = 0 To 4
            dpP0.X = TempX
            dpP0.Y = udtAccess.Depth

            SmallRectangleMarking(dpP0)
            TempX += PC
        Next d1

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        TempX = 0
        For d1 = 0 To 4
            dpP0.X = TempX
            dpP0.Y = 0

            SmallRectangleMarking(dpP0)
            TempX += PC
        Next d1

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = 0.5

        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = udtAccess.Depth - 0.5

        ' The grainline is turned −45° from the vertical centre line.
        LinePt(dpP0, dpP1, udtAccess.Depth - 1, DEG2RAD(-45), P1)
        DrawGrainline(dpP0, P1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = udtAccess.Depth / 2
        gsPieceName = "Looped Beret - Brim"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' The loop strip is PleatAlowance long and 2 × Depth tall, and its left edge is flagged
        ' not to be copied.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Depth * 2

        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P3)
        LeftNotch(P3)

        dpP0.X = PleatAlowance
        dpP0.Y = udtAccess.Depth * 2

        dpP1.X = PleatAlowance
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P3)
        RightNotch(P3)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth * 2

        dpP1.X = PleatAlowance
        dpP1.Y = udtAccess.Depth * 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = PleatAlowance
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        ' Bottom markings step alternately by 6 and by PC. The last one lands at 5 × 6 + 4 × PC =
        ' 30 + 1.5 × Length = PleatAlowance, the right edge. Circum 24 gives 0, 6, 7.5, 13.5, 15,
        ' 21, 22.5, 28.5, 30 and 36.
        dpP0.X = 0
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = 6
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC)
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6)
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC)
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6)
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC)
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC + 6)
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC + 6 + PC)
        dpP0.Y = 0
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC + 6 + PC + 6)
        dpP0.Y = 0
        SmallCircleMarking(dpP0)

        ' The top edge repeats those markings. A pleat centre line is drawn through the middle of
        ' each 6-unit section, at 3 units past its start, five in all.
        dpP0.X = 0
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)
        dpP0.X = 3
        dpP0.Y = udtAccess.Depth * 2

        dpP1.X = 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = 6
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)

        dpP0.X = (6 + PC)
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)

        dpP0.X = (6 + PC + 3)
        dpP0.Y = udtAccess.Depth * 2

        dpP1.X = (6 + PC + 3)
        dpP1.Y = 0

        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = (6 + PC + 6)
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC)
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 3)
        dpP0.Y = udtAccess.Depth * 2
        dpP1.X = (6 + PC + 6 + PC + 3)
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = (6 + PC + 6 + PC + 6)
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC)
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC + 3)
        dpP0.Y = udtAccess.Depth * 2
        dpP1.X = (6 + PC + 6 + PC + 6 + PC + 3)
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = (6 + PC + 6 + PC + 6 + PC + 6)
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC + 6 + PC)
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC + 6 + PC + 3)
        dpP0.Y = udtAccess.Depth * 2
        dpP1.X = (6 + PC + 6 + PC + 6 + PC + 6 + PC + 3)
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)
        dpP0.X = (6 + PC + 6 + PC + 6 + PC + 6 + PC + 6)
        dpP0.Y = udtAccess.Depth * 2
        SmallCircleMarking(dpP0)

        dpP0.X = (PleatAlowance / 2) - 0.5
        dpP0.Y = 0.5

        dpP1.X = (PleatAlowance / 2) - 0.5
        dpP1.Y = (udtAccess.Depth * 2) - 0.5

        DrawGrainline(dpP0, dpP1)

        dpP0.X = PleatAlowance / 4
        dpP0.Y = udtAccess.Depth
        gsPieceName = "Looped Beret - Loops"
        DrawText(dpP0, 102)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The lining circle's circumference is Circum. When SeamAll is positive, its seam circle
        ' is drawn directly.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = CRadius

        AddCircleBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        FilledRectangleMarking(dpP1)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = 0
            dpP1.Y = CRadius + udtSetting.SeamAll

            AddCircleBP(dpP0, dpP1)
            gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        dpP0.X = -(CRadius / 2)
        dpP0.Y = 0
        gsPieceName = "Looped Beret - Lining"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' The brim and loop strip are moved below the wedge, and the lining is moved left by its
        ' diameter.
        dpP0.X = -3
        dpP0.Y = -(udtAccess.Depth * 2)
        SeparatePieces(101, dpP0)

        dpP0.X = -3
        dpP0.Y = -(udtAccess.Depth * 5)
        SeparatePieces(102, dpP0)

        dpP0.X = -(CRadius * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
    End Sub
#End Region
#Region "Tricorn"
    ''' <summary>
    ''' Draws a tricorn piece (100), a facing (102), a lower lining (101) and a circular crown
    ''' lining (104).
    ''' </summary>
    Friend Sub Tricorn()
        Dim Length As Double
        Dim Height As Double

        Length = udtAccess.Circum / 6
        Height = udtAccess.Height

        CRadius = udtAccess.Circum / (2 * Math.PI)
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Height + 1

        Dim P0 As modStructures.Point2d

        ' The left side runs Height long from the origin, turned 45° from the direction toward (0,
        ' Height + 1). It is flagged not to be copied and notched at its midpoint.
        LinePt(dpP0, dpP1, udtAccess.Height, DEG2RAD(45), P0)
        AddLineBP(dpP0, P0)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, P0, P6)
        LeftNotch(P6)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height + 1

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        Dim P1 As modStructures.Point2d

        ' The right side is built the same way from (Circum, 0), measured toward (Circum, Height +
        ' 1).
        LinePt(dpP1, dpP0, udtAccess.Height, DEG2RAD(45), P1)
        AddLineBP(P1, dpP1)
        LocateMid(P1, dpP1, P6)
        RightNotch(P6)

        ' The top edge is built from three arcs between P0 and P1. The joints P3 and P4, at 0.33
        ' and 0.67 of the span, are raised 1. The pass points P5, P7 and P6B, at 0.125, 0.5 and
        ' 0.875, are lowered 1, which gives a wavy edge.
        LegLength = LINELENGTH(P0, P1)

        Dim P3 As modStructures.Point2d
        Dim P4 As modStructures.Point2d
        Dim P5 As modStructures.Point2d
        Dim P6B As modStructures.Point2d
        Dim P7 As modStructures.Point2d


        Locate(P0, P1, LegLength * 0.33, P3)
        P3.Y = P3.Y + 1
        Locate(P0, P1, LegLength * 0.67, P4)
        P4.Y = P4.Y + 1

        Locate(P0, P1, LegLength * 0.125, P5)
        P5.Y = P5.Y - 1
        Locate(P0, P1, LegLength * 0.875, P6B)
        P6B.Y = P6B.Y - 1
        Locate(P0, P1, LegLength * 0.5, P7)
        P7.Y = P7.Y - 1

        AddArcBP(P0, P5, P3)
        AddArcBP(P3, P7, P4)
        AddArcBP(P4, P6B, P1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = 0.5

        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = udtAccess.Height - 0.5

        ' The grainline is turned 45° so it runs parallel to the slanted sides.
        LinePt(dpP0, dpP1, udtAccess.Height - 1, DEG2RAD(45), P1)
        DrawGrainline(dpP0, P1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tricorn"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        ' The facing repeats the main piece's corners and wavy top. Its sides run only from their
        ' midpoints P8 and P9 upward, and a straight line from P8 to P9 closes it.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Height + 1

        LinePt(dpP0, dpP1, udtAccess.Height, DEG2RAD(45), P0)
        LocateMid(dpP0, P0, P8)
        AddLineBP(P8, P0)

        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        LocateMid(P8, P0, P3)
        LeftNotch(P3)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height + 1

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        LinePt(dpP1, dpP0, udtAccess.Height, DEG2RAD(45), P1)
        LocateMid(P1, dpP1, P9)
        AddLineBP(P1, P9)
        LocateMid(P9, P1, P3)
        RightNotch(P3)

        LegLength = LINELENGTH(P0, P1)

        Locate(P0, P1, LegLength * 0.33, P3)
        P3.Y = P3.Y + 1
        Locate(P0, P1, LegLength * 0.67, P4)
        P4.Y = P4.Y + 1

        Locate(P0, P1, LegLength * 0.125, P5)
        P5.Y = P5.Y - 1
        Locate(P0, P1, LegLength * 0.875, P6B)
        P6B.Y = P6B.Y - 1
        Locate(P0, P1, LegLength * 0.5, P7)
        P7.Y = P7.Y - 1

        AddArcBP(P0, P5, P3)
        AddArcBP(P3, P7, P4)
        AddArcBP(P4, P6B, P1)

        AddLineBP(P8, P9)

        ' The facing's grainline starts at mid-height instead of near the bottom.
        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = udtAccess.Height / 2


        dpP1.X = udtAccess.Circum / 2
        dpP1.Y = udtAccess.Height - 0.5

        LinePt(dpP0, dpP1, udtAccess.Height - 1, DEG2RAD(45), P1)
        DrawGrainline(dpP0, P1)

        dpP0.X = udtAccess.Circum / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Tricorn - Facing"
        DrawText(dpP0, 102)

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        ' The lower lining has a base Circum long, flagged not to be copied and marked at both
        ' ends. Its sides lean in 0.25 up to Height / 2.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        FilledRectangleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0.25
        dpP1.Y = udtAccess.Height / 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 0.25

        dpP1.X = 2
        dpP1.Y = (udtAccess.Height / 2) - 0.25

        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = 0

        dpP1.X = udtAccess.Circum - 0.25
        dpP1.Y = udtAccess.Height / 2

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.25
        dpP0.Y = udtAccess.Height / 2

        dpP1.X = udtAccess.Circum - 0.25
        dpP1.Y = udtAccess.Height / 2

        ' On the top span, P0 sits at 0.2 and P1 at 0.6, with P2 halfway between them. The left
        ' arc runs through P0 raised 0.5. The right arc runs from the right corner to P1 lowered
        ' 1, through a point 0.5 right of it. A middle arc joins P2 to P1 through a point 0.25
        ' left of P1.
        LegLength = LINELENGTH(dpP0, dpP1)

        Locate(dpP0, dpP1, LegLength * 0.2, P0)
        Locate(dpP0, dpP1, LegLength * 0.6, P1)

        LocateMid(P0, P1, P2)

        dpP0.X = 0.25
        dpP0.Y = udtAccess.Height / 2

        P0.Y = P0.Y + 0.5
        AddArcBP(dpP0, P0, P2)

        dpP0.X = udtAccess.Circum - 0.25
        dpP0.Y = udtAccess.Height / 2

        P1.Y = P1.Y - 1


        dpP1.X = P1.X + 0.5
        dpP1.Y = P1.Y

        AddArcBP(dpP0, dpP1, P1)

        dpP1.X = P1.X - 0.25
        dpP1.Y = P1.Y

        AddArcBP(P2, dpP1, P1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = 0.5
        gsPieceName = "Tricorn - Lower Lining"
        DrawText(dpP0, 101)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The crown lining circle's circumference is Circum. When SeamAll is positive, its seam
        ' circle is drawn directly.
        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = CRadius

        AddCircleBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        FilledRectangleMarking(dpP1)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = 0
            dpP1.Y = CRadius + udtSetting.SeamAll

            AddCircleBP(dpP0, dpP1)
            gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        dpP0.X = -(CRadius / 2)
        dpP0.Y = 0
        gsPieceName = "Tricorn - Crown Lining"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        ' The facing, lower lining and crown lining are moved by fixed offsets: the first two
        ' downward, and the crown lining 2.5 radii to the left.
        dpP0.X = 3
        dpP0.Y = -(udtAccess.Height * 2)
        SeparatePieces(102, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Height * 3)
        SeparatePieces(101, dpP0)

        dpP0.X = -(CRadius * 2.5)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
    End Sub
#End Region
#Region "Pillbox"
    ''' <summary>
    ''' Draws a rectangular band (100) and a circular crown (104).
    ''' </summary>
    Friend Sub Pillbox()
        CRadius = udtAccess.Circum / (2 * Math.PI)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtAccess.Height

        ' The band is Circum long and Height tall. Its left edge is flagged not to be copied, and
        ' both side edges are notched at their midpoints.
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        LocateMid(dpP0, dpP1, P10)
        LeftNotch(P10)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum
        dpP1.Y = udtAccess.Height

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum
        dpP0.Y = udtAccess.Height

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)
        LocateMid(dpP0, dpP1, P10)
        RightNotch(P10)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = udtAccess.Circum
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Circum * 0.5
        dpP0.Y = udtAccess.Height - 0.375

        dpP1.X = udtAccess.Circum * 0.5
        dpP1.Y = 0.375

        DrawGrainline(dpP0, dpP1)

        dpP0.X = udtAccess.Circum / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Pillbox - Band"
        DrawText(dpP0, 100)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = CRadius

        ' The crown circle's circumference is Circum. When SeamAll is positive, its seam circle is
        ' drawn directly and recoloured colSeams.
        AddCircleBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = 0
            dpP1.Y = CRadius + udtSetting.SeamAll

            AddCircleBP(dpP0, dpP1)
            gActiveCAD.Last(glEHandle0)
            gActiveCAD.SetColor(glEHandle0, colSeams)
        End If

        dpP0.X = -(CRadius / 2)
        dpP0.Y = 0
        gsPieceName = "Pillbox - Crown"
        DrawText(dpP0, 104)

        ' Only the band layer goes through AddSeams. The crown is then moved right by its radius
        ' and down by its diameter.
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        dpP0.X = CRadius
        dpP0.Y = -(CRadius * 2)
        SeparatePieces(104, dpP0)
    End Sub
#End Region

End Module
