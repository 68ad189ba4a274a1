''' <summary>
''' Draws the pattern pieces for pockets, welts, bands and flaps into the active CAD drawing, one
''' routine per pocket or flap style. Most routines run the same sequence: set a layer and color on
''' gActiveCAD, add cut lines and arcs, pass the first entity's handle from gActiveCAD.Last to
''' SetDoNotCopyXData, draw markings, call AddSeams when udtSetting.SeamAll is positive, then set
''' gsPieceName and call DrawText. Sizes come from the shared udtSetting record, plus udtMeas,
''' udtAccess and fixed offsets. The module fields dpP0 to dpP2 are scratch points overwritten
''' before each use, and P0 to P5 hold points that Locate and LinePt produce for later steps of the
''' same routine.
''' </summary>
Module modPocketsApplied
    '***** Applied Pockets  *****
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    '***** found here *****
    Private P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d, P5 As Point2d
    ''' <summary>
    ''' Rectangular patch pocket on layer 150, UPocketWidth wide and UPocketHeight + 1 tall, with a
    ''' marking line at UPocketHeight and arc markings at both bottom corners.
    ''' </summary>
    Friend Sub PatchPocket()

        ' Everything added until the next SetLayer/SetColor call lands on layer 150 in colPocket1,
        ' and AddSeams and DrawText below are pointed at the same layer number.
        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        ' The left side runs one unit above UPocketHeight, so the piece is cut one unit taller
        ' than the finished height; with UPocketHeight 6 it reaches Y 7.
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' The handle of the entity just added is written to the global glEHandle0 and passed to
        ' SetDoNotCopyXData, so this call has to come right after the first AddLineBP and before
        ' anything else is drawn.
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The marking sits at UPocketHeight, one unit below the cut top at UPocketHeight + 1,
        ' separating the finished pocket from the extra strip above it.
        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        ' Arc marking for the lower-left corner: from 0.75 up the left side, through a point 0.625
        ' up that same side, to 0.75 along the bottom edge.
        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0.75
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0.625
        dpP2.X = udtSetting.UPocketWidth - 0.75 : dpP2.Y = 0
        ' The right-corner points go in reverse order, so this arc starts on the bottom edge at
        ' UPocketWidth - 0.75 and ends on the right side, running in increasing X like the left
        ' one.
        DrawArcMarkings(dpP2, dpP1, dpP0)

        ' Seam allowances are added only when SeamAll is greater than zero; zero or a negative
        ' value leaves the outline without them.
        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        ' DrawText takes no name argument here; the label text goes through the global
        ' gsPieceName, set just before the call, and is placed a quarter of the way across and
        ' three quarters up.
        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Patch pocket widened by 1.5 for three pleats: outline UPocketWidth + 1.5 by UPocketHeight +
    ''' 1, three pleat centers each flanked by two markings, and a marking at UPocketHeight.
    ''' </summary>
    Friend Sub PleatedPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        Dim iCnt As Integer

        ' Dividing the widened width by 4 and starting at one step puts the three pleat centers at
        ' a quarter, half and three quarters across; with UPocketWidth 5 the width is 6.5, the
        ' step 1.625, and centers fall at 1.625, 3.25 and 4.875.
        Dim dMove As Double = (udtSetting.UPocketWidth + 1.5) / 4
        Dim d As Double = dMove
        For iCnt = 1 To 3
            dpP0.X = d : dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = d : dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)
            ' The two markings sit 0.25 either side of each pleat center, so with a center at
            ' 1.625 they land at 1.375 and 1.875, spanning the full cut height.
            dpP0.X = d - 0.25 : dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = d - 0.25 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = d + 0.25 : dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = d + 0.25 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            d += dMove
        Next

        ' The right side and bottom use the same widened width as the top, so the loop's pleats
        ' stay inside the outline.
        dpP0.X = udtSetting.UPocketWidth + 1.5 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 1.5 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        'add cutline because cutline will not work
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

        ' Unlike PatchPocket, this routine places the label before adding seams; the seams still
        ' go onto layer 150.
        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

    End Sub

    ''' <summary>
    ''' Rectangle UPocketWidth wide whose bottom edge is replaced by two lines meeting at a point
    ''' one unit below the base, at X = UPocketWidth / 2.
    ''' </summary>
    Friend Sub ChevronPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        ' The two bottom lines go from each base corner to the point (UPocketWidth / 2, -1); with
        ' UPocketWidth 6 they meet at (3, -1).
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth / 2 : dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth / 2 : dpP0.Y = -1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Jeans-style patch pocket: the sides taper 0.5 inward toward the base, a pointed bottom meets
    ''' at one unit below center, and a short band above UPocketHeight is cut at 0.5 higher.
    ''' </summary>
    Friend Sub JeansPatchPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        ' The left side leans from (0, UPocketHeight) down to (0.5, 0), so the base is one unit
        ' narrower than the top overall.
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        ' Locate receives the left side's two ends and 0.5 and writes P1, which supplies the left
        ' X of the band drawn above UPocketHeight.
        Locate(dpP0, dpP1, 0.5, P1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth - 0.5 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)
        ' For the right side the ends are passed top first, and the result goes to P0, so P0
        ' belongs to the right side and P1 to the left.
        Locate(dpP1, dpP0, 0.5, P0)

        ' The pointed base runs from each tapered bottom corner, X 0.5 and UPocketWidth - 0.5, to
        ' (UPocketWidth / 2, -1).
        dpP0.X = 0.5 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth / 2 : dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth / 2 : dpP0.Y = -1
        dpP1.X = udtSetting.UPocketWidth - 0.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The band's top edge is drawn from P0.X to P1.X at UPocketHeight + 0.5, so it depends on
        ' the Locate results above and must come after them.
        dpP0.X = P0.X : dpP0.Y = udtSetting.UPocketHeight + 0.5
        dpP1.X = P1.X : dpP1.Y = udtSetting.UPocketHeight + 0.5
        AddLineBP(dpP0, dpP1)

        ' These two lines join each end of the band top back to the pocket's top corners at
        ' UPocketHeight, closing the outline.
        dpP0.X = P1.X : dpP0.Y = udtSetting.UPocketHeight + 0.5
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = P0.X : dpP0.Y = udtSetting.UPocketHeight + 0.5
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Bellows pocket UPocketWidth + 2 wide and UPocketHeight + 1 tall, with the extra 2 folded
    ''' through markings at the center and one unit either side of it.
    ''' </summary>
    Friend Sub BellowsPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.UPocketWidth + 2 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 2 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 2 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Center marking at half the widened width; with UPocketWidth 8 the piece is 10 wide and
        ' this falls at X 5.
        dpP0.X = (udtSetting.UPocketWidth + 2) / 2 : dpP0.Y = 0
        dpP1.X = (udtSetting.UPocketWidth + 2) / 2 : dpP1.Y = udtSetting.UPocketHeight + 1
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 2 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        ' The markings one unit right and left of center, here at X 6 and 4, bound the two-unit
        ' expansion added to the width.
        dpP0.X = (udtSetting.UPocketWidth + 2) / 2 + 1 : dpP0.Y = 0
        dpP1.X = (udtSetting.UPocketWidth + 2) / 2 + 1 : dpP1.Y = udtSetting.UPocketHeight + 1
        DrawMarkings(dpP0, dpP1)

        dpP0.X = (udtSetting.UPocketWidth + 2) / 2 - 1 : dpP0.Y = 0
        dpP1.X = (udtSetting.UPocketWidth + 2) / 2 - 1 : dpP1.Y = udtSetting.UPocketHeight + 1
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

    End Sub

    ''' <summary>
    ''' Two pieces: a pocket body on layer 150 with slanted sides and a curved top, and a one-unit
    ''' band on layer 151 that is UPocketWidth long.
    ''' </summary>
    Friend Sub GatheredBandPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight - 1
        dpP1.X = 0 : dpP1.Y = 0
        ' LinePt gets the base corner, the point straight above it at UPocketHeight - 1, that same
        ' length and DEG2RAD(20), and its result P0 becomes the top of the left side.
        LinePt(dpP1, dpP0, udtSetting.UPocketHeight - 1, DEG2RAD(20), P0)
        AddLineBP(P0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight - 1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        ' The right side repeats the call from the right base corner with the angle negated,
        ' writing P1.
        LinePt(dpP1, dpP0, udtSetting.UPocketHeight - 1, DEG2RAD(-20), P1)
        AddLineBP(P1, dpP1)

        ' The top arc runs from P0 through a middle point at UPocketWidth / 2 set 0.25 above P0.Y
        ' to P1; the middle height is taken from P0 alone.
        dpP1.X = udtSetting.UPocketWidth / 2 : dpP1.Y = P0.Y + 0.25
        AddArcBP(P0, dpP1, P1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Switching to layer 151 and colPocket2 before drawing the band keeps it a separate piece
        ' from the pocket body; its first line is again passed to SetDoNotCopyXData.
        gActiveCAD.SetLayer(-1, 151)
        gActiveCAD.SetColor(-1, colPocket2)

        dpP0.X = 0 : dpP0.Y = 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)
        ' Each layer gets its own AddSeams call, so both the body and the band receive allowances.
        If udtSetting.SeamAll > 0 Then AddSeams(151, colPocket2)

        ' The body label goes at half height, and the band label at Y 0.75 inside the one-unit
        ' band on layer 151.
        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight / 2
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = 0.75
        gsPieceName = "Pocket Band"
        DrawText(dpP0, 151)

    End Sub

    ''' <summary>
    ''' Tulip-shaped pocket built only from four arcs meeting at the bottom center (UPocketWidth /
    ''' 2, 0) and at the inner point one unit below the top center.
    ''' </summary>
    Friend Sub TulipPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        ' Left outer arc: from the top-left corner through a point one unit lower on the same side
        ' down to the bottom center; with UPocketWidth 6 and UPocketHeight 5 it runs (0,5), (0,4),
        ' (3,0).
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight - 1
        dpP2.X = udtSetting.UPocketWidth / 2 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' Left inner arc: from the top-left corner through (0.25, UPocketHeight) to the center dip
        ' at (UPocketWidth / 2, UPocketHeight - 1); the right arcs mirror both about X =
        ' UPocketWidth / 2.
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0.25 : dpP1.Y = udtSetting.UPocketHeight
        dpP2.X = udtSetting.UPocketWidth / 2 : dpP2.Y = udtSetting.UPocketHeight - 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth - 0.25 : dpP1.Y = udtSetting.UPocketHeight
        dpP2.X = udtSetting.UPocketWidth / 2 : dpP2.Y = udtSetting.UPocketHeight - 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight - 1
        dpP2.X = udtSetting.UPocketWidth / 2 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Hoodie-style pocket piece: a straight bottom, a short left side to one third of the height,
    ''' a curved opening up to the top center, a top from center to the right, and a right edge
    ''' whose form depends on udtStyle.UClosure.
    ''' </summary>
    Friend Sub HoodiePocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' For closure values 0 and 5 the right edge is drawn as a marking extended SeamAll beyond
        ' both ends, with DrawPlaceOnFoldText at Y 1; any other value gets a plain cut line from
        ' the base to UPocketHeight.
        Select Case udtStyle.UClosure
            Case 0, 5
                dpP0.X = udtSetting.UPocketWidth : dpP0.Y = -udtSetting.SeamAll
                dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight + udtSetting.SeamAll
                DrawMarkings(dpP0, dpP1)
                dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 1
                DrawPlaceOnFoldText(dpP0)
            Case Else
                dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
                dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight
                AddLineBP(dpP0, dpP1)
        End Select

        ' The top edge covers only the right half, from UPocketWidth back to UPocketWidth / 2,
        ' where the curved opening meets it.
        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth / 2 : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        ' The left side stops at one third of the height; with UPocketHeight 9 it reaches Y 3.
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight / 3
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The opening arc runs from the top of the left side through (UPocketWidth / 2,
        ' UPocketHeight - 0.25) to the top center; with width 10 and height 9 it goes (0,3),
        ' (5,8.75), (5,9).
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight / 3
        dpP1.X = udtSetting.UPocketWidth / 2 : dpP1.Y = udtSetting.UPocketHeight - 0.25
        dpP2.X = udtSetting.UPocketWidth / 2 : dpP2.Y = udtSetting.UPocketHeight
        AddArcBP(dpP0, dpP1, dpP2)
        ' This call passes True as a third argument to AddSeams, unlike the plain pocket routines.
        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1, True)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Round-bottomed pocket: one arc from the top-left corner through the bottom center
    ''' (UPocketWidth / 2, 0) to the top-right corner, closed by a straight top.
    ''' </summary>
    Friend Sub RoundPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth / 2 : dpP1.Y = 0
        dpP2.X = udtSetting.UPocketWidth : dpP2.Y = udtSetting.UPocketHeight
        AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Patch pocket with a slanted top: the left side is 0.67 of UPocketHeight and the right side
    ''' reaches UPocketHeight + 1, joined by a sloping line.
    ''' </summary>
    Friend Sub SlantPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight * 0.67
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' With UPocketWidth 6 and UPocketHeight 6 the top slopes from (0, 4.02) up to (6, 7); the
        ' bottom-corner arc markings match PatchPocket.
        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight * 0.67
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0.75
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0.625
        dpP2.X = udtSetting.UPocketWidth - 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Same scheme as PleatedPocket but with six narrow tucks: outline UPocketWidth + 1.5 by
    ''' UPocketHeight + 1, tuck centers spaced a seventh of the width apart.
    ''' </summary>
    Friend Sub TuckedPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        Dim iCnt As Integer

        ' Six centers at one to six sevenths across; with UPocketWidth 5 the step is 6.5 / 7,
        ' about 0.929, giving centers from about 0.929 to 5.571.
        Dim dMove As Double = (udtSetting.UPocketWidth + 1.5) / 7
        Dim d As Double = dMove
        For iCnt = 1 To 6
            dpP0.X = d : dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = d : dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)
            ' Each tuck's markings sit only 1/8 either side of its center, so about 0.804 and
            ' 1.054 for the first center.
            dpP0.X = d - 1 / 8 : dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = d - 1 / 8 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = d + 1 / 8 : dpP0.Y = udtSetting.UPocketHeight + 1
            dpP1.X = d + 1 / 8 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            d += dMove
        Next

        dpP0.X = udtSetting.UPocketWidth + 1.5 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 1.5 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        'add cutline because cutline will not work
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

    End Sub

    ''' <summary>
    ''' Pocket with three-unit accordion extensions on the left, right and bottom, each ending in a
    ''' zigzag with fold steps of 0.75, and shape markers at the ends meant to be matched.
    ''' </summary>
    Friend Sub AccordianPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        ' The top cut line spans from X -3 to UPocketWidth + 3 at UPocketHeight + 1, covering both
        ' side extensions; the marking below it is at UPocketHeight.
        dpP0.X = -3 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth + 3 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = -3 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth + 3 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -3 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = -3 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Left zigzag: four segments through (-3,0), (-2.25,0.75), (-1.5,0), (-0.75,0.75), (0,0),
        ' with a triangle marker at its outer end and a circle at its inner end.
        dpP0.X = -3 : dpP0.Y = 0
        dpP1.X = -2.25 : dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)
        DrawTriangleMarking(dpP0)

        dpP0.X = -2.25 : dpP0.Y = 0.75
        dpP1.X = -1.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1.5 : dpP0.Y = 0
        dpP1.X = -0.75 : dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = -0.75 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)

        ' The right extension mirrors the left, with a rectangle marker at (UPocketWidth + 3, 0)
        ' and a circle later at (UPocketWidth, 0).
        dpP0.X = udtSetting.UPocketWidth + 3 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth + 3 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP1)

        dpP0.X = udtSetting.UPocketWidth + 3 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 2.25 : dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 2.25 : dpP0.Y = 0.75
        dpP1.X = udtSetting.UPocketWidth + 1.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 1.5 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 0.75 : dpP1.Y = 0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 0.75 : dpP0.Y = 0.75
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The bottom extension hangs three units below the base: its lowest edge is at Y -3, and
        ' its sides zigzag between X 0 and 0.75 on the left and between UPocketWidth and
        ' UPocketWidth - 0.75 on the right.
        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = -3
        dpP1.X = 0 : dpP1.Y = -3
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0.75 : dpP1.Y = -0.75
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.75 : dpP0.Y = -0.75
        dpP1.X = 0 : dpP1.Y = -1.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = -1.5
        dpP1.X = 0.75 : dpP1.Y = -2.25
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.75 : dpP0.Y = -2.25
        dpP1.X = 0 : dpP1.Y = -3
        AddLineBP(dpP0, dpP1)
        ' Marker shapes come in pairs: triangles at (-3,0) and (0,-3), circles at (0,0) and
        ' (UPocketWidth,0), rectangles at (UPocketWidth + 3,0) and (UPocketWidth,-3).
        DrawTriangleMarking(dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth - 0.75 : dpP1.Y = -0.75
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = udtSetting.UPocketWidth - 0.75 : dpP0.Y = -0.75
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = -1.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = -1.5
        dpP1.X = udtSetting.UPocketWidth - 0.75 : dpP1.Y = -2.25
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth - 0.75 : dpP0.Y = -2.25
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = -3
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Five-sided front hip pocket piece drawn entirely in negative X and Y, sized from hip and
    ''' waist measurements plus ease and from HipDepth.
    ''' </summary>
    Friend Sub FrontHipPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        ' With HipCir 40 and HipEase 2, dHCir is 10.5; with WaistCir 32 and WaistEase 0, dWeight
        ' is 32 / 16 = 2; dTotalMove is 8.5 and dMove about 2.833.
        Dim dHCir As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Dim dWeight As Double = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 / 4
        Dim dTotalMove As Double = dHCir - dWeight
        Dim dMove As Double = dTotalMove / 3
        ' dLength is HipDepth + 4; with HipDepth 8 the right side runs from Y 0 down to Y -12.
        Dim dLength As Double = udtSetting.HipDepth + 4
        Dim dHD As Double = udtSetting.HipDepth

        Dim ptA As Point2d
        Dim ptB As Point2d

        'lower left extension
        ptA.X = -dWeight : ptA.Y = 0
        ' With the numbers above the top edge runs from (-2, 0) to about (-4.833, 0).
        ptB.X = -(dWeight + dMove) : ptB.Y = 0
        AddLineBP(ptA, ptB)

        'right side
        ptA.X = -dWeight : ptA.Y = 0
        ptB.X = -dWeight : ptB.Y = -dLength
        AddLineBP(ptA, ptB)

        'lower right extension
        ptA.X = -dWeight : ptA.Y = -dLength
        ' The bottom runs the full dTotalMove left from the right side, to X -10.5 in the example.
        ptB.X = -(dWeight + dTotalMove) : ptB.Y = -dLength
        AddLineBP(ptA, ptB)

        'left side
        ptA.X = -(dWeight + dTotalMove) : ptA.Y = -dLength
        ' The left side rises only to -HipDepth, Y -8 in the example, and the slanted upper edge
        ' then joins (-10.5, -8) to (-4.833, 0), closing the outline.
        ptB.X = -(dWeight + dTotalMove) : ptB.Y = -udtSetting.HipDepth
        AddLineBP(ptA, ptB)

        'upper left extension
        ptA.X = -(dWeight + dTotalMove) : ptA.Y = -udtSetting.HipDepth
        ptB.X = -(dWeight + dMove) : ptB.Y = 0
        AddLineBP(ptA, ptB)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        ' The label sits three units left of the right side at half the depth, (-5, -6) in the
        ' example.
        ptA.X = -dWeight - 3 : ptA.Y = -dLength / 2
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(ptA, 150)

    End Sub

    ''' <summary>
    ''' Two inside pieces: a pocket bag on layer 147 that is PktOpen + 1 wide and twice BagDepth
    ''' tall, and a welt on layer 148 that is PktOpen + 0.75 wide and 2 · LPocketHeight + 0.25 tall.
    ''' </summary>
    Friend Sub WeltPocket()

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        ' The bag is cut at twice BagDepth with a marking at BagDepth; with BagDepth 7 it is 14
        ' tall and marked at 7.
        dpP0.X = 0 : dpP0.Y = udtSetting.BagDepth * 2
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.PktOpen + 1 : dpP0.Y = udtSetting.BagDepth * 2
        dpP1.X = 0 : dpP1.Y = udtSetting.BagDepth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.PktOpen + 1 : dpP0.Y = 0
        dpP1.X = udtSetting.PktOpen + 1 : dpP1.Y = udtSetting.BagDepth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.PktOpen + 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.PktOpen + 1 : dpP0.Y = udtSetting.BagDepth
        dpP1.X = 0 : dpP1.Y = udtSetting.BagDepth
        DrawMarkings(dpP0, dpP1)

        ' The four markings form a box 0.375 high, from 0.5 to 0.875 below BagDepth and from X 0.5
        ' to PktOpen + 0.5; with PktOpen 6 and BagDepth 7 it spans X 0.5 to 6.5 and Y 6.125 to
        ' 6.5.
        dpP0.X = 0.5 : dpP0.Y = udtSetting.BagDepth - 0.5
        dpP1.X = 0.5 : dpP1.Y = udtSetting.BagDepth - 0.875
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0.5 : dpP0.Y = udtSetting.BagDepth - 0.5
        dpP1.X = udtSetting.PktOpen + 0.5 : dpP1.Y = udtSetting.BagDepth - 0.5
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtSetting.PktOpen + 0.5 : dpP0.Y = udtSetting.BagDepth - 0.5
        dpP1.X = udtSetting.PktOpen + 0.5 : dpP1.Y = udtSetting.BagDepth - 0.875
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtSetting.PktOpen + 0.5 : dpP0.Y = udtSetting.BagDepth - 0.875
        dpP1.X = 0.5 : dpP1.Y = udtSetting.BagDepth - 0.875
        DrawMarkings(dpP0, dpP1)

        '-----

        gActiveCAD.SetLayer(-1, 148)
        gActiveCAD.SetColor(-1, colLSPocket)

        ' The welt begins on its own layer, and its first line is again handed to
        ' SetDoNotCopyXData.
        dpP0.X = 0 : dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = udtSetting.LPocketHeight * 2 + 0.25
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.PktOpen + 0.75 : dpP0.Y = udtSetting.LPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' LPocketHeight + 0.125 is exactly half of the welt height 2 · LPocketHeight + 0.25; with
        ' LPocketHeight 1 the welt is 2.25 tall and marked at 1.125.
        dpP0.X = 0 : dpP0.Y = udtSetting.LPocketHeight + 0.125
        dpP1.X = udtSetting.PktOpen + 0.75 : dpP1.Y = udtSetting.LPocketHeight + 0.125
        DrawMarkings(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket)

        dpP0.X = 1 / 4 : dpP0.Y = udtSetting.BagDepth / 2
        gsPieceName = "Pocket Bag"
        DrawText(dpP0, 147)

        ' Only Y changes for the welt label; X stays at 1/4 from the bag label before it.
        dpP0.Y = udtSetting.LPocketHeight * 2 - 0.25
        gsPieceName = "Welt"
        DrawText(dpP0, 148)

    End Sub

    ''' <summary>
    ''' Welt construction with the outer pocket sizes: a bag on layer 150 whose length depends on
    ''' the garment type, and a welt on layer 151 sized from UPocketWidth and UPocketHeight.
    ''' </summary>
    Friend Sub AppliedWeltPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        Dim dLength As Double
        ' dLength is 7 when giGarmentType is 6 and 3 for any other value; the bag is twice dLength
        ' tall and marked at dLength.
        Select Case giGarmentType
            Case 6
                dLength = 7
            Case Else
                dLength = 3
        End Select

        dpP0.X = 0 : dpP0.Y = dLength * 2
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.UPocketWidth + 1 : dpP0.Y = dLength * 2
        dpP1.X = 0 : dpP1.Y = dLength * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 1 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 1 : dpP1.Y = dLength * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 1 : dpP0.Y = dLength
        dpP1.X = 0 : dpP1.Y = dLength
        DrawMarkings(dpP0, dpP1)

        ' Same 0.375-high opening box as in WeltPocket, now spanning X 0.5 to UPocketWidth + 0.5
        ' below dLength.
        dpP0.X = 0.5 : dpP0.Y = dLength - 0.5
        dpP1.X = 0.5 : dpP1.Y = dLength - 0.875
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0.5 : dpP0.Y = dLength - 0.5
        dpP1.X = udtSetting.UPocketWidth + 0.5 : dpP1.Y = dLength - 0.5
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 0.5 : dpP0.Y = dLength - 0.5
        dpP1.X = udtSetting.UPocketWidth + 0.5 : dpP1.Y = dLength - 0.875
        DrawMarkings(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 0.5 : dpP0.Y = dLength - 0.875
        dpP1.X = 0.5 : dpP1.Y = dLength - 0.875
        DrawMarkings(dpP0, dpP1)

        '-----

        gActiveCAD.SetLayer(-1, 151)
        gActiveCAD.SetColor(-1, colPocket2)

        ' The welt is 2 · UPocketHeight + 0.25 tall with its marking at the midpoint UPocketHeight
        ' + 0.125.
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight * 2 + 0.25
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.UPocketWidth + 0.75 : dpP1.Y = udtSetting.UPocketHeight * 2 + 0.25
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + 0.75 : dpP0.Y = udtSetting.UPocketHeight * 2 + 0.25
        dpP1.X = udtSetting.UPocketWidth + 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 0.125
        dpP1.X = udtSetting.UPocketWidth + 0.75 : dpP1.Y = udtSetting.UPocketHeight + 0.125
        DrawMarkings(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        ' The bag label goes at the bag's horizontal center and half of dLength; the welt label
        ' reuses that X.
        dpP0.X = udtSetting.UPocketWidth / 2 : dpP0.Y = dLength / 2
        gsPieceName = "Pocket Bag"
        DrawText(dpP0, 150)

        dpP0.Y = udtSetting.UPocketHeight * 2 - 0.25
        gsPieceName = "Welt"
        DrawText(dpP0, 151)

    End Sub

    ''' <summary>
    ''' Inseam pocket bag on layer 147 drawn from fixed coordinates only; no setting changes its
    ''' size.
    ''' </summary>
    Friend Sub InseamPocket()

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        Dim ptA As Point2d, ptB As Point2d, ptC As Point2d

        ptA.X = 0 : ptA.Y = 0
        ptB.X = 0 : ptB.Y = 7
        AddLineBP(ptA, ptB)

        ' Upper arc from (6,0) through (3,6) to (0,7), meeting the straight edge from the origin
        ' to (0,7).
        ptA.X = 0 : ptA.Y = 7
        ptB.X = 3 : ptB.Y = 6
        ptC.X = 6 : ptC.Y = 0
        AddArcBP(ptC, ptB, ptA)

        ' Lower arc from (1,-4) through (5.5,-1.5) back to (6,0), and the last line joins (1,-4)
        ' to the origin, closing the shape.
        ptA.X = 6 : ptA.Y = 0
        ptB.X = 5.5 : ptB.Y = -1.5
        ptC.X = 1 : ptC.Y = -4
        AddArcBP(ptC, ptB, ptA)

        ptA.X = 0 : ptA.Y = 0
        ptB.X = 1 : ptB.Y = -4
        AddLineBP(ptA, ptB)

        ' Like HoodiePocket, this AddSeams call passes True as the third argument.
        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket, True)

        ptA.X = 1.5 : ptA.Y = 3.5
        gsPieceName = udtStyleText.LPocket & " Pocket"
        DrawText(ptA, 147)

    End Sub

    ''' <summary>
    ''' Pocket piece UPocketWidth + 2 wide whose sides lean outward at 20 degrees, with a curved
    ''' top, rounded bottom corners cut one unit in, and an arc marking one unit below the top.
    ''' </summary>
    Friend Sub BaseballPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        ' Each side is UPocketHeight + 1.25 long; LinePt gets the base corner, a point straight
        ' above it, that length and DEG2RAD(20), and writes P0; the right side repeats this with
        ' -20, writing P1.
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1 + 1 / 4
        dpP1.X = 0 : dpP1.Y = 0
        LinePt(dpP1, dpP0, udtSetting.UPocketHeight + 1 + 1 / 4, DEG2RAD(20), P0)

        dpP0.X = udtSetting.UPocketWidth + 2 : dpP0.Y = udtSetting.UPocketHeight + 1 + 1 / 4
        dpP1.X = udtSetting.UPocketWidth + 2 : dpP1.Y = 0
        LinePt(dpP1, dpP0, udtSetting.UPocketHeight + 1 + 1 / 4, DEG2RAD(-20), P1)

        ' The top arc middle is at half the widened width, 1/4 above P0.Y; with UPocketWidth 8
        ' that X is 5.
        dpP1.X = (udtSetting.UPocketWidth + 2) / 2 : dpP1.Y = P0.Y + 1 / 4
        AddArcBP(P0, dpP1, P1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' P2 and P3 come from Locate with each side's top point, its base corner and 1, and the
        ' arc marking through them follows the top curve.
        dpP0.X = 0 : dpP0.Y = 0
        Locate(P0, dpP0, 1, P2)

        dpP0.X = udtSetting.UPocketWidth + 2 : dpP0.Y = 0
        Locate(P1, dpP0, 1, P3)

        dpP1.X = (udtSetting.UPocketWidth + 2) / 2 : dpP1.Y = P2.Y + 1 / 4
        DrawArcMarkings(P2, dpP1, P3)

        ' The straight bottom stops one unit short of each base corner, X 1 to UPocketWidth + 1,
        ' leaving room for the rounded corners.
        dpP0.X = 1 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' For each rounded corner, Locate from the base corner toward the side top gives P4 at 1
        ' and the arc's middle at 3/4, and the arc ends on the bottom at (1,0).
        dpP0.X = 0 : dpP0.Y = 0
        Locate(dpP0, P0, 1, P4)
        Locate(dpP0, P0, 3 / 4, dpP1)
        dpP2.X = 1 : dpP2.Y = 0
        AddArcBP(P4, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth + 2 : dpP0.Y = 0
        Locate(dpP0, P1, 1, P5)
        Locate(dpP0, P1, 3 / 4, dpP1)
        dpP2.X = udtSetting.UPocketWidth + 1 : dpP2.Y = 0
        AddArcBP(P5, dpP1, dpP2)

        ' The remaining side lines run from each top point down only to P4 or P5, where the corner
        ' arcs begin.
        AddLineBP(P0, P4)
        AddLineBP(P1, P5)
        ' Circle markers go one unit either side of the base center and at P4 and P5; with
        ' UPocketWidth 8 the base pair is at X 4 and 6.
        dpP0.X = (udtSetting.UPocketWidth + 2) / 2 - 1 : dpP0.Y = 0
        CircleMarking(dpP0)
        CircleMarking(P4)

        dpP0.X = (udtSetting.UPocketWidth + 2) / 2 + 1 : dpP0.Y = 0
        CircleMarking(dpP0)
        CircleMarking(P5)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Box pocket: a central UPocketWidth by UPocketHeight area with 1.5-wide extensions on both
    ''' sides and below, with corner cuts between the extensions.
    ''' </summary>
    Friend Sub BoxPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)
        Dim dOffset As Double = 1.5

        ' dOffset sets the extension depth; the side extensions run from X -1.5 and UPocketWidth +
        ' 1.5 up to UPocketHeight + 1.
        dpP0.X = -dOffset : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = -dOffset : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' Short cuts from each bottom corner of the central area down to Y -dOffset separate the
        ' bottom extension from the side ones.
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = -dOffset
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + dOffset : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = -dOffset : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + dOffset : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + dOffset : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = -dOffset
        AddLineBP(dpP0, dpP1)

        ' Matching marker shapes pair the extension ends: circles at (-1.5, 0) and (0, -1.5),
        ' rectangles at (UPocketWidth + 1.5, 0) and (UPocketWidth, -1.5).
        dpP0.X = -dOffset : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + dOffset : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP1)

        dpP0.X = 0 : dpP0.Y = -dOffset
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = -dOffset
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP0)
        RectangleMarking(dpP1)

        dpP0.X = udtSetting.UPocketWidth + dOffset : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = -dOffset : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Patch pocket whose top edge is three scallop arcs ending at about one third, two thirds and
    ''' the full width, with a marking along UPocketHeight and corner arc markings.
    ''' </summary>
    Friend Sub ScallopedPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' Each scallop arc passes through its start, a point 0.125 directly above that start, and
        ' its end; with UPocketWidth 9 the scallops end at 2.97, 6.03 and 9.
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight + 0.125
        dpP2.X = udtSetting.UPocketWidth * 0.33 : dpP2.Y = udtSetting.UPocketHeight
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth * 0.33 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth * 0.33 : dpP1.Y = udtSetting.UPocketHeight + 0.125
        dpP2.X = udtSetting.UPocketWidth * 0.67 : dpP2.Y = udtSetting.UPocketHeight
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth * 0.67 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth * 0.67 : dpP1.Y = udtSetting.UPocketHeight + 0.125
        dpP2.X = udtSetting.UPocketWidth : dpP2.Y = udtSetting.UPocketHeight
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0.75
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0.625
        dpP2.X = udtSetting.UPocketWidth - 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Rectangle flap; iPocketType 1 uses the UFlap sizes on layer 166 with colFlap1, and 2 uses
    ''' the LFlap sizes on layer 167 with colFlap2.
    ''' </summary>
    Friend Sub RectangleFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        ' Only 1 and 2 are handled; with any other value dHt, dWd and iLayer stay 0 and no layer
        ' or color is set here.
        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        ' The outline is dWd by dHt with no extra allowance, unlike PatchPocket's extra height of
        ' one.
        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = dWd : dpP0.Y = 0.75
        dpP1.X = dWd : dpP1.Y = 0.625
        dpP2.X = dWd - 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        ' iLayer and col from the Select keep seams and label on the flap's own layer, so the
        ' shared AddSeams and DrawText calls work for either flap.
        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        ' The label is placed 0.5 in from the left and 0.5 below the top edge.
        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Rectangle Flap"
        DrawText(dpP0, iLayer)


    End Sub

    ''' <summary>
    ''' Triangle flap: a top edge dWd wide at dHt and two lines meeting at (dWd / 2, 0).
    ''' </summary>
    Friend Sub TriangleFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        ' Here the top edge is the first entity and so the one passed to SetDoNotCopyXData.
        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = dWd : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = dWd / 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = dWd / 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Triangle Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Rectangle flap dWd by dHt whose bottom is replaced by a point one unit below center, the
    ''' flap form of ChevronPocket.
    ''' </summary>
    Friend Sub ChevronFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dWd / 2 : dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd / 2 : dpP0.Y = -1
        dpP1.X = dWd : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Chevron Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Flap widened by 1.5 with three pleats at a quarter, half and three quarters of dWd + 1.5,
    ''' each with markings 0.25 either side.
    ''' </summary>
    Friend Sub PleatedFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = dWd + 1.5 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        Dim iCnt As Integer

        ' With dWd 5 the width is 6.5, dMove is 1.625, and the three pleat groups center at 1.625,
        ' 3.25 and 4.875.
        Dim dMove As Double = (dWd + 1.5) / 4
        Dim d As Double = dMove
        For iCnt = 1 To 3
            dpP0.X = d : dpP0.Y = dHt
            dpP1.X = d : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = d - 0.25 : dpP0.Y = dHt
            dpP1.X = d - 0.25 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = d + 0.25 : dpP0.Y = dHt
            dpP1.X = d + 0.25 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            d += dMove
        Next

        dpP0.X = dWd + 1.5 : dpP0.Y = 0
        dpP1.X = dWd + 1.5 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dWd + 1.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Pleated Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Flap widened by 1.5 with six tucks spaced a seventh apart, each with markings 1/8 either
    ''' side of a pleat center.
    ''' </summary>
    Friend Sub TuckedFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = dWd + 1.5 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        Dim iCnt As Integer

        ' With dWd 5, dMove is 6.5 / 7, about 0.929, so the last center sits at about 5.571,
        ' inside the right edge at 6.5.
        Dim dMove As Double = (dWd + 1.5) / 7
        Dim d As Double = dMove
        For iCnt = 1 To 6
            dpP0.X = d : dpP0.Y = dHt
            dpP1.X = d : dpP1.Y = 0
            DrawPleatCenter(dpP0, dpP1)
            dpP0.X = d - 1 / 8 : dpP0.Y = dHt
            dpP1.X = d - 1 / 8 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = d + 1 / 8 : dpP0.Y = dHt
            dpP1.X = d + 1 / 8 : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            d += dMove
        Next

        dpP0.X = dWd + 1.5 : dpP0.Y = 0
        dpP1.X = dWd + 1.5 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dWd + 1.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Tucked Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Round flap: one arc from (0, dHt) through (dWd / 2, 0) to (dWd, dHt), closed by the straight
    ''' top.
    ''' </summary>
    Friend Sub RoundFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = dWd / 2 : dpP1.Y = 0
        dpP2.X = dWd : dpP2.Y = dHt
        AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        ' This label sits only 1/4 below the top, not 0.5 as in the other flaps.
        dpP0.X = 0.5 : dpP0.Y = dHt - 1 / 4
        gsPieceName = "Round Flap"
        DrawText(dpP0, iLayer)


    End Sub

    ''' <summary>
    ''' Bellows flap dWd + 2 wide, with markings one unit either side of center and a pleat center
    ''' line at half the widened width.
    ''' </summary>
    Friend Sub BellowsFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = dWd + 2 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd + 2 : dpP0.Y = 0
        dpP1.X = dWd + 2 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dWd + 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = (dWd + 2) / 2 + 1 : dpP0.Y = 0
        dpP1.X = (dWd + 2) / 2 + 1 : dpP1.Y = dHt
        DrawMarkings(dpP0, dpP1)

        dpP0.X = (dWd + 2) / 2 - 1 : dpP0.Y = 0
        dpP1.X = (dWd + 2) / 2 - 1 : dpP1.Y = dHt
        DrawMarkings(dpP0, dpP1)

        ' With dWd 6 the flap is 8 wide, the pleat center is at 4 and the markings at 3 and 5.
        dpP0.X = (dWd + 2) / 2 : dpP0.Y = 0
        dpP1.X = (dWd + 2) / 2 : dpP1.Y = dHt
        DrawPleatCenter(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Bellows Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Flap form of SlantPocket: left side 0.67 · dHt tall, right side dHt + 1 tall, joined by a
    ''' sloping top.
    ''' </summary>
    Friend Sub SlantFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt * 0.67
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = dWd : dpP0.Y = dHt + 1
        dpP1.X = 0 : dpP1.Y = dHt * 0.67
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = dHt + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = dWd : dpP0.Y = 0.75
        dpP1.X = dWd : dpP1.Y = 0.625
        dpP2.X = dWd - 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Slant Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Flap form of ScallopedPocket: three scallop arcs across the top at dHt, each passing 0.125
    ''' above its start.
    ''' </summary>
    Friend Sub ScallopedFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt + 0.125
        dpP2.X = dWd * 0.33 : dpP2.Y = dHt
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dWd * 0.33 : dpP0.Y = dHt
        dpP1.X = dWd * 0.33 : dpP1.Y = dHt + 0.125
        dpP2.X = dWd * 0.67 : dpP2.Y = dHt
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dWd * 0.67 : dpP0.Y = dHt
        dpP1.X = dWd * 0.67 : dpP1.Y = dHt + 0.125
        dpP2.X = dWd : dpP2.Y = dHt
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dWd : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = dWd : dpP0.Y = 0.75
        dpP1.X = dWd : dpP1.Y = 0.625
        dpP2.X = dWd - 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Scalloped Flap"
        DrawText(dpP0, iLayer)


    End Sub

    ''' <summary>
    ''' Two rectangles: a pocket body UPocketWidth wide and UPocketHeight - 1 tall on layer 150, and
    ''' a one-unit band of the same width on layer 151, so the two heights add up to UPocketHeight.
    ''' </summary>
    Friend Sub BandedPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight - 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight - 1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight - 1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The band's first line is not passed to SetDoNotCopyXData, unlike GatheredBandPocket's
        ' band.
        gActiveCAD.SetLayer(-1, 151)
        gActiveCAD.SetColor(-1, colPocket2)

        dpP0.X = 0 : dpP0.Y = 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)
        If udtSetting.SeamAll > 0 Then AddSeams(151, colPocket2)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight / 2
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = 0.75
        gsPieceName = "Pocket Band"
        DrawText(dpP0, 151)

    End Sub

    ''' <summary>
    ''' Rectangle pocket whose top edge is a zigzag of six lines with peaks one unit above
    ''' UPocketHeight.
    ''' </summary>
    Friend Sub PointedPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' Peaks sit at 0.165, 0.5 and 0.835 of UPocketWidth and valleys at 0.33 and 0.67; with
        ' UPocketWidth 6 the peaks are about 0.99, 3 and 5.01 and the valleys 1.98 and 4.02.
        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth * 0.33 / 2 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth * 0.33 / 2 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth * 0.33 : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth * 0.33 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth * 0.5 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth * 0.5 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth * 0.67 : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth * 0.67 : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth * 0.67 + udtSetting.UPocketWidth * 0.33 / 2 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth * 0.67 + udtSetting.UPocketWidth * 0.33 / 2 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0.75
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0.625
        dpP2.X = udtSetting.UPocketWidth - 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Flap form of PointedPocket: the same six-line zigzag, with peaks one unit above dHt, across
    ''' a dWd by dHt rectangle.
    ''' </summary>
    Friend Sub PointedFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = dWd * 0.33 / 2 : dpP1.Y = dHt + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd * 0.33 / 2 : dpP0.Y = dHt + 1
        dpP1.X = dWd * 0.33 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd * 0.33 : dpP0.Y = dHt
        dpP1.X = dWd * 0.5 : dpP1.Y = dHt + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd * 0.5 : dpP0.Y = dHt + 1
        dpP1.X = dWd * 0.67 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd * 0.67 : dpP0.Y = dHt
        dpP1.X = dWd * 0.67 + dWd * 0.33 / 2 : dpP1.Y = dHt + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd * 0.67 + dWd * 0.33 / 2 : dpP0.Y = dHt + 1
        dpP1.X = dWd : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dWd : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0.75
        dpP1.X = 0 : dpP1.Y = 0.625
        dpP2.X = 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP0, dpP1, dpP2)

        dpP0.X = dWd : dpP0.Y = 0.75
        dpP1.X = dWd : dpP1.Y = 0.625
        dpP2.X = dWd - 0.75 : dpP2.Y = 0
        DrawArcMarkings(dpP2, dpP1, dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Pointed Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Flap form of TulipPocket: four arcs meeting at (dWd / 2, 0) and at the dip one unit below
    ''' the top center.
    ''' </summary>
    Friend Sub TulipFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt - 1
        dpP2.X = dWd / 2 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = dHt
        dpP1.X = 0.25 : dpP1.Y = dHt
        dpP2.X = dWd / 2 : dpP2.Y = dHt - 1
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = dWd - 0.25 : dpP1.Y = dHt
        dpP2.X = dWd / 2 : dpP2.Y = dHt - 1
        AddArcBP(dpP0, dpP1, dpP2)


        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = dWd : dpP1.Y = dHt - 1
        dpP2.X = dWd / 2 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Tulip Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Diamond pocket: a straight top at UPocketHeight, short lines out to one unit beyond each
    ''' side at 0.67 of the height, and two long lines down to (UPocketWidth / 2, -1).
    ''' </summary>
    Friend Sub DiamondPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' With UPocketWidth 6 and UPocketHeight 6 the widest points are (-1, 4.02) and (7, 4.02)
        ' and the bottom point is (3, -1).
        dpP0.X = -1 : dpP0.Y = udtSetting.UPocketHeight * 0.67
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = udtSetting.UPocketWidth + 1 : dpP1.Y = udtSetting.UPocketHeight * 0.67
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1 : dpP0.Y = udtSetting.UPocketHeight * 0.67
        dpP1.X = udtSetting.UPocketWidth / 2 : dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth / 2 : dpP0.Y = -1
        dpP1.X = udtSetting.UPocketWidth + 1 : dpP1.Y = udtSetting.UPocketHeight * 0.67
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Flap form of DiamondPocket, using dWd and dHt in place of the pocket sizes.
    ''' </summary>
    Friend Sub DiamondFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = -1 : dpP0.Y = dHt * 0.67
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = dWd + 1 : dpP1.Y = dHt * 0.67
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1 : dpP0.Y = dHt * 0.67
        dpP1.X = dWd / 2 : dpP1.Y = -1
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd / 2 : dpP0.Y = -1
        dpP1.X = dWd + 1 : dpP1.Y = dHt * 0.67
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Diamond Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Flap form of TabPocket: the top at dHt widens to X -1 and dWd + 1 at the base, and a V from
    ''' dWd / 4 to 3 · dWd / 4 dips one unit below the base.
    ''' </summary>
    Friend Sub TabFlap(ByVal iPocketType As Integer)

        Dim dHt As Double, dWd As Double
        Dim iLayer As Integer
        Dim col As System.Drawing.Color

        Select Case iPocketType
            Case 1
                gActiveCAD.SetLayer(-1, 166)
                gActiveCAD.SetColor(-1, colFlap1)
                dHt = udtSetting.UFLapHeight
                dWd = udtSetting.UFlapWidth
                iLayer = 166
                col = colFlap1
            Case 2
                gActiveCAD.SetLayer(-1, 167)
                gActiveCAD.SetColor(-1, colFlap2)
                dHt = udtSetting.LFlapHeight
                dWd = udtSetting.LFLapWidth
                iLayer = 167
                col = colFlap2
        End Select

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = -1 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = dWd + 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -1 : dpP0.Y = 0
        dpP1.X = dWd * 0.25 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd * 0.75 : dpP0.Y = 0
        dpP1.X = dWd + 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd / 2 : dpP0.Y = -1
        dpP1.X = dWd * 0.25 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd / 2 : dpP0.Y = -1
        dpP1.X = dWd * 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(iLayer, col)

        dpP0.X = 0.5 : dpP0.Y = dHt - 0.5
        gsPieceName = "Tab Flap"
        DrawText(dpP0, iLayer)

    End Sub

    ''' <summary>
    ''' Tab-shaped pocket: sides flare from the top corners out to X -1 and UPocketWidth + 1 at the
    ''' base, and the middle half of the base is replaced by a V down to (UPocketWidth / 2, -1).
    ''' </summary>
    Friend Sub TabPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        Dim dHt As Double = udtSetting.UPocketHeight
        Dim dWd As Double = udtSetting.UPocketWidth

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = -1 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd : dpP0.Y = dHt
        dpP1.X = dWd + 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The base segments stop at a quarter and three quarters of the width; with UPocketWidth 8
        ' they stop at 2 and 6 and the V tip is (4, -1).
        dpP0.X = -1 : dpP0.Y = 0
        dpP1.X = dWd * 0.25 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd * 0.75 : dpP0.Y = 0
        dpP1.X = dWd + 1 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd / 2 : dpP0.Y = -1
        dpP1.X = dWd * 0.25 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = dWd / 2 : dpP0.Y = -1
        dpP1.X = dWd * 0.75 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub

    ''' <summary>
    ''' Inside zip pouch on layer 147: base at -BagDepth, left side up to 0.2 · PktOpen, a slanted
    ''' top edge, a curve down to the right side, and a marked zip opening of length PktOpen built
    ''' from Locate and LinePt steps.
    ''' </summary>
    Friend Sub ZipPouchPocket()

        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, colLPocket)

        dpP0.X = 0 : dpP0.Y = -udtSetting.BagDepth
        dpP1.X = udtSetting.PktOpen + 2 : dpP1.Y = -udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        ' The left side top is 0.2 · PktOpen; with PktOpen 7 it is at Y 1.4, and the reference
        ' line for the opening runs to (2.1, 9).
        dpP0.X = 0 : dpP0.Y = udtSetting.PktOpen * 0.2
        dpP1.X = 0 : dpP1.Y = -udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.PktOpen * 0.2
        dpP1.X = udtSetting.PktOpen * 0.3 : dpP1.Y = udtSetting.PktOpen + 2

        'locates
        Locate(dpP0, dpP1, 1.5, P0)
        ' From here P0 and P1 are refined step by step using gdRAngle: the final Locate sets P1
        ' PktOpen from P0, and P2 and P3 at 0.5 form the inner lines of the marked opening, so
        ' each step needs the previous result.
        Locate(dpP1, dpP0, 1.5, P1)

        'linept
        LinePt(dpP0, P0, 1.5, -gdRAngle, P0)
        LinePt(dpP1, P1, 1.5, gdRAngle, P1)

        'locate
        Locate(P1, P0, 1.5, P1)

        'locate
        Locate(P0, P1, udtSetting.PktOpen, P1)

        'markings
        DrawMarkings(P0, P1)

        'locate p0 to p2 0.5
        Locate(P0, P1, 0.5, P2)

        'linept p0 p2 0.5 angle p2
        LinePt(P0, P2, 0.5, gdRAngle, P2)

        'locate p1 p0 0.5, p3
        Locate(P1, P0, 0.5, P3)

        'linept p1 p3 .5 neg angle p3
        LinePt(P1, P3, 0.5, -gdRAngle, P3)

        'mark p2 p3
        DrawMarkings(P2, P3)

        'mark p1 p3
        DrawMarkings(P1, P3)

        'mark p0 p2
        DrawMarkings(P0, P2)


        ' The slanted top edge ends two units above the computed P1.Y, so the outline depends on
        ' the opening calculated above.
        dpP0.X = 0 : dpP0.Y = udtSetting.PktOpen * 0.2
        dpP1.X = udtSetting.PktOpen * 0.3 : dpP1.Y = P1.Y + 2
        AddLineBP(dpP0, dpP1)

        ' The arc from the top edge's end passes through (PktOpen + 2, 0.25) to (PktOpen + 2, 0);
        ' with PktOpen 7 that is X 9.
        dpP0.X = udtSetting.PktOpen * 0.3 : dpP0.Y = P1.Y + 2
        dpP1.X = udtSetting.PktOpen + 2 : dpP1.Y = 0.25
        dpP2.X = udtSetting.PktOpen + 2 : dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtSetting.PktOpen + 2
        dpP0.Y = 0 : dpP1.X = udtSetting.PktOpen + 2 : dpP1.Y = -udtSetting.BagDepth
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(147, colLPocket)

        ' The label goes a quarter of the way across at half of LPocketHeight, a setting the
        ' outline itself does not use.
        dpP0.X = (udtSetting.PktOpen + 2) * 1 / 4 : dpP0.Y = udtSetting.LPocketHeight / 2
        gsPieceName = udtStyleText.LPocket & " Pocket"
        DrawText(dpP0, 147)

    End Sub

    ''' <summary>
    ''' Cargo pocket: a PatchPocket-style body on layer 150, and a one-unit band on layer 151 long
    ''' enough to run along the width and both heights.
    ''' </summary>
    Friend Sub CargoPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        dpP0.X = 0 : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight + 1
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = udtSetting.UPocketHeight + 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth : dpP0.Y = udtSetting.UPocketHeight
        dpP1.X = 0 : dpP1.Y = udtSetting.UPocketHeight
        DrawMarkings(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = udtSetting.UPocketHeight * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

        ' The body's seams and label are done before switching layers, so they stay on layer 150.
        gActiveCAD.SetLayer(-1, 151)
        gActiveCAD.SetColor(-1, colPocket2)

        dpP0.X = 0 : dpP0.Y = 1
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 1
        ' The band length is UPocketWidth + 2 · UPocketHeight + 2; with width 6 and height 7 it is
        ' 22.
        dpP1.X = udtSetting.UPocketWidth + udtSetting.UPocketHeight + udtSetting.UPocketHeight + 2 : dpP1.Y = 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = udtSetting.UPocketWidth + udtSetting.UPocketHeight + udtSetting.UPocketHeight + 2 : dpP0.Y = 1
        dpP1.X = udtSetting.UPocketWidth + udtSetting.UPocketHeight + udtSetting.UPocketHeight + 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = udtSetting.UPocketWidth + udtSetting.UPocketHeight + udtSetting.UPocketHeight + 2 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(151, colPocket2)

        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = 0.75
        gsPieceName = "Pocket Band"
        DrawText(dpP0, 151)

    End Sub

    ''' <summary>
    ''' Same construction as BaseballPocket, but sized from udtAccess: sides lean 10 degrees, the
    ''' width is Width - 2, the sides are Height - 3.5 long, and the rounded corners cut in 0.5.
    ''' </summary>
    Friend Sub DartedPocket()

        gActiveCAD.SetLayer(-1, 150)
        gActiveCAD.SetColor(-1, colPocket1)

        ' With Width 8 and Height 9.5 the base spans X 0 to 6 and each side is 6 long before the
        ' top arc joins P0 and P1.
        dpP0.X = 0 : dpP0.Y = udtAccess.Height - 3.5
        dpP1.X = 0 : dpP1.Y = 0
        LinePt(dpP1, dpP0, udtAccess.Height - 3.5, DEG2RAD(10), P0)

        dpP0.X = udtAccess.Width - 2 : dpP0.Y = udtAccess.Height - 3.5
        dpP1.X = udtAccess.Width - 2 : dpP1.Y = 0
        LinePt(dpP1, dpP0, udtAccess.Height - 3.5, DEG2RAD(-10), P1)

        dpP1.X = (udtAccess.Width - 2) / 2 : dpP1.Y = P0.Y + 1 / 4
        AddArcBP(P0, dpP1, P1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0 : dpP0.Y = 0
        Locate(P0, dpP0, 1, P2)

        dpP0.X = udtAccess.Width - 2 : dpP0.Y = 0
        Locate(P1, dpP0, 1, P3)

        dpP1.X = (udtAccess.Width - 2) / 2 : dpP1.Y = P2.Y + 1 / 4
        DrawArcMarkings(P2, dpP1, P3)

        ' The bottom line stops 0.5 short of each base corner, X 0.5 to Width - 2.5, where the
        ' corner arcs end.
        dpP0.X = 1 / 2 : dpP0.Y = 0
        dpP1.X = udtAccess.Width - 2.5 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Corner arcs use Locate at 1/2 for P4 and 1/4 for the arc middle, half the distances used
        ' in BaseballPocket.
        dpP0.X = 0 : dpP0.Y = 0
        Locate(dpP0, P0, 1 / 2, P4)
        Locate(dpP0, P0, 1 / 4, dpP1)
        dpP2.X = 1 / 2 : dpP2.Y = 0
        AddArcBP(P4, dpP1, dpP2)

        dpP0.X = udtAccess.Width - 2 : dpP0.Y = 0
        Locate(dpP0, P1, 1 / 2, P5)
        Locate(dpP0, P1, 1 / 4, dpP1)
        dpP2.X = udtAccess.Width - 2.5 : dpP2.Y = 0
        AddArcBP(P5, dpP1, dpP2)

        AddLineBP(P0, P4)
        AddLineBP(P1, P5)
        dpP0.X = 1 / 2 : dpP0.Y = 0
        CircleMarking(dpP0)
        CircleMarking(P4)

        dpP0.X = udtAccess.Width - 2.5 : dpP0.Y = 0
        CircleMarking(dpP0)
        CircleMarking(P5)

        If udtSetting.SeamAll > 0 Then AddSeams(150, colPocket1)

        ' The label X comes from UPocketWidth, not udtAccess.Width, and its Y is 0.75 of Height -
        ' 3.
        dpP0.X = udtSetting.UPocketWidth * 0.25 : dpP0.Y = (udtAccess.Height - 3) * 0.75
        gsPieceName = udtStyleText.UPocket & " Pocket"
        DrawText(dpP0, 150)

    End Sub


End Module
