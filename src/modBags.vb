''' <summary>
''' Draws the cut pieces for a family of bag and accessory patterns into the active CAD drawing, one
''' Friend Sub per pattern, with every size taken from the measurements in modStructures.udtAccess.
''' The routines share one pipeline. Each picks a layer and colour through gActiveCAD, builds a
''' piece near the origin from the module-level scratch points, and adds circle, rectangle, pleat
''' and fold markings. It then assigns gsPieceName and calls DrawText or DrawAccessoryText for the
''' label. When udtSetting.SeamAll is above zero it calls AddSeams layer by layer, and it finishes
''' by passing chosen layers with a computed offset point to SeparatePieces. The scratch points are
''' overwritten before they are read, so the only state a routine leaves behind is the pocket sizes
''' that ExpandableTote and FlatTote write back into udtAccess.
''' </summary>
Module modBags

    Private dTemp As Double
    ''' <summary>
    ''' Scratch point shared by all routines for line starts, marking positions, label anchors and
    ''' the offsets given to SeparatePieces; code sets both X and Y before use, except where the
    ''' wrist-strap label lowers the Y of the anchor it just used.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    ''' <summary>
    ''' Second scratch point, paired with dpP0 as the other end of a line, marking or pleat; it is
    ''' reassigned before every call that reads it.
    ''' </summary>
    Private dpP1 As modStructures.Point2d
    ''' <summary>
    ''' P0 to P3 hold the four corners handed to DrawRectangle, listed consecutively around the
    ''' outline; FossilBag also uses them as line ends and arc points, and as the in and out
    ''' arguments of Locate.
    ''' </summary>
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    Private P3 As modStructures.Point2d
    ''' <summary>
    ''' Total height of the FossilBag side gusset: the sum of the three leg measurements taken from
    ''' the back piece, so the gusset's long sides follow that outline.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' LegLength1 to LegLength3 are filled in FossilBag right after the straight upper leg, the
    ''' short slanted leg and the lower arc are drawn, then summed into LegLength.
    ''' </summary>
    Private LegLength1 As Double
    Private LegLength2 As Double
    Private LegLength3 As Double
    ''' <summary>
    ''' Only LaptopSleeve uses this; it is twice udtAccess.Height and places both the flap top and,
    ''' halved, the body top.
    ''' </summary>
    Private dHeight As Double

    ''' <summary>
    ''' Lays out six pieces, one per layer: front/back Width x Height on layer 0, bottom Width x
    ''' Depth on layer 1, sides Depth x Height on layer 3, pocket on layer 4, strap on layer 5 and a
    ''' fixed-height tab on layer 2. All are drawn from the origin, and only the SeparatePieces
    ''' calls at the end give the layers different offsets.
    ''' </summary>
    Friend Sub ExpandableTote()
        ' Pocket size is derived here and stored in the shared udtAccess, so it stays set after
        ' this routine returns. With Width 16 and Height 14 the pocket becomes 8 by 7; FlatTote
        ' writes the same two fields with its own ratios.
        With modStructures.udtAccess
            .UPocketHeight = .Height / 2
            .UPocketWidth = .Width / 2
        End With

        ' The layer constant from modConstants and the colour constant from modLayerConstants with
        ' the same suffix go together, and the same pair is repeated in DrawRectangle and AddSeams
        ' for this piece, so a renumbering must touch all of them.
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer0)
        ' Corners run bottom-left, top-left, top-right, bottom-right, which is the order
        ' DrawRectangle receives them in below.
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        ' Open circles go on the bottom corners and rectangles on the top corners. The side piece
        ' carries the same shapes at the same corners, and the bottom piece has circles at all
        ' four.
        CircleMarking(P0)
        RectangleMarking(P1)
        CircleMarking(P3)
        RectangleMarking(P2)
        ' DrawRectangle gets the layer and colour explicitly as well as the four corners, in
        ' addition to the SetLayer and SetColor calls above.
        DrawRectangle(modConstants.colLayer0, modLayerConstants.colLayer0, P0, P1, P2, P3)
        With dpP0
            ' The label anchor sits a third of the way across and halfway up; a 16 by 14 panel
            ' puts it at (5.33, 7).
            .X = modStructures.udtAccess.Width / 3
            .Y = modStructures.udtAccess.Height / 2
        End With
        ' DrawText is called with only a point and a layer, so the label text travels through the
        ' global gsPieceName, which is assigned right before each label call in this module.
        gsPieceName = "Tote Bag Front and Back"
        DrawText(dpP0, modConstants.colLayer0)


        ' Bottom piece: same width as the front, Depth high; with Depth 5 the corners are (0,0),
        ' (0,5), (16,5) and (16,0) for Width 16.
        gActiveCAD.SetLayer(-1, modConstants.colLayer1)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer1)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Depth
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Depth
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        CircleMarking(P0)
        CircleMarking(P1)
        CircleMarking(P2)
        CircleMarking(P3)
        DrawRectangle(modConstants.colLayer1, modLayerConstants.colLayer1, P0, P1, P2, P3)
        ' Label anchor uses Depth for Y, so it lands halfway up this shorter piece: (5.33, 2.5)
        ' for Width 16 and Depth 5.
        With dpP0
            .X = modStructures.udtAccess.Width / 3
            .Y = modStructures.udtAccess.Depth / 2
        End With
        gsPieceName = "Tote Bag Bottom"
        DrawText(dpP0, modConstants.colLayer1)


        ' Side piece: Depth wide and Height high, the same height as the front/back so their
        ' vertical edges match.
        gActiveCAD.SetLayer(-1, modConstants.colLayer3)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer3)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P2
            .X = modStructures.udtAccess.Depth
            .Y = modStructures.udtAccess.Height
        End With
        With P3
            .X = modStructures.udtAccess.Depth
            .Y = 0
        End With
        ' Rectangle markers go on the top corners and circles on the bottom corners, matching the
        ' front/back piece.
        RectangleMarking(P1)
        CircleMarking(P0)
        RectangleMarking(P2)
        CircleMarking(P3)
        DrawRectangle(modConstants.colLayer3, modLayerConstants.colLayer3, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Depth / 3
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Tote Bag Sides"
        DrawText(dpP0, modConstants.colLayer3)


        ' The pocket uses the UPocket sizes stored at the top of this routine and gets no corner
        ' markers, unlike the three panels before it.
        gActiveCAD.SetLayer(-1, modConstants.colLayer4)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer4)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.UPocketHeight
        End With
        With P2
            .X = modStructures.udtAccess.UPocketWidth
            .Y = modStructures.udtAccess.UPocketHeight
        End With
        With P3
            .X = modStructures.udtAccess.UPocketWidth
            .Y = 0
        End With
        ' For Width 16 and Height 14 this rectangle spans (0,0) to (8,7).
        DrawRectangle(modConstants.colLayer4, modLayerConstants.colLayer4, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.UPocketWidth / 3
            .Y = modStructures.udtAccess.UPocketHeight / 2
        End With
        gsPieceName = "Optional Pockets"
        DrawText(dpP0, modConstants.colLayer4)


        ' Strap piece is StrapLength long and twice StrapWidth high; StrapWidth 1.5 and
        ' StrapLength 24 give a 24 by 3 rectangle.
        gActiveCAD.SetLayer(-1, modConstants.colLayer5)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer5)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With P2
            .X = modStructures.udtAccess.StrapLength
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With P3
            .X = modStructures.udtAccess.StrapLength
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer5, modLayerConstants.colLayer5, P0, P1, P2, P3)
        ' Label is centred along the strap, with Y a quarter unit below StrapWidth, which is the
        ' strap's mid-height; StrapWidth 1.5 gives (12, 1.25).
        With dpP0
            .X = modStructures.udtAccess.StrapLength / 2
            .Y = modStructures.udtAccess.StrapWidth - 0.25
        End With
        gsPieceName = "Straps"
        DrawText(dpP0, modConstants.colLayer5)


        ' Tab closure is Depth long and a fixed 2 high. Its corners are listed bottom-left,
        ' bottom-right, top-right, top-left, which is still consecutive around the outline.
        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer2)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = modStructures.udtAccess.Depth
            .Y = 0
        End With
        With P2
            .X = modStructures.udtAccess.Depth
            .Y = 2
        End With
        With P3
            .X = 0
            .Y = 2
        End With
        DrawRectangle(modConstants.colLayer2, modLayerConstants.colLayer2, P0, P1, P2, P3)
        ' The label sits at a fixed (0.5, 1.5) inside the 2-unit-high tab, whatever the
        ' measurements.
        With dpP0
            .X = 0.5
            .Y = 1.5
        End With
        gsPieceName = "Tab Closure"
        DrawText(dpP0, modConstants.colLayer2)

        ' The seam pass runs after every piece is drawn and before any SeparatePieces call, and
        ' covers all six layers drawn above. SeamAll of zero or less skips every seam, and the
        ' third argument is False throughout.
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colLayer0, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer1, modLayerConstants.colLayer1, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colLayer2, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer3, modLayerConstants.colLayer3, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer4, modLayerConstants.colLayer4, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer5, modLayerConstants.colLayer5, False)

        ' Separation offsets come from the measurements. With Width 16 and Depth 5, layer 0 gets
        ' (0, 10), layer 3 (20, 10), layer 4 (37, 10), layer 5 (24, 0) and layer 2 (0, 7). Layer
        ' 1, the bottom, is not passed to SeparatePieces.
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Depth * 2
        End With
        SeparatePieces(modConstants.colLayer0, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 1.25
            .Y = modStructures.udtAccess.Depth * 2
        End With
        SeparatePieces(modConstants.colLayer3, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 2 + 5
            .Y = modStructures.udtAccess.Depth * 2
        End With
        SeparatePieces(modConstants.colLayer4, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 1.5
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer5, dpP0)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Depth + 2
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)
    End Sub

    ''' <summary>
    ''' Builds each wallet piece edge by edge with AddLineBP instead of DrawRectangle, mostly in the
    ''' order left, top, right, bottom, and labels them with DrawAccessoryText. Sizes are fractions
    ''' of Width and Height, except the closure tab (2.5 by 1) and wrist strap (20 by 1), which are
    ''' fixed. The nine pieces use layers 0 to 8.
    ''' </summary>
    Friend Sub TravelWallet()
        ' Wallet base: a full Width by Height rectangle starting with its left edge, drawn from
        ' the top corner down to the origin.
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer0)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' A circle notch goes at mid-height of the left edge and a rectangle notch at mid-width of
        ' the top edge; a 10 by 8 base puts them at (0, 4) and (5, 8).
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height / 2
        End With
        modMarkings.CircleMarking(dpP0)

        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height
        End With
        RectangleMarking(dpP0)

        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' Label is centred on the base: (5, 4) for a 10 by 8 wallet.
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Wallet Base"
        DrawAccessoryText(dpP0, modConstants.colLayer0)


        ' Passport pocket is Width / 2 - 1 wide and Height / 2.5 high, which is 4 by 3.2 for a 10
        ' by 8 wallet.
        gActiveCAD.SetLayer(-1, modConstants.colLayer6)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer6)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height / 2.5
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = modStructures.udtAccess.Height / 2.5
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height / 2.5
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = modStructures.udtAccess.Height / 2.5
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' Horizontal marking half a unit above the bottom, inset 0.25 from each side: from X 0.25
        ' to Width / 2 - 1.25, so 0.25 to 3.75 for Width 10.
        With dpP0
            .X = 0.25
            .Y = 0.5
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 1.25
            .Y = 0.5
        End With
        DrawMarkings(dpP0, dpP1)

        ' Label X is fixed at 1, and Y is Height / 4, which is 2 for Height 8 and below the pocket
        ' top at 3.2.
        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 4
        End With
        gsPieceName = "Passport Pocket"
        DrawAccessoryText(dpP0, modConstants.colLayer6)

        ' Boarding pass pocket has a slanted top. A short top edge runs from the top-left corner
        ' to a third of the half width, then a diagonal drops to the right edge at 0.6 of Height.
        ' For Width 10 and Height 8 that is (0,8) to (1.67,8), then down to (4.5,4.8).
        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer2)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With

        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' Width / 2 / 3 evaluates left to right, so it is Width / 6: 1.67 for Width 10.
        With dpP0
            .X = modStructures.udtAccess.Width / 2 / 3
            .Y = modStructures.udtAccess.Height
        End With

        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(dpP0, dpP1)

        ' The diagonal starts exactly where the short top edge ended, so the outline stays closed.
        With dpP0
            .X = modStructures.udtAccess.Width / 2 / 3
            .Y = modStructures.udtAccess.Height
        End With

        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 0.5
            .Y = modStructures.udtAccess.Height * 0.6
        End With
        AddLineBP(dpP0, dpP1)

        ' The right edge only reaches 0.6 of Height (4.8 for Height 8), where the diagonal ends,
        ' and the bottom edge closes the outline back to the origin.
        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 0.5
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 0.5
            .Y = modStructures.udtAccess.Height * 0.6
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 0.5
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' Marking a quarter unit above the bottom, inset 0.25 on both sides: X 0.25 to Width / 2 -
        ' 0.75, which is 4.25 for a 4.5-wide pocket.
        With dpP0
            .X = 0.25
            .Y = 0.25
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 0.75
            .Y = 0.25
        End With
        DrawMarkings(dpP0, dpP1)

        ' Label anchor is a fixed (1, 2), independent of the wallet size.
        With dpP0
            .X = 1
            .Y = 2
        End With
        gsPieceName = "Boarding Pass Pocket"
        DrawAccessoryText(dpP0, modConstants.colLayer2)

        ' Currency pocket is Width / 2 - 0.5 wide and the full Height tall: 4.5 by 8 for a 10 by 8
        ' wallet.
        gActiveCAD.SetLayer(-1, modConstants.colLayer3)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer3)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 0.5
            .Y = modStructures.udtAccess.Height
        End With

        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 0.5
            .Y = 0
        End With

        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 0.5
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = 0
            .Y = 0
        End With

        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 0.5
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Same bottom marking as the boarding pass pocket, since both pieces are Width / 2 - 0.5
        ' wide.
        With dpP0
            .X = 0.25
            .Y = 0.25
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 0.75
            .Y = 0.25
        End With
        DrawMarkings(dpP0, dpP1)

        With dpP0
            .X = 1
            .Y = 2
        End With
        gsPieceName = "Currency Pocket"
        DrawAccessoryText(dpP0, modConstants.colLayer3)

        ' Coin pocket is Width / 2 wide and Height / 3 - 0.5 high: 5 by 2.17 for a 10 by 8 wallet.
        gActiveCAD.SetLayer(-1, modConstants.colLayer4)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer4)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' A centre marking runs at Width / 4 (half the pocket width), with pleat lines half a unit
        ' either side; Width 10 gives 2.5, 2 and 3.
        With dpP0
            .X = modStructures.udtAccess.Width / 2 / 2
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 / 2
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        DrawMarkings(dpP0, dpP1)

        ' Both pleat lines run the full pocket height, from y = 0 to Height / 3 - 0.5.
        With dpP0
            .X = modStructures.udtAccess.Width / 2 / 2 - 0.5
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 / 2 - 0.5
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        DrawPleatCenter(dpP0, dpP1)

        With dpP0
            .X = modStructures.udtAccess.Width / 2 / 2 + 0.5
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 / 2 + 0.5
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        DrawPleatCenter(dpP0, dpP1)

        ' Label Y is Height / 3 - 1, half a unit under the top edge at Height / 3 - 0.5.
        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 3 - 1
        End With
        gsPieceName = "Coin Pocket"
        DrawAccessoryText(dpP0, modConstants.colLayer4)

        ' Coin pocket flap is Width / 2 - 1 wide and as high as the coin pocket: 4 by 2.17 for a
        ' 10 by 8 wallet.
        gActiveCAD.SetLayer(-1, modConstants.colLayer1)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Right after the left edge is drawn, gActiveCAD.Last fills glEHandle0 and the handle goes
        ' straight to SetDoNotCopyXData. Keep this pair directly after that AddLineBP so the
        ' handle is read after the same line.
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = modStructures.udtAccess.Height / 3 - 0.5
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Horizontal marking at half the flap height, (Height / 3 - 0.5) / 2, which is 1.08 for
        ' Height 8, drawn from the right edge back to the left.
        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = (modStructures.udtAccess.Height / 3 - 0.5) / 2
        End With
        With dpP1
            .X = 0
            .Y = (modStructures.udtAccess.Height / 3 - 0.5) / 2
        End With
        DrawMarkings(dpP0, dpP1)

        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 3 - 1
        End With
        gsPieceName = "Coin Pocket Flap"
        DrawAccessoryText(dpP0, modConstants.colLayer1)

        ' Credit card pockets piece is Width / 2 - 1 wide and Height / 2 + 1 high: 4 by 5 for a 10
        ' by 8 wallet.
        gActiveCAD.SetLayer(-1, modConstants.colLayer7)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer7)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height / 2 + 1
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = modStructures.udtAccess.Height / 2 + 1
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height / 2 + 1
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = modStructures.udtAccess.Height / 2 + 1
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Horizontal marking at half the piece height, (Height / 2 + 1) / 2, which is 2.5 for
        ' Height 8.
        With dpP0
            .X = modStructures.udtAccess.Width / 2 - 1
            .Y = (modStructures.udtAccess.Height / 2 + 1) / 2
        End With
        With dpP1
            .X = 0
            .Y = (modStructures.udtAccess.Height / 2 + 1) / 2
        End With
        DrawMarkings(dpP0, dpP1)

        ' Label Y reuses Height / 3 - 1 (1.67 for Height 8), which sits low inside this 5-high
        ' piece.
        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 3 - 1
        End With
        gsPieceName = "Credit Card Pockets"
        DrawAccessoryText(dpP0, modConstants.colLayer7)

        ' Closure tab has a fixed 2.5 by 1 size, with a circle notch at mid-height of its left
        ' edge.
        gActiveCAD.SetLayer(-1, modConstants.colLayer5)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer5)
        With dpP0
            .X = 0
            .Y = 1
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' The notch is placed while dpP0 is free, before the remaining three edges reuse it.
        With dpP0
            .X = 0
            .Y = 0.5
        End With
        CircleMarking(dpP0)

        With dpP0
            .X = 2.5
            .Y = 1
        End With
        With dpP1
            .X = 0
            .Y = 1
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 2.5
            .Y = 0
        End With
        With dpP1
            .X = 2.5
            .Y = 1
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 2.5
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0.5
            .Y = 0.75
        End With
        gsPieceName = "Closure Tab"
        DrawAccessoryText(dpP0, modConstants.colLayer5)

        ' Wrist strap has a fixed 20 by 1 size, with a rectangle notch at mid-height of its left
        ' edge instead of a circle.
        gActiveCAD.SetLayer(-1, modConstants.colLayer8)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer8)
        With dpP0
            .X = 0
            .Y = 1
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0.5
        End With
        RectangleMarking(dpP0)
        ' Top edge runs from X 20 back to X 0, matching the right-to-left order used for the top
        ' edges of the other pieces.
        With dpP0
            .X = 20
            .Y = 1
        End With
        With dpP1
            .X = 0
            .Y = 1
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 20
            .Y = 0
        End With
        With dpP1
            .X = 20
            .Y = 1
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 20
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0.5
            .Y = 0.75
        End With
        gsPieceName = "Wrist Strap - Optional"
        DrawAccessoryText(dpP0, modConstants.colLayer8)
        ' The second label reuses the first label's anchor lowered by 0.375, so "Cut Two" prints
        ' at (0.5, 0.375), under the piece name.
        dpP0.Y = dpP0.Y - 0.375
        gsPieceName = "Cut Two"
        modText.DrawAccessoryText(dpP0, modConstants.colLayer8)

        ' The seam pass covers layers 0 to 8, which are all the layers this routine draws on, and
        ' runs before any separation.
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colLayer0, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer1, modLayerConstants.colLayer1, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colLayer2, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer3, modLayerConstants.colLayer3, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer4, modLayerConstants.colLayer4, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer5, modLayerConstants.colLayer5, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer6, modLayerConstants.colLayer6, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer7, modLayerConstants.colLayer7, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer8, modLayerConstants.colLayer8, False)

        ' Offsets for a 10 by 8 wallet: layer 1 to (13, -5.33), layer 3 to (20, 0), layer 2 to
        ' (12, 0), layer 4 to (6, -5.33), layer 5 to (0, -8), layer 6 to (0, -5.33), layer 7 to
        ' (19.5, -8) and layer 8 to (0, -11). Layer 0 is not passed.
        With dpP0
            .X = (modStructures.udtAccess.Width / 2 + 1.5) * 2
            .Y = -(modStructures.udtAccess.Height / 1.5)
        End With
        SeparatePieces(modConstants.colLayer1, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 2
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer3, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width + 2
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 + 1
            .Y = -(modStructures.udtAccess.Height / 1.5)
        End With
        SeparatePieces(modConstants.colLayer4, dpP0)
        With dpP0
            .X = 0
            .Y = -modStructures.udtAccess.Height
        End With
        SeparatePieces(modConstants.colLayer5, dpP0)
        With dpP0
            .X = 0
            .Y = -(modStructures.udtAccess.Height / 1.5)
        End With
        SeparatePieces(modConstants.colLayer6, dpP0)
        With dpP0
            .X = (modStructures.udtAccess.Width / 2 + 1.5) * 3
            .Y = -modStructures.udtAccess.Height
        End With
        SeparatePieces(modConstants.colLayer7, dpP0)
        With dpP0
            .X = 0
            .Y = -(modStructures.udtAccess.Height + 3)
        End With
        SeparatePieces(modConstants.colLayer8, dpP0)
    End Sub

#Region "Bandolier"
    ''' <summary>
    ''' Draws a long trapezoid base on layer 0 with vertical markings for where each pocket sits,
    ''' then the pocket, flap and tab pieces on layers 1 to 8 and 10 to 12. Marking positions on the
    ''' base and the pocket widths both come from BaseLength and the offsets derived from it, so
    ''' changing one of those constants moves the marks and resizes the matching pieces together.
    ''' </summary>
    Friend Sub Bandolier()
        Dim TEMPP0 As modStructures.Point2d
        Dim TEMPP1 As modStructures.Point2d
        Dim BaseLength As Double
        Dim PhonePocketWidth As Double
        Dim CardPocketHeight As Double
        Dim FPP_O As Double
        Dim FMP_O As Double
        Dim BPP_P2 As Double
        Dim BPP_MBF_P3 As Double
        Dim FPP_Flap_W As Double
        Dim BPP_Flap_W As Double

        ' BaseLength is half of what is left of Length after removing Width at each end: Length 50
        ' and Width 6 give (50 - 12) / 2 = 19.
        BaseLength = (udtAccess.Length - udtAccess.Width * 2) / 2
        ' PhonePocketWidth and CardPocketHeight are fixed at 7 and 5 whatever the measurements.
        PhonePocketWidth = 7
        CardPocketHeight = 5
        ' Derived offsets for the same example: FPP_O = 19 - 13 = 6, FMP_O = 6 + 2 = 8 and BPP_P2
        ' = (19 - 6) / 2 + 0.5 = 7. A Length below 2 * Width + 26 makes FPP_O negative.
        FPP_O = BaseLength - 12 - 1
        FMP_O = udtAccess.Width + 2
        BPP_P2 = (BaseLength - 6) / 2 + 0.5
        ' BPP_MBF_P3 adds height to the bottle pocket, BPP_Flap_W is added to both misc pocket
        ' flap heights, and FPP_Flap_W is read only in one separation offset.
        BPP_MBF_P3 = 0.5
        FPP_Flap_W = 5
        BPP_Flap_W = 2

        ' Draw the pack base
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)
        ' Base outline: diagonals rise from the bottom corners (0,0) and (Length,0) to the top
        ' corners TEMPP0 and TEMPP1, which sit Width in from each end and Width high, so both
        ' diagonals run at 45 degrees. The example numbers give a top from (6,6) to (44,6).
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer0)        ' front and back (pack base)
        With TEMPP0
            .X = udtAccess.Width
            .Y = udtAccess.Width
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(TEMPP0, dpP1)
        With TEMPP1
            .X = udtAccess.Length - udtAccess.Width
            .Y = udtAccess.Width
        End With
        With dpP1
            .X = udtAccess.Length
            .Y = 0
        End With
        AddLineBP(TEMPP1, dpP1)
        ' The top edge joins the two inset corners, and the bottom edge below spans the full
        ' Length.
        AddLineBP(TEMPP0, TEMPP1)

        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = udtAccess.Length
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Base markings run from y = 0 to y = Width. From the left top corner they bound the phone
        ' pocket (X 6 to 13), a 0.5 gap, the currency pocket (13.5 to 18.5), a 0.25 gap and the
        ' front misc pocket from 18.75, using the example numbers.
        With dpP0
            .X = TEMPP0.X
            .Y = 0
        End With
        DrawMarkings(dpP0, TEMPP0)
        With dpP0
            .X = TEMPP0.X + PhonePocketWidth
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = TEMPP0.X + 1
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Phone Pocket"
        DrawText(dpP0, modConstants.colLayer0)

        With dpP0
            .X = TEMPP0.X + PhonePocketWidth + 0.5
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        ' The label X reads dpP0.X before the With block replaces it, so the label sits one unit
        ' right of the marking just drawn, at half the base height.
        With dpP0
            .X = dpP0.X + 1
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Currency Pocket"
        DrawText(dpP0, modConstants.colLayer0)

        With dpP0
            .X = TEMPP0.X + PhonePocketWidth + 0.5 + CardPocketHeight
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = TEMPP0.X + PhonePocketWidth + 0.5 + CardPocketHeight + 0.25
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = dpP0.X + 1
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Front Misc Pocket"
        DrawText(dpP0, modConstants.colLayer0)

        ' Right end of the front misc pocket: 18.75 + FPP_O - 2, which is 22.75 for the example.
        With dpP0
            .X = TEMPP0.X + PhonePocketWidth + 0.5 + CardPocketHeight + 0.25 + FPP_O - 2
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)

        ' Back-side markings are measured leftwards from TEMPP1.X, 44 in the example. The bottle
        ' pocket starts FMP_O in at 36, a 1-unit gap follows to 35, and the first back misc pocket
        ' runs to 28.25.
        With dpP0
            .X = TEMPP1.X
            .Y = 0
        End With
        DrawMarkings(dpP0, TEMPP1)
        With dpP0
            .X = TEMPP1.X - FMP_O
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = dpP0.X + 1
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Bottle Pocket"
        DrawText(dpP0, modConstants.colLayer0)

        With dpP0
            .X = TEMPP1.X - FMP_O - 1
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        ' 44 - 8 - 0.5 - 7 - 0.25 = 28.25 for the example; the label goes one unit right of this
        ' line.
        With dpP0
            .X = TEMPP1.X - FMP_O - 0.5 - BPP_P2 - 0.25
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = dpP0.X + 1
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Back Misc Pocket"
        DrawText(dpP0, modConstants.colLayer0)

        ' Second back misc pocket: a marking at 44 - 8 - 1 - 7 - 0.5 = 27.5 and another at 44 - 8
        ' - 7 - 0.5 - 7 = 21.5 for the example.
        With dpP0
            .X = TEMPP1.X - FMP_O - 1 - BPP_P2 - 0.5
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = TEMPP1.X - FMP_O - BPP_P2 - 0.5 - BPP_P2
            .Y = 0
        End With
        With dpP1
            .X = dpP0.X
            .Y = udtAccess.Width
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = dpP0.X + 1
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Back Misc Pocket"
        DrawText(dpP0, modConstants.colLayer0)


        ' Base label at Length / 2.1 along and a third of the height up: (23.8, 2) for Length 50
        ' and Width 6.
        With dpP0
            .X = udtAccess.Length / 2.1
            .Y = udtAccess.Width / 3
        End With
        gsPieceName = "Pack Base"
        DrawText(dpP0, modConstants.colLayer0)


        ' TEMPP0 and TEMPP1 are reused as corners now that the base is finished. This pocket is
        ' PhonePocketWidth (7) wide and Width - 1.25 high, which is 4.75 for Width 6.
        gActiveCAD.SetLayer(-1, modConstants.colLayer6)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer6)        ' RIGHT FRONT POCKET (CARD POCKET)
        With TEMPP0
            .X = 0
            .Y = 0
        End With
        With TEMPP1
            .X = 0
            .Y = udtAccess.Width - 1.25
        End With
        With P2
            .X = PhonePocketWidth
            .Y = udtAccess.Width - 1.25
        End With
        With P3
            .X = PhonePocketWidth
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer6, modLayerConstants.colLayer6, TEMPP0, TEMPP1, P2, P3)
        With dpP0
            .X = 3
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Currency Pocket"
        DrawText(dpP0, modConstants.colLayer6)

        ' Upper section is 7 wide and a fixed 1 high, labelled at its centre height of 0.5.
        gActiveCAD.SetLayer(-1, modConstants.colLayer7)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer7)        ' FRONT PHONE POCKET FLAP
        With TEMPP0
            .X = 0
            .Y = 0
        End With
        With TEMPP1
            .X = 0
            .Y = 1
        End With
        With P2
            .X = PhonePocketWidth
            .Y = 1
        End With
        With P3
            .X = PhonePocketWidth
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer7, modLayerConstants.colLayer7, TEMPP0, TEMPP1, P2, P3)
        With dpP0
            .X = 3
            .Y = 0.5
        End With
        gsPieceName = "Currency Pocket Upper Section"
        DrawText(dpP0, modConstants.colLayer7)

        ' Phone pocket is 7 wide and Width + 0.75 high (6.75 for Width 6), drawn edge by edge so
        ' its left edge can be tagged.
        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer2)        ' FRONT PHONE POCKET
        With dpP0
            .X = 0
            .Y = udtAccess.Width + 1 - 0.25
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' glEHandle0 is read from gActiveCAD.Last right after the left edge and passed to
        ' SetDoNotCopyXData; keep the pair next to that line.
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        With dpP0
            .X = PhonePocketWidth
            .Y = udtAccess.Width + 1 - 0.25
        End With
        With dpP1
            .X = 0
            .Y = udtAccess.Width + 1 - 0.25
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = PhonePocketWidth
            .Y = udtAccess.Width + 1 - 0.25
        End With
        With dpP1
            .X = PhonePocketWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = PhonePocketWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Small circles sit one unit from the bottom-left corner along each edge and one unit from
        ' the top-left corner along each edge: (0,1), (1,0), (0,5.75) and (1,6.75) for Width 6.
        With dpP0
            .X = 0
            .Y = 1
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = 1
            .Y = 0
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = 0
            .Y = udtAccess.Width + 1 - 0.25 - 1
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = 1
            .Y = udtAccess.Width + 1 - 0.25
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = 2
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Phone Pocket"
        DrawText(dpP0, modConstants.colLayer2)

        gActiveCAD.SetLayer(-1, modConstants.colLayer4)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer4)        ' FRONT MISC POCKET
        ' Front misc pocket is BaseLength wide (19) and Width - 0.25 high (5.75), the same width
        ' as the span marked for it on the base plus its offsets.
        With dpP0
            .X = 0
            .Y = udtAccess.Width - 0.25
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        With dpP0
            .X = BaseLength
            .Y = udtAccess.Width - 0.25
        End With
        With dpP1
            .X = 0
            .Y = udtAccess.Width - 0.25
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = BaseLength
            .Y = udtAccess.Width - 0.25
        End With
        With dpP1
            .X = BaseLength
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = BaseLength
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Small circles go one unit in from both bottom corners, along the bottom and up the
        ' sides: (0,1), (1,0), (19,1) and (18,0) for the example.
        With dpP0
            .X = 0
            .Y = 1
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = 1
            .Y = 0
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = BaseLength
            .Y = 1
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = BaseLength - 1
            .Y = 0
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = 2
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Front Misc Pocket"
        DrawText(dpP0, modConstants.colLayer4)

        gActiveCAD.SetLayer(-1, modConstants.colLayer8)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer8)        ' FRONT MISC POCKET Flap
        ' Flap height is ((Width - 0.25) / 2 + BPP_Flap_W) * 2: 9.75 for Width 6, with the fold
        ' marking at half that, 4.875.
        With dpP0
            .X = 0
            .Y = ((udtAccess.Width - 0.25) / 2 + BPP_Flap_W) * 2
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        With dpP0
            .X = BaseLength
            .Y = ((udtAccess.Width - 0.25) / 2 + BPP_Flap_W) * 2
        End With
        With dpP1
            .X = 0
            .Y = ((udtAccess.Width - 0.25) / 2 + BPP_Flap_W) * 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = BaseLength
            .Y = ((udtAccess.Width - 0.25) / 2 + BPP_Flap_W) * 2
        End With
        With dpP1
            .X = BaseLength
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = BaseLength
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Fold marking at the flap's mid-height, drawn across the full BaseLength from the right
        ' edge to the left.
        With dpP0
            .X = BaseLength
            .Y = (udtAccess.Width - 0.25) / 2 + BPP_Flap_W
        End With
        With dpP1
            .X = 0
            .Y = (udtAccess.Width - 0.25) / 2 + BPP_Flap_W
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 2
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Front Misc Pocket Flap"
        DrawText(dpP0, modConstants.colLayer8)

        ' Bottle pocket is FMP_O wide (8). A fold marking sits at Width - 0.25 and the outline
        ' rises BPP_MBF_P3 (0.5) above it, to 6.25 for Width 6.
        gActiveCAD.SetLayer(-1, modConstants.colLayer3)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer3)        ' FRONT RIGHT MID BOTTLE POCKET
        ' foldline marking
        With dpP0
            .X = FMP_O
            .Y = udtAccess.Width - 0.25
        End With
        With dpP1
            .X = 0
            .Y = udtAccess.Width - 0.25
        End With
        DrawMarkings(dpP0, dpP1)
        With TEMPP0
            .X = 0
            .Y = 0
        End With
        With TEMPP1
            .X = 0
            .Y = udtAccess.Width - 0.25 + BPP_MBF_P3
        End With
        With P2
            .X = FMP_O
            .Y = udtAccess.Width - 0.25 + BPP_MBF_P3
        End With
        With P3
            .X = FMP_O
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer3, modLayerConstants.colLayer3, TEMPP0, TEMPP1, P2, P3)
        ' Small rectangle markers go on the bottom edge one unit either side of centre: X 3 and 5
        ' for FMP_O 8.
        With dpP0
            .X = FMP_O / 2 + 1
            .Y = 0
        End With
        SmallRectangleMarking(dpP0)
        With dpP0
            .X = FMP_O / 2 - 1
            .Y = 0
        End With
        SmallRectangleMarking(dpP0)
        With dpP0
            .X = 2
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Bottle Pocket"
        DrawText(dpP0, modConstants.colLayer3)

        ' Back misc pocket is BPP_P2 wide (7) and Width - 0.25 high, with the same one-unit small
        ' circles at its bottom corners as the front misc pocket.
        gActiveCAD.SetLayer(-1, modConstants.colLayer1)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer1)        ' BACK RIGHT POCKET
        With dpP0
            .X = 0
            .Y = udtAccess.Width - 0.25
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = BPP_P2
            .Y = udtAccess.Width - 0.25
        End With
        With dpP1
            .X = 0
            .Y = udtAccess.Width - 0.25
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = BPP_P2
            .Y = udtAccess.Width - 0.25
        End With
        With dpP1
            .X = BPP_P2
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = BPP_P2
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Circles at (0,1), (1,0), (7,1) and (6,0) for BPP_P2 7.
        With dpP0
            .X = 0
            .Y = 1
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = 1
            .Y = 0
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = BPP_P2
            .Y = 1
        End With
        SmallCircleMarking(dpP0)

        With dpP0
            .X = BPP_P2 - 1
            .Y = 0
        End With
        SmallCircleMarking(dpP0)
        With dpP0
            .X = 2
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Back Misc Pocket"
        DrawText(dpP0, modConstants.colLayer1)

        ' This flap uses the same height formula as the front misc flap but BPP_P2 as its width,
        ' so its fold marking also sits at 4.875 for Width 6.
        gActiveCAD.SetLayer(-1, modConstants.colLayer5)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer5)        ' BACK RIGHT POCKET FLAP
        With dpP0
            .X = 0
            .Y = ((udtAccess.Width - 0.25) / 2 + BPP_Flap_W) * 2
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = BPP_P2
            .Y = ((udtAccess.Width - 0.25) / 2 + BPP_Flap_W) * 2
        End With
        With dpP1
            .X = 0
            .Y = ((udtAccess.Width - 0.25) / 2 + BPP_Flap_W) * 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = BPP_P2
            .Y = ((udtAccess.Width - 0.25) / 2 + BPP_Flap_W) * 2
        End With
        With dpP1
            .X = BPP_P2
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = BPP_P2
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = BPP_P2
            .Y = (udtAccess.Width - 0.25) / 2 + BPP_Flap_W
        End With
        With dpP1
            .X = 0
            .Y = (udtAccess.Width - 0.25) / 2 + BPP_Flap_W
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 2
            .Y = udtAccess.Width / 2
        End With
        gsPieceName = "Back Misc Pocket Flap"
        DrawText(dpP0, modConstants.colLayer5)

        ' Coin pocket is CardPocketHeight (5) wide and Width - 0.5 high (5.5 for Width 6); its
        ' left edge is tagged through glEHandle0 like the other pocket pieces.
        gActiveCAD.SetLayer(-1, modConstants.colLayer10)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer10)        ' BACK COIN POCKET
        With dpP0
            .X = 0
            .Y = udtAccess.Width - 0.5
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        With dpP0
            .X = 0
            .Y = udtAccess.Width - 0.5
        End With
        With dpP1
            .X = CardPocketHeight
            .Y = udtAccess.Width - 0.5
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = CardPocketHeight
            .Y = udtAccess.Width - 0.5
        End With
        With dpP1
            .X = CardPocketHeight
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = CardPocketHeight
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' A centre marking at 2.5 has pleat lines half a unit either side at 2 and 3, all running
        ' the full pocket height.
        With dpP0
            .X = CardPocketHeight / 2
            .Y = 0
        End With
        With dpP1
            .X = CardPocketHeight / 2
            .Y = udtAccess.Width - 0.5
        End With
        DrawMarkings(dpP0, dpP1)

        With dpP0
            .X = CardPocketHeight / 2 - 0.5
            .Y = 0
        End With
        With dpP1
            .X = CardPocketHeight / 2 - 0.5
            .Y = udtAccess.Width - 0.5
        End With
        DrawPleatCenter(dpP0, dpP1)

        With dpP0
            .X = CardPocketHeight / 2 + 0.5
            .Y = 0
        End With
        With dpP1
            .X = CardPocketHeight / 2 + 0.5
            .Y = udtAccess.Width - 0.5
        End With
        DrawPleatCenter(dpP0, dpP1)
        ' Label at (1, Width - 2), which is (1, 4) for Width 6.
        With dpP0
            .X = 1
            .Y = udtAccess.Width - 2
        End With
        gsPieceName = "Coin Pocket"
        DrawText(dpP0, modConstants.colLayer10)

        ' Coin pocket flap has the same 5 by (Width - 0.5) outline as the pocket, with a
        ' horizontal fold marking at half its height, 2.75 for Width 6.
        gActiveCAD.SetLayer(-1, modConstants.colLayer11)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer11)        ' BACK COIN POCKET FLAP
        With dpP0
            .X = 0
            .Y = udtAccess.Width - 0.5
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        With dpP0
            .X = 0
            .Y = udtAccess.Width - 0.5
        End With
        With dpP1
            .X = CardPocketHeight
            .Y = udtAccess.Width - 0.5
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = CardPocketHeight
            .Y = udtAccess.Width - 0.5
        End With
        With dpP1
            .X = CardPocketHeight
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = CardPocketHeight
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = CardPocketHeight
            .Y = (udtAccess.Width - 0.5) / 2
        End With
        With dpP1
            .X = 0
            .Y = (udtAccess.Width - 0.5) / 2
        End With
        DrawMarkings(dpP0, dpP1)

        With dpP0
            .X = 1
            .Y = udtAccess.Width - 2
        End With
        gsPieceName = "Coin Pocket Flap"
        DrawText(dpP0, modConstants.colLayer11)

        ' Tab closure has a fixed 8 by 2 size, with a vertical marking at its centre, X = 4.
        gActiveCAD.SetLayer(-1, modConstants.colLayer12)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer12)          ' DRAW TAB CLOSURES
        With dpP0
            .X = 0
            .Y = 2
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 2
        End With
        With dpP1
            .X = 8
            .Y = 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 8
            .Y = 2
        End With
        With dpP1
            .X = 8
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 8
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 4
            .Y = 2
        End With
        With dpP1
            .X = 4
            .Y = 0
        End With
        DrawMarkings(dpP0, dpP1)
        ' The seam pass covers layers 0 to 8 and 10 to 12, which are all the layers this routine
        ' draws on.
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colLayer0, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer1, modLayerConstants.colLayer1, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colLayer2, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer3, modLayerConstants.colLayer3, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer4, modLayerConstants.colLayer4, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer5, modLayerConstants.colLayer5, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer6, modLayerConstants.colLayer6, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer7, modLayerConstants.colLayer7, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer8, modLayerConstants.colLayer8, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer10, modLayerConstants.colLayer10, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer11, modLayerConstants.colLayer11, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer12, modLayerConstants.colLayer12, False)
        ' This label is placed after the seam pass, unlike the other labels in this routine.
        With dpP0
            .X = 1
            .Y = 1
        End With
        gsPieceName = "Phone Pocket Tab"
        DrawText(dpP0, modConstants.colLayer12)

        ' Separate the different pieces on screen.
        With dpP0
            ' Offsets for Length 50 and Width 6: layer 0 to (0, 3), layer 1 to (35, -8), layer 2
            ' to (10, -8), layer 3 to (26, -8), layer 4 to (18, -8), layer 5 to (10, -29), layer 6
            ' to (0, -8), layer 7 to (0, -3), layer 8 to (0, -29), layer 10 to (0, -16), layer 11
            ' to (8, -16) and layer 12 to (25, -28).
            .X = 0
            .Y = 3
        End With
        SeparatePieces(modConstants.colLayer0, dpP0)     ' Pack base
        With dpP0
            .X = udtAccess.Length / 2 + 10
            .Y = -(udtAccess.Width + 2)
        End With
        SeparatePieces(modConstants.colLayer1, dpP0)
        With dpP0
            .X = 10
            .Y = -(udtAccess.Width + 2)
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)
        With dpP0
            .X = udtAccess.Length / 2 + 1
            .Y = -(udtAccess.Width + 2)
        End With
        SeparatePieces(modConstants.colLayer3, dpP0)     ' Bottle Pocket
        With dpP0
            .X = 18
            .Y = -(udtAccess.Width + 2)
        End With
        SeparatePieces(modConstants.colLayer4, dpP0)     ' Misc Pocket
        With dpP0
            .X = FPP_Flap_W + 5
            .Y = -((udtAccess.Width + BPP_Flap_W) * 3 + 5)
        End With
        SeparatePieces(modConstants.colLayer5, dpP0)
        With dpP0
            .X = 0
            .Y = -(udtAccess.Width + 2)
        End With
        SeparatePieces(modConstants.colLayer6, dpP0)
        With dpP0
            .X = 0
            .Y = -(udtAccess.Width - 3)
        End With
        SeparatePieces(modConstants.colLayer7, dpP0)
        With dpP0
            .X = 0
            .Y = -((udtAccess.Width + BPP_Flap_W) * 3 + 5)
        End With
        SeparatePieces(modConstants.colLayer8, dpP0)
        With dpP0
            .X = udtAccess.Length / 2 + 10
            .Y = -(udtAccess.Width + BPP_Flap_W + 5)
        End With
        With dpP0
            .X = 0
            .Y = -(udtAccess.Width * 2 + 4)
        End With
        SeparatePieces(modConstants.colLayer10, dpP0)
        With dpP0
            .X = 8
            .Y = -(udtAccess.Width * 2 + 4)
        End With
        SeparatePieces(modConstants.colLayer11, dpP0)
        With dpP0
            .X = 25
            .Y = -(udtAccess.Width * 4 + 4)                                             ' Tab Closure
        End With
        SeparatePieces(modConstants.colLayer12, dpP0)
    End Sub
#End Region

    ''' <summary>
    ''' Draws a flap-closed tote on layers 0 to 11. The pieces are the front/back panel and a flap,
    ''' an outer flap pocket, two inside pockets, three front pocket pieces whose tops slope, one
    ''' long panel forming the bottom and both sides, a side pocket and a strap.
    ''' </summary>
    Friend Sub TabletTote()
        ' Front/back panel is Width by Height, with circles at the bottom corners and rectangles
        ' at the top, like the ExpandableTote front.
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)        ' Front and back pieces
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer0)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        CircleMarking(P0)
        RectangleMarking(P1)
        CircleMarking(P3)
        RectangleMarking(P2)
        DrawRectangle(modConstants.colLayer0, modLayerConstants.colLayer0, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Front and Back"
        DrawText(dpP0, modConstants.colLayer0)

        ' Flap is Height - 1 + Depth high: 15 for Height 12 and Depth 4. Rectangle notches go on
        ' its bottom corners and small circles on its top corners.
        gActiveCAD.SetLayer(-1, modConstants.colLayer10)   ' Bag Flap
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer10)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height - 1 + modStructures.udtAccess.Depth
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height - 1 + modStructures.udtAccess.Depth
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer10, modLayerConstants.colLayer10, P0, P1, P2, P3)
        RectangleMarking(P0)
        RectangleMarking(P3)
        SmallCircleMarking(P1)
        SmallCircleMarking(P2)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Flap"
        DrawText(dpP0, modConstants.colLayer10)

        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer2)        ' Flap Pocket
        ' Flap pocket is Width wide and 0.67 of Height tall (8.04 for Height 12). Each
        ' RectangleMarking reads the point that ends at a bottom corner right after that edge is
        ' drawn, so both notches land at (0,0) and (Width,0).
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With dpP1
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Flap Pocket"
        DrawText(dpP0, modConstants.colLayer2)

        ' Inside zipper pocket is Width by Height - 1. The four DrawMarkings calls below outline a
        ' zipper window 0.5 high, inset 0.5 from each side, between y = Height - 2.5 and Height -
        ' 2 (9.5 to 10 for Height 12).
        gActiveCAD.SetLayer(-1, modConstants.colLayer6)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer6)    ' Inside Zipper Pocket
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height - 1
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height - 1
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer6, modLayerConstants.colLayer6, P0, P1, P2, P3)
        SmallCircleMarking(P0)
        SmallCircleMarking(P3)
        ' Horizontal sides of the window come first, then the two short verticals at X 0.5 and
        ' Width - 0.5 close it.
        With dpP0
            .X = modStructures.udtAccess.Width - 0.5
            .Y = modStructures.udtAccess.Height - 1 - 1
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height - 1 - 1
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width - 0.5
            .Y = modStructures.udtAccess.Height - 1 - 1.5
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height - 1 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0.5
            .Y = modStructures.udtAccess.Height - 1 - 1
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height - 1 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width - 0.5
            .Y = modStructures.udtAccess.Height - 1 - 1
        End With
        With dpP1
            .X = modStructures.udtAccess.Width - 0.5
            .Y = modStructures.udtAccess.Height - 1 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Inside Zipper Pocket"
        DrawText(dpP0, modConstants.colLayer6)

        ' Inside drop in pocket
        gActiveCAD.SetLayer(-1, modConstants.colLayer3)
        ' Drop-in pocket is Width + 2 wide and 0.75 of Height tall; the centre marking at Width /
        ' 2 + 1 is the middle of the widened piece, 6 for Width 10.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer3)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = modStructures.udtAccess.Width + 2
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = modStructures.udtAccess.Width + 2
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer3, modLayerConstants.colLayer3, P0, P1, P2, P3)
        SmallCircleMarking(P0)
        SmallCircleMarking(P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 + 1
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2 + 1
            .Y = 0
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Inside Drop In Pocket"
        DrawText(dpP0, modConstants.colLayer3)

        ' Lower pocket is a quadrilateral rather than a rectangle. Its left side is 0.5 of Height
        ' and its right side 0.67 of Height, so the top slopes up to the right: 6 and 8.04 for
        ' Height 12.
        gActiveCAD.SetLayer(-1, modConstants.colLayer4)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer4)
        ' Right front zipper lower pocket
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.5
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        CircleMarking(P0)
        CircleMarking(P3)
        DrawRectangle(modConstants.colLayer4, modLayerConstants.colLayer4, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Right Front Zipper Lower Pocket"
        DrawText(dpP0, modConstants.colLayer4)

        gActiveCAD.SetLayer(-1, modConstants.colLayer8)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer8)
        ' Left front pocket
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            P2.Y = modStructures.udtAccess.Height * 0.5 + 1
        End With
        With P2
            .X = modStructures.udtAccess.Width
            P1.Y = modStructures.udtAccess.Height * 0.67 + 1
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        CircleMarking(P0)
        CircleMarking(P3)
        DrawRectangle(modConstants.colLayer8, modLayerConstants.colLayer8, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Left Front Pocket"
        DrawText(dpP0, modConstants.colLayer8)

        ' Pocket back repeats the same slope one unit higher: left side 0.5 * Height + 1 and right
        ' side 0.67 * Height + 1, which is 7 and 9.04 for Height 12.
        gActiveCAD.SetLayer(-1, modConstants.colLayer9)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer9)
        ' Right front pocket back
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.5 + 1
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67 + 1
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        CircleMarking(P0)
        CircleMarking(P3)
        DrawRectangle(modConstants.colLayer9, modLayerConstants.colLayer9, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Right Front Pocket Back"
        DrawText(dpP0, modConstants.colLayer9)
        ' Upper zipper pocket is the one-unit band between the two sloping tops. It runs up the
        ' left side from 0.5H to 0.5H + 1, along the upper slope, down the right side from 0.67H +
        ' 1 to 0.67H, then back along the lower slope. It is drawn in place, not from the origin.
        gActiveCAD.SetLayer(-1, modConstants.colLayer5)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer5)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.5 + 1
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.5
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.5 + 1
        End With
        With dpP1
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67 + 1
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67 + 1
        End With
        With dpP1
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.5
        End With
        AddLineBP(dpP0, dpP1)
        ' Label anchor at (0.25, 0.5 * Height + 0.5), halfway up the band at its left end.
        With dpP0
            .X = 0.25
            .Y = modStructures.udtAccess.Height * 0.5 + 0.5
        End With
        gsPieceName = "Right Front Zipper Upper Pocket"
        DrawText(dpP0, modConstants.colLayer5)

        ' One panel covers both sides and the bottom: Height * 2 + Width long and Depth high,
        ' which is 34 by 4 for Height 12, Width 10 and Depth 4. Rectangle notches go on all four
        ' corners.
        gActiveCAD.SetLayer(-1, modConstants.colLayer1)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Depth
        End With
        With dpP1
            .X = modStructures.udtAccess.Height * 2 + modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Height * 2 + modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Depth
        End With
        With dpP1
            .X = modStructures.udtAccess.Height * 2 + modStructures.udtAccess.Width
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        With dpP0
            .X = modStructures.udtAccess.Height * 2 + modStructures.udtAccess.Width
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Circle marks at X = Height and X = Height + Width on both long edges divide the panel
        ' into side, bottom and side: 12 and 22 in the example.
        With dpP0
            .X = modStructures.udtAccess.Height
            .Y = 0
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Height + modStructures.udtAccess.Width
            .Y = 0
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Height
            .Y = modStructures.udtAccess.Depth
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Height + modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Depth
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Depth / 2
        End With
        gsPieceName = "Bag Bottom and Side Panel"
        DrawText(dpP0, modConstants.colLayer1)


        ' Side pocket is Depth + 2 wide and 0.67 * Height + 1 high, with its fold marking one unit
        ' below the top at 0.67 * Height.
        gActiveCAD.SetLayer(-1, modConstants.colLayer11)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer11)
        'Side pocket
        With dpP0
            .X = modStructures.udtAccess.Depth + 2
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        DrawMarkings(dpP0, dpP1)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.67 + 1
        End With
        With P2
            .X = modStructures.udtAccess.Depth + 2
            .Y = modStructures.udtAccess.Height * 0.67 + 1
        End With
        With P3
            .X = modStructures.udtAccess.Depth + 2
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer11, modLayerConstants.colLayer11, P0, P1, P2, P3)
        SmallCircleMarking(P0)
        SmallCircleMarking(P3)
        ' Small rectangles go on the bottom edge one unit either side of centre: X 2 and 4 for
        ' Depth 4.
        With dpP0
            .X = (modStructures.udtAccess.Depth + 2) / 2 + 1
            .Y = 0
        End With
        SmallRectangleMarking(dpP0)
        With dpP0
            .X = (modStructures.udtAccess.Depth + 2) / 2 - 1
            .Y = 0
        End With
        SmallRectangleMarking(dpP0)
        With dpP0
            .X = 2
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Side Pocket"
        DrawText(dpP0, modConstants.colLayer11)


        ' Strap is StrapLength long and twice StrapWidth high, drawn edge by edge starting up the
        ' left side.
        gActiveCAD.SetLayer(-1, modConstants.colLayer7)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer7)
        ' bag handle
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With dpP1
            .X = modStructures.udtAccess.StrapLength
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.StrapLength
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With dpP1
            .X = modStructures.udtAccess.StrapLength
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.StrapLength
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Label Y is StrapWidth / 2, a quarter of the strap's height.
        With dpP0
            .X = modStructures.udtAccess.StrapLength / 2
            .Y = modStructures.udtAccess.StrapWidth / 2
        End With
        gsPieceName = "Strap"
        DrawText(dpP0, modConstants.colLayer7)

        ' The seam pass covers layers 0 to 11, which are all the layers this routine draws on.
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colLayer0, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer1, modLayerConstants.colLayer1, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colLayer2, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer3, modLayerConstants.colLayer3, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer4, modLayerConstants.colLayer4, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer5, modLayerConstants.colLayer5, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer6, modLayerConstants.colLayer6, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer7, modLayerConstants.colLayer7, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer8, modLayerConstants.colLayer8, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer9, modLayerConstants.colLayer9, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer10, modLayerConstants.colLayer10, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer11, modLayerConstants.colLayer11, False)

        ' Separate the different pieces on screen.
        If udtAccess.Depth < 4 Then
            ' The front panel gets a separation offset only when Depth is under 4; otherwise layer
            ' 0 is not passed to SeparatePieces.
            With dpP0
                .X = 0
                .Y = udtAccess.Depth * 2
            End With
            SeparatePieces(modConstants.colLayer0, dpP0)     ' Front panel
        End If
        ' Offsets for Width 10, Height 12 and Depth 4: flap to (0, 24), flap pocket to (14, 0),
        ' side and bottom panel to (14, -10), lower pocket to (29, 0), upper zipper pocket to (44,
        ' 0), drop-in to (29, 12), zipper pocket to (0, -12), strap to (0, -22), left pocket to
        ' (14, 12), pocket back to (24, 24) and side pocket to (14, 24).
        With dpP0
            .X = 0
            .Y = udtAccess.Height * 2
        End With
        SeparatePieces(modConstants.colLayer10, dpP0)     ' Flap
        With dpP0
            .X = udtAccess.Width + 4
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)
        With dpP0
            .X = udtAccess.Width + 4
            .Y = -(udtAccess.Depth * 2.5)
        End With
        SeparatePieces(modConstants.colLayer1, dpP0)     ' bottom panel
        With dpP0
            .X = udtAccess.Width * 2.5 + 4
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer4, dpP0)
        With dpP0
            .X = udtAccess.Width * 4 + 4
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer5, dpP0)
        With dpP0
            .X = udtAccess.Width * 2.5 + 4
            .Y = udtAccess.Height
        End With
        SeparatePieces(modConstants.colLayer3, dpP0)
        With dpP0
            .X = 0
            .Y = -(udtAccess.Depth * 3)
        End With
        SeparatePieces(modConstants.colLayer6, dpP0)
        With dpP0
            .X = 0
            .Y = -(udtAccess.Depth * 4 + 6)
        End With
        SeparatePieces(modConstants.colLayer7, dpP0)
        With dpP0
            .X = udtAccess.Width + 4
            .Y = udtAccess.Height
        End With
        SeparatePieces(modConstants.colLayer8, dpP0)
        With dpP0
            .X = udtAccess.Width + 14
            .Y = udtAccess.Height * 2
        End With
        SeparatePieces(modConstants.colLayer9, dpP0)
        With dpP0
            .X = udtAccess.Width + 4
            .Y = udtAccess.Height * 2
        End With
        SeparatePieces(modConstants.colLayer11, dpP0)

    End Sub

    ''' <summary>
    ''' Builds one continuous layer 0 outline: a front panel at the bottom, the bag body in the
    ''' middle with extensions left and right, and a flap on top. The internal body lines are drawn
    ''' with colour colSloper and line type 1, and everything is restored to colUFront and line type
    ''' 0 before the label. A separate pocket follows on layer 2.
    ''' </summary>
    Friend Sub LaptopSleeve()
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        ' BAG TOP AND FLAP
        dHeight = udtAccess.Height * 2                      'top flap
        ' dHeight is 2 * Height, so the flap top is at 2H and the body top at dHeight / 2 + Depth
        ' = Height + Depth. With Width 14, Height 10 and Depth 2 these are 20 and 12, and the
        ' front's bottom edge is at -(2 + 5) = -7.
        With dpP0   ' BAG FRONT
            .X = 0
            .Y = -(udtAccess.Depth + udtAccess.Height / 2)
        End With
        With dpP1
            .X = udtAccess.Width
            .Y = -(udtAccess.Depth + udtAccess.Height / 2)
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = 0
            .Y = -(udtAccess.Depth + udtAccess.Height / 2)
        End With
        With dpP1
            .X = 0
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)

        With dpP0
            .X = udtAccess.Width
            .Y = -(udtAccess.Depth + udtAccess.Height / 2)
        End With
        With dpP1
            .X = udtAccess.Width
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)

        ' Left extension runs from X 0 to -(Width / 2 + Depth + 1), which is -10 in the example,
        ' between y = Depth and Height + Depth. It has no edge of its own along X = 0, where the
        ' sloper vertical drawn later lies.
        With dpP0 ' BAG BOTTOM (back)
            .X = 0
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        With dpP1
            .X = -((udtAccess.Width / 2) + udtAccess.Depth + 1)
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)   ' back top

        With dpP0
            .X = -((udtAccess.Width / 2) + udtAccess.Depth + 1)
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        With dpP1
            .X = -((udtAccess.Width / 2) + udtAccess.Depth + 1)
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)   ' back left
        'bottom bag side
        With dpP0 ' BAG BOTTOM (back)
            .X = 0
            .Y = udtAccess.Depth
        End With
        With dpP1
            .X = -((udtAccess.Width / 2) + udtAccess.Depth + 1)
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)   ' back bottom

        ' Right extension mirrors the left one from X = Width to Width + (Width / 2 + Depth + 1),
        ' which is 14 to 24 in the example, and likewise has no edge along X = Width.
        With dpP0 ' BAG BOTTOM (back)
            .X = udtAccess.Width
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        With dpP1
            .X = udtAccess.Width + ((udtAccess.Width / 2) + udtAccess.Depth + 1)
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)   ' back top

        With dpP0 ' BAG BOTTOM (back)
            .X = udtAccess.Width + ((udtAccess.Width / 2) + udtAccess.Depth + 1)
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        With dpP1
            .X = udtAccess.Width + ((udtAccess.Width / 2) + udtAccess.Depth + 1)
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)   ' back right

        With dpP0 ' BAG BOTTOM Bottom line (back)
            .X = udtAccess.Width
            .Y = udtAccess.Depth
        End With
        With dpP1
            .X = udtAccess.Width + ((udtAccess.Width / 2) + udtAccess.Depth + 1)
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)   ' back bottom

        ' Flap sides run from Height + Depth up to dHeight, so the flap is Height - Depth tall (8
        ' in the example); when Depth equals Height these side lines have zero length.
        With dpP0 ' FLAP FRONT AND BACK
            .X = 0
            .Y = dHeight
        End With
        With dpP1
            .X = udtAccess.Width
            .Y = dHeight
        End With
        AddLineBP(dpP0, dpP1)       ' front flap

        With dpP0 ' FLAP FRONT AND BACK
            .X = 0
            .Y = udtAccess.Depth + udtAccess.Height
        End With
        With dpP1
            .X = 0
            .Y = dHeight
        End With
        AddLineBP(dpP0, dpP1)       ' back flap

        With dpP0 ' FLAP FRONT AND BACK
            .X = udtAccess.Width
            .Y = udtAccess.Depth + udtAccess.Height
        End With
        With dpP1
            .X = udtAccess.Width
            .Y = dHeight
        End With
        AddLineBP(dpP0, dpP1)       ' back flap

        ' Line type 1 with colSloper is used for the four lines bounding the body between y =
        ' Depth and y = Height + Depth, which separate it from the front, the extensions and the
        ' flap.
        gActiveCAD.SetColor(-1, modLayerConstants.colSloper)
        gActiveCAD.SetLineType(-1, 1)
        With dpP0 'bottom sloper bag front
            .X = 0
            .Y = udtAccess.Depth
        End With
        With dpP1
            .X = udtAccess.Width
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0 'bottom sloper bag back
            .X = 0
            .Y = udtAccess.Depth
        End With
        With dpP1
            .X = 0
            .Y = udtAccess.Height + udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0 'bottom sloper bag back
            .X = udtAccess.Width
            .Y = udtAccess.Depth
        End With
        With dpP1
            .X = udtAccess.Width
            .Y = udtAccess.Height + udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0 'bottom sloper flap front
            .X = 0
            .Y = udtAccess.Height + udtAccess.Depth
        End With
        With dpP1
            .X = udtAccess.Width
            .Y = udtAccess.Height + udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)

        ' Colour and line type are set back before the label, so later lines on this layer are
        ' drawn in the normal style.
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        gActiveCAD.SetLineType(-1, 0)       ' text
        With dpP0 ' TEXT
            .X = udtAccess.Width / 2
            .Y = udtAccess.Height / 2
        End With
        gsPieceName = "Laptop Sleeve"
        DrawText(dpP0, modConstants.colLayer0)

        ' Pocket is 0.4 * Width wide (5.6 for Width 14), sitting left of X = 0 between y = Depth
        ' and Height + Depth, inside the span of the left extension.
        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
        With dpP0   'Bottom right 1/2 panel side
            .X = 0
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        With dpP1
            .X = -(udtAccess.Width * 0.4)
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        ' The handle read right after the pocket's top edge is given a copy count of 3 through
        ' SetNumCopiesXData; keep this pair directly after that line.
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        With dpP0   'Bottom right 1/2 panel side
            .X = -(udtAccess.Width * 0.4)
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        With dpP1
            .X = -(udtAccess.Width * 0.4)
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0    'Bottom right 1/2 bottom half (no separation between center seam)
            .X = 0
            .Y = udtAccess.Depth
        End With
        With dpP1
            .X = -(udtAccess.Width * 0.4)
            .Y = udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0    'Bottom right 1/2 panel side
            .X = 0
            .Y = udtAccess.Depth
        End With
        With dpP1
            .X = 0
            .Y = dHeight / 2 + udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)

        ' Label X at -0.35 * Width (-4.9 for Width 14) falls inside the 5.6-wide pocket.
        With dpP0    'text
            .X = -(udtAccess.Width * 0.35)
            .Y = udtAccess.Height / 2
        End With
        gsPieceName = "Right and Left Pockets"
        DrawText(dpP0, modConstants.colLayer2)

        ' Only the two layers used are seamed, each with the colour constant it was drawn in, not
        ' the colLayer colours.
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colUFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colUSFront, False)
        ' Separate the different pieces on screen.
        With dpP0
            ' Only the pocket layer gets an offset: (-Width / 4, -0.6 * dHeight), which is (-3.5,
            ' -12) for the example.
            .X = -(udtAccess.Width / 4)
            .Y = -(dHeight * 0.6)
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)


    End Sub

    ''' <summary>
    ''' Draws a flat tote in three layers: the front/back panel, a patch pocket sized from the
    ''' UPocket fields, and a strap, all built edge by edge with AddLineBP.
    ''' </summary>
    Friend Sub FlatTote()
        ' Pocket size is written into the shared udtAccess: 0.67 of Height and half of Width.
        ' Width 16 and Height 15 give 8 by 10.05, replacing whatever ExpandableTote stored there.
        With modStructures.udtAccess
            .UPocketHeight = .Height * 0.67
            .UPocketWidth = .Width / 2
        End With

        ' Front/back panel is a Width by Height rectangle with no corner markers.
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer0)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With dpP1
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height
        End With
        With dpP1
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 3
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Flat Tote Front and Back"
        DrawText(dpP0, modConstants.colLayer0)

        ' Pocket outline uses the UPocket values stored above, so it must follow that assignment.
        gActiveCAD.SetLayer(-1, modConstants.colLayer1)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.UPocketHeight
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.UPocketHeight
        End With
        With dpP1
            .X = modStructures.udtAccess.UPocketWidth
            .Y = modStructures.udtAccess.UPocketHeight
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.UPocketWidth
            .Y = modStructures.udtAccess.UPocketHeight
        End With
        With dpP1
            .X = modStructures.udtAccess.UPocketWidth
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.UPocketWidth
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' A full-width marking sits 3 units above the pocket bottom. Two 1-unit ticks centred on
        ' the pocket follow, one a unit below the top and one half a unit above the bottom: X 3.5
        ' to 4.5 at y 9.05 and 0.5 for the example.
        With dpP0
            .X = modStructures.udtAccess.UPocketWidth
            .Y = 3
        End With
        With dpP1
            .X = 0
            .Y = 3
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.UPocketWidth / 2 - 0.5
            .Y = modStructures.udtAccess.UPocketHeight - 1
        End With
        With dpP1
            .X = modStructures.udtAccess.UPocketWidth / 2 + 0.5
            .Y = modStructures.udtAccess.UPocketHeight - 1
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.UPocketWidth / 2 - 0.5
            .Y = 0.5
        End With
        With dpP1
            .X = modStructures.udtAccess.UPocketWidth / 2 + 0.5
            .Y = 0.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.UPocketWidth / 3
            .Y = modStructures.udtAccess.UPocketHeight / 2
        End With
        gsPieceName = "Pocket"
        DrawText(dpP0, modConstants.colLayer1)


        ' HANDLES
        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        ' Strap outline is StrapLength by twice StrapWidth, drawn edge by edge from the left side.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer2)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With dpP1
            .X = modStructures.udtAccess.StrapLength
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.StrapLength
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With dpP1
            .X = modStructures.udtAccess.StrapLength
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.StrapLength
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        ' Label at StrapLength / 2 across and a quarter unit under mid-height, as in
        ' ExpandableTote.
        With dpP0
            .X = modStructures.udtAccess.StrapLength / 2
            .Y = modStructures.udtAccess.StrapWidth - 0.25
        End With
        gsPieceName = "Straps"
        DrawText(dpP0, modConstants.colLayer2)

        ' The seam pass covers the three layers drawn here.
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colLayer0, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer1, modLayerConstants.colLayer1, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colLayer2, False)
        ' Separate the different pieces on screen.
        With dpP0
            ' Pocket offset is (1.5 * Width + 2, 0), which is (26, 0) for Width 16, and the strap
            ' goes to (0, -4 * StrapWidth). Layer 0 is not passed.
            .X = modStructures.udtAccess.Width * 1.5 + 2
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer1, dpP0)
        With dpP0
            .X = 0
            .Y = -(modStructures.udtAccess.StrapWidth * 4)
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a zip-top bag on layers 0 to 11. The pieces are the front/back panel, a bottom,
    ''' narrower side panels, a long top panel with a pointed end, several inside pockets, a card
    ''' pocket strip and a handle. Filled circle markers tie the 0.67 * Height line on the
    ''' front/back to the top corners of the side panels.
    ''' </summary>
    Friend Sub HoldEverythingBag()
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer0)
        ' BAG FRONT and BACK
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer0, modLayerConstants.colLayer0, P0, P1, P2, P3)
        CircleMarking(P0)
        RectangleMarking(P1)
        CircleMarking(P3)
        RectangleMarking(P2)
        ' Filled circles at 0.67 * Height on both vertical edges mark where the side panels, which
        ' are 0.67 * Height tall, meet the front/back.
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.67
        End With

        FilledCircleMarking(dpP1)
        With dpP1
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height * 0.67
        End With

        FilledCircleMarking(dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Sides - Cut 2 Fabric and Cut 2 Lining"
        DrawText(dpP0, modConstants.colLayer0)

        ' Bottom is Width by Depth with circles on all four corners.
        gActiveCAD.SetLayer(-1, modConstants.colLayer1)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer1)
        ' BAG BOTTOM (cut 1 B-fabric and 1 lining B-fabric)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Depth
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Depth
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        CircleMarking(P0)
        CircleMarking(P1)
        CircleMarking(P2)
        CircleMarking(P3)
        DrawRectangle(modConstants.colLayer1, modLayerConstants.colLayer1, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Depth / 2
        End With
        gsPieceName = "Bag Bottom - Cut 1 Fabric and Cut 1 Lining"
        DrawText(dpP0, modConstants.colLayer1)

        ' Side panel is Depth wide and 0.67 * Height tall. Circles on its bottom corners match the
        ' bottom's circles, and filled circles on its top corners match the front's filled
        ' circles.
        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer2)
        ' BAG SIDES (cut 1 fabric and 1 lining)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With P2
            .X = modStructures.udtAccess.Depth
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With P3
            .X = modStructures.udtAccess.Depth
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer2, modLayerConstants.colLayer2, P0, P1, P2, P3)
        CircleMarking(P0)
        FilledCircleMarking(P1)
        FilledCircleMarking(P2)
        CircleMarking(P3)
        With dpP0
            .X = modStructures.udtAccess.Depth / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Sides - Cut 2"
        DrawText(dpP0, modConstants.colLayer2)

        gActiveCAD.SetLayer(-1, modConstants.colLayer3)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer3)
        ' BAG TOP
        ' draw triangle corner detail
        With dpP0
            ' Left end of the top panel is a point: two lines run from (0, Depth) and (0, 0) to
            ' (-Depth / 2, Depth / 2), which is (-2.5, 2.5) for Depth 5. The joint at X = 0 is a
            ' marking with filled circles at both ends, not a cut line.
            .X = 0
            .Y = modStructures.udtAccess.Depth
        End With
        With dpP1
            .X = -(modStructures.udtAccess.Depth / 2)
            .Y = modStructures.udtAccess.Depth / 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = -(modStructures.udtAccess.Depth / 2)
            .Y = modStructures.udtAccess.Depth / 2
        End With
        AddLineBP(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Depth
        End With
        DrawMarkings(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        ' draw rest of bag top panel
        With dpP0
            ' Top panel runs to Width + Height * 0.33 * 2; the product evaluates left to right as
            ' 0.66 * Height, so Width 14 and Height 12 give 21.92.
            .X = modStructures.udtAccess.Width + modStructures.udtAccess.Height * 0.33 * 2
            .Y = modStructures.udtAccess.Depth
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Depth
        End With
        AddLineBP(dpP0, dpP1)
        ' Circles at X = 0.33 * Height and Width + 0.33 * Height on the top edge (3.96 and 17.96
        ' in the example), repeated on the bottom edge further down.
        With dpP0
            .X = modStructures.udtAccess.Height * 0.33
            .Y = modStructures.udtAccess.Depth
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width + modStructures.udtAccess.Height * 0.33 * 1
            .Y = modStructures.udtAccess.Depth
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width + modStructures.udtAccess.Height * 0.33 * 2
            .Y = modStructures.udtAccess.Depth
        End With
        With dpP1
            .X = modStructures.udtAccess.Width + modStructures.udtAccess.Height * 0.33 * 2
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)
        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)

        ' Bottom edge closes the panel back to X = 0, where the pointed end's lines meet it.
        With dpP0
            .X = modStructures.udtAccess.Width + modStructures.udtAccess.Height * 0.33 * 2
            .Y = 0
        End With
        With dpP1
            .X = 0
            .Y = 0
        End With
        AddLineBP(dpP0, dpP1)

        ' center marking
        With dpP0
            .X = modStructures.udtAccess.Height * 0.33
            .Y = 0
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width + modStructures.udtAccess.Height * 0.33 * 1
            .Y = 0
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Depth / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Top"
        DrawText(dpP0, modConstants.colLayer3)

        ' Inside zipper pocket is Width - 1 by 0.75 * Height. Its zipper window is 0.5 high,
        ' between y = 0.67H - 1.5 and 0.67H - 1, from X 0.5 to Width - 1.5.
        gActiveCAD.SetLayer(-1, modConstants.colLayer5)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer5)
        ' INSIDE POCKETS (cut 1 lining)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = modStructures.udtAccess.Width - 1
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = modStructures.udtAccess.Width - 1
            .Y = 0
        End With

        DrawRectangle(modConstants.colLayer5, modLayerConstants.colLayer5, P0, P1, P2, P3)
        ' The two horizontal window sides are drawn first and the two short verticals at X 0.5 and
        ' Width - 1.5 close the box.
        With dpP0
            .X = modStructures.udtAccess.Width - 1.5
            .Y = modStructures.udtAccess.Height * 0.67 - 1
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height * 0.67 - 1
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width - 1.5
            .Y = modStructures.udtAccess.Height * 0.67 - 1.5
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height * 0.67 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0.5
            .Y = modStructures.udtAccess.Height * 0.67 - 1
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height * 0.67 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width - 1.5
            .Y = modStructures.udtAccess.Height * 0.67 - 1
        End With
        With dpP1
            .X = modStructures.udtAccess.Width - 1.5
            .Y = modStructures.udtAccess.Height * 0.67 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)

        ' FOLDLINE (cut zipper, 1-lining on fold)
        With dpP0
            ' Fold text is anchored at X = Width / 2 on the bottom edge, half a unit right of the
            ' piece's centre because the piece is Width - 1 wide.
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        DrawFoldlineText(modConstants.colLayer5, dpP0, dTemp)

        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Inside Zipper Pocket - Cut 1 on Fold"
        DrawText(dpP0, modConstants.colLayer5)

        ' DROP IN pocket (cut 1 lining)
        gActiveCAD.SetLayer(-1, modConstants.colLayer8)
        ' Drop-in pocket is Width - 1 by 0.67 * Height with no markings.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer8)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With P2
            .X = modStructures.udtAccess.Width - 1
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With P3
            .X = modStructures.udtAccess.Width - 1
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer8, modLayerConstants.colLayer8, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Inside Drop In Pocket - Cut 1"
        DrawText(dpP0, modConstants.colLayer8)


        ' Pocket is a trapezoid: the bottom runs from X 0 to 4 and the top at 0.75 * Height from
        ' -1 to 5, widening by one unit each side. Circles mark the bottom corners.
        gActiveCAD.SetLayer(-1, modConstants.colLayer6)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer6)
        ' POCKET (cut 1 lining)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = -1
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = 5
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = 4
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer6, modLayerConstants.colLayer6, P0, P1, P2, P3)
        CircleMarking(P0)
        CircleMarking(P3)
        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Pocket - Cut 1 Lining"
        DrawText(dpP0, modConstants.colLayer6)

        ' POCKET (cut 1 lining)
        gActiveCAD.SetLayer(-1, modConstants.colLayer7)
        ' Same trapezoid shape one unit wider: bottom 0 to 5, top -1 to 6.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer7)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = -1
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = 6
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = 5
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer7, modLayerConstants.colLayer7, P0, P1, P2, P3)
        CircleMarking(P0)
        CircleMarking(P3)
        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Pocket - Cut 1 Lining"
        DrawText(dpP0, modConstants.colLayer7)

        ' Inside Pocket
        gActiveCAD.SetLayer(-1, modConstants.colLayer4)
        ' Inside pocket is Width - 7 wide (7 for Width 14) and 0.75 * Height tall.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer4)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = modStructures.udtAccess.Width - 7
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = modStructures.udtAccess.Width - 7
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer4, modLayerConstants.colLayer4, P0, P1, P2, P3)
        ' Short pleat lines one unit tall go 2.5 from the left and half a unit from the right edge
        ' at Width - 7.5. Full-height pleat lines follow at X 1 and 2.
        With dpP0
            .X = 2.5
            .Y = 0
        End With
        With dpP1
            .X = 2.5
            .Y = 1
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width - 7.5
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width - 7.5
            .Y = 1
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = 1
            .Y = 0
        End With
        With dpP1
            .X = 1
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = 2
            .Y = 0
        End With
        With dpP1
            .X = 2
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = 3
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Inside Pocket - Cut 1 Lining"
        DrawText(dpP0, modConstants.colLayer4)

        ' INSIDE SIDE POCKETS (cut 2 lining)
        gActiveCAD.SetLayer(-1, modConstants.colLayer9)
        ' Inside side pocket is Depth + 2 wide and 0.75 * Height tall. At each side a pleat line
        ' half a unit in and a marking 1.5 in run 2 units up: X 0.5, 1.5, 5.5 and 6.5 for Depth 5.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer9)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = modStructures.udtAccess.Depth + 2
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = modStructures.udtAccess.Depth + 2
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer9, modLayerConstants.colLayer9, P0, P1, P2, P3)
        With dpP0
            .X = 0.5
            .Y = 0
        End With
        With dpP1
            .X = 0.5
            .Y = 2
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = 1.5
            .Y = 0
        End With
        With dpP1
            .X = 1.5
            .Y = 2
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Depth + 2 - 0.5
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Depth + 2 - 0.5
            .Y = 2
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Depth + 2 - 1.5
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Depth + 2 - 1.5
            .Y = 2
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = (modStructures.udtAccess.Depth + 2) / 2
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Side Pocket - Cut 2"
        DrawText(dpP0, modConstants.colLayer9)

        ' Credit card strip has a fixed 4 by 9 size.
        gActiveCAD.SetLayer(-1, modConstants.colLayer11)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer11)
        ' Credit card pockets
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = 9
        End With
        With P2
            .X = 4
            .Y = 9
        End With
        With P3
            .X = 4
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer11, modLayerConstants.colLayer11, P0, P1, P2, P3)
        ' foldline marking
        With dpP0
            ' Fold markings at y 7, 5.5, 3.5 and 2 split the 9-unit strip into bands of 2, 1.5, 2,
            ' 1.5 and 2 from the bottom up.
            .X = 0
            .Y = 7
        End With
        With dpP1
            .X = 4
            .Y = 7
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 5.5
        End With
        With dpP1
            .X = 4
            .Y = 5.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 3.5
        End With
        With dpP1
            .X = 4
            .Y = 3.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 2
        End With
        With dpP1
            .X = 4
            .Y = 2
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 1
            .Y = 4
        End With
        gsPieceName = "Credit Card Pockets"
        DrawAccessoryText(dpP0, modConstants.colLayer11)

        ' HANDLES
        gActiveCAD.SetLayer(-1, modConstants.colLayer10)
        ' Handle is StrapLength by twice StrapWidth, drawn with DrawRectangle here rather than
        ' edge by edge.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer10)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With P2
            .X = modStructures.udtAccess.StrapLength
            .Y = modStructures.udtAccess.StrapWidth * 2
        End With
        With P3
            .X = modStructures.udtAccess.StrapLength
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer10, modLayerConstants.colLayer10, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.StrapLength / 2
            .Y = modStructures.udtAccess.StrapWidth - 0.25
        End With
        gsPieceName = "Straps"
        DrawText(dpP0, modConstants.colLayer10)

        ' The seam pass covers layers 0 to 11, which are all the layers this routine draws on.
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colLayer0, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer1, modLayerConstants.colLayer1, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colLayer2, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer3, modLayerConstants.colLayer3, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer4, modLayerConstants.colLayer4, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer5, modLayerConstants.colLayer5, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer6, modLayerConstants.colLayer6, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer7, modLayerConstants.colLayer7, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer8, modLayerConstants.colLayer8, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer9, modLayerConstants.colLayer9, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer10, modLayerConstants.colLayer10, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer11, modLayerConstants.colLayer11, False)

        ' Separate the different pieces on screen.
        With dpP0
            ' Offsets for Width 14, Height 12 and Depth 5: sides to (18, 0), top to (0, -6.75),
            ' bottom to (0, -13.75), handle to (0, -17.5), inside pocket to (28, -7.5), side
            ' pockets to (42, -7.5), zipper pocket to (18, 12), the trapezoid pockets to (37, 0)
            ' and (46, 0), drop-in to (39, 12) and card strip to (19, -13.75). Layer 0 is not
            ' passed.
            .X = modStructures.udtAccess.Width + 4      ' Bag sides
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)
        With dpP0
            .X = 0                                      ' Bag top
            .Y = -(udtAccess.Depth * 1.35)
        End With
        SeparatePieces(modConstants.colLayer3, dpP0)
        With dpP0
            .X = 0                                      ' Bottom of bag
            .Y = -(udtAccess.Depth * 2.75)
        End With
        SeparatePieces(modConstants.colLayer1, dpP0)
        With dpP0
            .X = 0
            .Y = -(udtAccess.Depth * 3.5)
        End With
        SeparatePieces(modConstants.colLayer10, dpP0)
        With dpP0                                       ' Inside large pocket
            .X = modStructures.udtAccess.Width * 2
            .Y = -(udtAccess.Depth * 1.5)
        End With
        SeparatePieces(modConstants.colLayer4, dpP0)
        With dpP0                                       ' inside side pockets
            .X = modStructures.udtAccess.Width * 3
            .Y = -(udtAccess.Depth * 1.5)
        End With
        SeparatePieces(modConstants.colLayer9, dpP0)
        With dpP0                                       ' inside zipper pocket
            .X = modStructures.udtAccess.Width + 4
            .Y = modStructures.udtAccess.Height
        End With
        SeparatePieces(modConstants.colLayer5, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 2.5 + 2
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer6, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 3 + 4
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer7, dpP0)
        With dpP0                                       ' drop in pocket
            .X = modStructures.udtAccess.Width * 2.5 + 4
            .Y = modStructures.udtAccess.Height
        End With
        SeparatePieces(modConstants.colLayer8, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width + 5       ' credit card pockets
            .Y = -(udtAccess.Depth * 2.75)
        End With
        SeparatePieces(modConstants.colLayer11, dpP0)
    End Sub
    ''' <summary>
    ''' Draws half-width pieces, Width / 2 across, that meet a centre fold line at X = Width / 2.
    ''' The back piece's lower-left leg is measured segment by segment into LegLength1 to
    ''' LegLength3, and their sum later sets the side gusset's height, so the gusset must be drawn
    ''' after the back.
    ''' </summary>
    Friend Sub FossilBag()
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer0)        ' Front and back pieces (TOP of both)

        ' Top edge of the back spans only half the Width, up to the fold line.
        With P0
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P1
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(P0, P1)

        ' Upper leg runs straight down the left side from Height to 0.75 * Height; for Height 12
        ' that is (0,12) to (0,9).
        With P0 ' left top leg line
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height - modStructures.udtAccess.Height / 4
        End With
        AddLineBP(P0, P1)
        ' Each length is read right after its segment is drawn, while P0 and P1 still hold that
        ' segment's ends; the next With block overwrites them.
        LegLength1 = LINELENGTH(P0, P1)

        With P0 ' left small leg line
            .X = 0
            .Y = modStructures.udtAccess.Height - modStructures.udtAccess.Height / 4
        End With
        With P1
            .X = -1
            .Y = 2
        End With
        AddLineBP(P0, P1)
        ' The short leg runs from the foot of the upper leg to the fixed point (-1, 2), so its
        ' slope depends on Height.
        LegLength2 = LINELENGTH(P0, P1)

        ' The arc's three points are fixed, independent of the measurements.
        With P0 ' arc starting point for lower left leg
            .X = 1
            .Y = 0
        End With
        With P1    ' arc endpoint for lower left leg
            .X = 0.75
            .Y = 0
        End With
        With P2     ' arc center for lower left bag leg
            .X = -1
            .Y = 2
        End With
        AddArcBP(P0, P1, P2)
        ' LENGTHOFARC receives the same three points as AddArcBP just above, so the measured
        ' length belongs to the drawn arc.
        LegLength3 = LENGTHOFARC(P0, P1, P2)

        ' Fold line at X = Width / 2 spans the full height, and the bottom edge starts at X = 1,
        ' the first arc point, to close the outline.
        With P0 ' main center fold line
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        With P1
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height
        End With
        AddLineBP(P0, P1)
        With P0 ' bottom short fold line
            .X = 1
            .Y = 0
        End With
        With P1
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        AddLineBP(P0, P1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Back"
        DrawText(dpP0, modConstants.colLayer0)

        gActiveCAD.SetLayer(-1, modConstants.colLayer1)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer1)        ' Upper front pocket
        ' Upper front is Width / 2 by a fixed 1.5.
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = 1.5
        End With
        With P2
            .X = modStructures.udtAccess.Width / 2
            .Y = 1.5
        End With
        With P3
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer1, modLayerConstants.colLayer1, P0, P1, P2, P3)
        With dpP0
            .X = 0.5
            .Y = 1
        End With
        gsPieceName = "Upper Front"
        DrawText(dpP0, modConstants.colLayer1)

        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer2)        ' Zipper
        ' Zipper piece has a fixed 0.5 square size, labelled at (0.125, 0.25).
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = 0.5
        End With
        With P2
            .X = 0.5
            .Y = 0.5
        End With
        With P3
            .X = 0.5
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer2, modLayerConstants.colLayer2, P0, P1, P2, P3)
        With dpP0
            .X = 0.125
            .Y = 0.25
        End With
        gsPieceName = "Zipper"
        DrawText(dpP0, modConstants.colLayer2)

        gActiveCAD.SetLayer(-1, modConstants.colLayer3)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer3)        ' Zipper pocket
        ' P1 is both an input and the output of Locate, so P2.Y takes whatever Locate leaves in
        ' P1.Y, while P3 keeps the leg point's height of 0.75 * Height.
        With P0     ' left leg point
            .X = 0
            .Y = modStructures.udtAccess.Height - modStructures.udtAccess.Height / 4
        End With
        With P1    ' leg top point
            .X = -1
            .Y = 2
        End With
        Locate(P0, P1, 1.5, P1)
        With P3    ' top right corner
            .X = modStructures.udtAccess.Width / 2
            .Y = P0.Y
        End With
        With P2    ' bottom right corner
            .X = modStructures.udtAccess.Width / 2
            .Y = P1.Y
        End With
        DrawRectangle(modConstants.colLayer3, modLayerConstants.colLayer3, P0, P1, P2, P3)
        With dpP0
            .X = 0.5
            .Y = modStructures.udtAccess.Height - modStructures.udtAccess.Height / 4 - 0.5
        End With
        gsPieceName = "Middle Front"
        DrawText(dpP0, modConstants.colLayer3)

        gActiveCAD.SetLayer(-1, modConstants.colLayer4)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer4)        ' Middle pocket
        ' Lower front reuses the back's lower-left outline from the point Locate returns: a top
        ' edge across to Width / 2, the slanted leg to (-1, 2), the right edge down the fold line,
        ' the same fixed arc and the bottom edge from X = 1.
        With P0     ' left leg point
            .X = 0
            .Y = modStructures.udtAccess.Height - modStructures.udtAccess.Height / 4
        End With
        With P1    ' leg top point
            .X = -1
            .Y = 2
        End With
        ' Locate again writes into P1, and P3 is then set to P1's height so the top edge is
        ' horizontal.
        Locate(P0, P1, 1.5, P1)
        With P3
            .X = modStructures.udtAccess.Width / 2
            .Y = P1.Y
        End With
        ' The top edge is drawn before P0 is reset to (-1, 2), because the leg line needs P1
        ' unchanged.
        AddLineBP(P1, P3)
        With P0
            .X = -1
            .Y = 2
        End With
        AddLineBP(P0, P1)
        With P0
            .X = modStructures.udtAccess.Width / 2
            .Y = P1.Y
        End With
        With P1
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        AddLineBP(P0, P1)
        ' Same arc points as the back piece, so the two lower outlines match.
        With P0
            .X = 1
            .Y = 0
        End With
        With P1
            .X = 0.75
            .Y = 0
        End With
        With P2
            .X = -1
            .Y = 2
        End With
        AddArcBP(P0, P1, P2)
        With P0
            .X = 1
            .Y = 0
        End With
        With P1
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        AddLineBP(P0, P1)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Lower Front"
        DrawText(dpP0, modConstants.colLayer4)

        gActiveCAD.SetLayer(-1, modConstants.colLayer5)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer5)        ' bottom pocket
        ' Bag bottom spans X 1 to Width / 2 and y 0 to Depth, starting at X = 1 like the back's
        ' bottom edge. Corners are passed bottom-left, bottom-right, top-right, top-left.
        With P0
            .X = 1
            .Y = 0
        End With
        With P1
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        With P3
            .X = 1
            .Y = modStructures.udtAccess.Depth
        End With
        With P2
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Depth
        End With
        DrawRectangle(modConstants.colLayer5, modLayerConstants.colLayer5, P0, P1, P2, P3)
        With dpP0
            .X = 1.5
            .Y = 1
        End With
        gsPieceName = "Bag Bottom"
        DrawText(dpP0, modConstants.colLayer5)

        gActiveCAD.SetLayer(-1, modConstants.colLayer8)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer8)        'side gusset
        ' Gusset height is the summed leg length. Its base is Depth wide and its top only 1 wide,
        ' centred: X 1.5 to 2.5 for Depth 4.
        LegLength = LegLength1 + LegLength2 + LegLength3
        ' Edges are drawn top, left, right, then bottom, from the four points set here.
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = modStructures.udtAccess.Depth
            .Y = 0
        End With
        With P2
            .X = modStructures.udtAccess.Depth / 2 + 0.5
            .Y = LegLength
        End With
        With P3
            .X = modStructures.udtAccess.Depth / 2 - 0.5
            .Y = LegLength
        End With
        AddLineBP(P3, P2)
        AddLineBP(P0, P3)
        AddLineBP(P1, P2)
        AddLineBP(P0, P1)
        With dpP0
            .X = 0.5
            .Y = 1
        End With
        gsPieceName = "Side Gusset"
        DrawText(dpP0, modConstants.colLayer8)

        gActiveCAD.SetLayer(-1, modConstants.colLayer7)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer7)        ' Strap tab
        ' Strap tab is Depth long and a fixed 2 high, with corners listed going around from the
        ' origin.
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = modStructures.udtAccess.Depth
            .Y = 0
        End With
        With P2
            .X = modStructures.udtAccess.Depth
            .Y = 2
        End With
        With P3
            .X = 0
            .Y = 2
        End With
        DrawRectangle(modConstants.colLayer7, modLayerConstants.colLayer7, P0, P1, P2, P3)
        With dpP0
            .X = 0.5
            .Y = 1.5
        End With
        gsPieceName = "Strap Tab"
        DrawText(dpP0, modConstants.colLayer7)

        ' DartedPocket takes no arguments and runs between the strap tab and the zipper pockets.
        DartedPocket()

        ' Layer 147 is a literal, not a named constant, and the same literal appears in
        ' DrawRectangle, DrawText, AddSeams and SeparatePieces for this piece. The piece is Width
        ' - 1 by Height - 3.
        gActiveCAD.SetLayer(-1, 147)
        gActiveCAD.SetColor(-1, modLayerConstants.colLPocket)       ' zipper pockets
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height - 3
        End With
        With P2
            .X = modStructures.udtAccess.Width - 1
            .Y = modStructures.udtAccess.Height - 3
        End With
        With P3
            .X = modStructures.udtAccess.Width - 1
            .Y = 0
        End With
        DrawRectangle(147, modLayerConstants.colLPocket, P0, P1, P2, P3)
        With dpP0
            .X = 3
            .Y = 3
        End With
        gsPieceName = "Zipper Pockets"
        DrawText(dpP0, 147)

        ' Drop-in pocket is Width by Height - 2, with 2-unit pleat lines one unit in from each
        ' side.
        gActiveCAD.SetLayer(-1, modConstants.colLayer9)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer9)        ' drop in pocket
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height - 2
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height - 2
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer9, modLayerConstants.colLayer9, P0, P1, P2, P3)
        With dpP0
            .X = 1
            .Y = 0
        End With
        With dpP1
            .X = 1
            .Y = 2
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width - 1
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width - 1
            .Y = 2
        End With
        DrawPleatCenter(dpP0, dpP1)
        ' A full-height centre marking at Width / 2 splits the pocket in two.
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        With dpP1
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height - 2
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 3
            .Y = 3
        End With
        gsPieceName = "Drop In Pocket"
        DrawText(dpP0, modConstants.colLayer9)

        ' Lining upper section is Width / 2 by a fixed 0.5.
        gActiveCAD.SetLayer(-1, modConstants.colLayer10)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer10)        ' lining top
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = 0.5
        End With
        With P2
            .X = modStructures.udtAccess.Width / 2
            .Y = 0.5
        End With
        With P3
            .X = modStructures.udtAccess.Width / 2
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer10, modLayerConstants.colLayer10, P0, P1, P2, P3)
        With dpP0
            .X = 1
            .Y = 0.25
        End With
        gsPieceName = "Lining Upper Section"
        DrawText(dpP0, modConstants.colLayer10)

        ' The seam pass covers layers 0 to 11 and then the literal layers 150 and 147, the last
        ' with the same colLPocket colour used to draw the zipper pockets.
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colLayer0, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer1, modLayerConstants.colLayer1, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colLayer2, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer3, modLayerConstants.colLayer3, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer4, modLayerConstants.colLayer4, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer5, modLayerConstants.colLayer5, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer6, modLayerConstants.colLayer6, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer7, modLayerConstants.colLayer7, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer8, modLayerConstants.colLayer8, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer9, modLayerConstants.colLayer9, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer10, modLayerConstants.colLayer10, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer11, modLayerConstants.colLayer11, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(150, modLayerConstants.colPocket1, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(147, modLayerConstants.colLPocket, False)

        ' Separate the different pieces on screen.
        With dpP0
            ' Offsets for Width 14, Height 12 and StrapWidth 1.5: upper front to (0, 14), zipper
            ' to (10, 17), middle front to (10, 5), lower front to (10, 0), bottom to (10, 6),
            ' layer 6 to (0, -4.5) and strap tab to (0, -5.5).
            .X = 0
            .Y = modStructures.udtAccess.Height + 2
        End With
        SeparatePieces(modConstants.colLayer1, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 + 3
            .Y = modStructures.udtAccess.Height + 5
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 + 3
            .Y = 5
        End With
        SeparatePieces(modConstants.colLayer3, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 + 3
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer4, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 2 + 3
            .Y = 6
        End With
        SeparatePieces(modConstants.colLayer5, dpP0)
        With dpP0
            .X = 0
            .Y = -(modStructures.udtAccess.StrapWidth + 3)

        End With
        SeparatePieces(modConstants.colLayer6, dpP0)
        With dpP0
            .X = 0
            .Y = -(modStructures.udtAccess.StrapWidth + 4)
        End With
        SeparatePieces(modConstants.colLayer7, dpP0)
        With dpP0                                                           'side gusset
            ' Width / 1 is just Width, so Width 14 gives the gusset X = 19 and the next three
            ' layers X = 26, at y 0, Height and 2 * Height.
            .X = modStructures.udtAccess.Width / 1 + 5
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer8, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 1 + 12                     'zip top Pocket flat pattern
            .Y = 0
        End With
        SeparatePieces(150, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 1 + 12                     'zipper pockets
            .Y = modStructures.udtAccess.Height
        End With
        SeparatePieces(147, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width / 1 + 12                     'drop in Pocket flat pattern
            .Y = modStructures.udtAccess.Height * 2
        End With
        SeparatePieces(modConstants.colLayer9, dpP0)
        With dpP0
            .X = 0
            .Y = modStructures.udtAccess.Height + 6                         'lining top
        End With
        SeparatePieces(modConstants.colLayer10, dpP0)
    End Sub

    Friend Sub PurseOrganizer()

        ' BAG SIDES
        gActiveCAD.SetLayer(-1, modConstants.colLayer0)
        ' Side panel is Width by Height, with circles on the bottom corners and rectangles on the
        ' top.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer0)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Height
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer0, modLayerConstants.colLayer0, P0, P1, P2, P3)
        CircleMarking(P0)
        RectangleMarking(P1)
        CircleMarking(P3)
        RectangleMarking(P2)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Sides"
        DrawText(dpP0, modConstants.colLayer0)

        ' BAG BOTTOM
        gActiveCAD.SetLayer(-1, modConstants.colLayer1)
        ' Bottom is Width by Depth with circles on all four corners.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer1)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Depth
        End With
        With P2
            .X = modStructures.udtAccess.Width
            .Y = modStructures.udtAccess.Depth
        End With
        With P3
            .X = modStructures.udtAccess.Width
            .Y = 0
        End With
        CircleMarking(P0)
        CircleMarking(P1)
        CircleMarking(P2)
        CircleMarking(P3)
        DrawRectangle(modConstants.colLayer1, modLayerConstants.colLayer1, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 2
            .Y = modStructures.udtAccess.Depth / 2
        End With
        gsPieceName = "Bag Bottom"
        DrawText(dpP0, modConstants.colLayer1)

        ' BAG SIDES
        gActiveCAD.SetLayer(-1, modConstants.colLayer2)
        ' End panel is Depth wide and the full Height tall, with the same corner markers as the
        ' Width-wide panel.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer2)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P2
            .X = modStructures.udtAccess.Depth
            .Y = modStructures.udtAccess.Height
        End With
        With P3
            .X = modStructures.udtAccess.Depth
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer2, modLayerConstants.colLayer2, P0, P1, P2, P3)
        CircleMarking(P0)
        RectangleMarking(P1)
        RectangleMarking(P2)
        CircleMarking(P3)
        With dpP0
            .X = modStructures.udtAccess.Depth / 3
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Bag Sides"
        DrawText(dpP0, modConstants.colLayer2)

        ' ZIPPER POCKET
        gActiveCAD.SetLayer(-1, modConstants.colLayer5)
        ' Zipper pocket is Width - 1 by 0.85 * Height. Its window is 0.5 high, between y = 0.85H -
        ' 1.5 and 0.85H - 1, inset from X 0.5 to Width - 1.5.
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer5)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.85
        End With
        With P2
            .X = modStructures.udtAccess.Width - 1
            .Y = modStructures.udtAccess.Height * 0.85
        End With
        With P3
            .X = modStructures.udtAccess.Width - 1
            .Y = 0
        End With

        DrawRectangle(modConstants.colLayer5, modLayerConstants.colLayer5, P0, P1, P2, P3)
        ' The two horizontal sides are drawn first and the two short verticals close the window.
        With dpP0
            .X = modStructures.udtAccess.Width - 1.5
            .Y = modStructures.udtAccess.Height * 0.85 - 1
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height * 0.85 - 1
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width - 1.5
            .Y = modStructures.udtAccess.Height * 0.85 - 1.5
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height * 0.85 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0.5
            .Y = modStructures.udtAccess.Height * 0.85 - 1
        End With
        With dpP1
            .X = 0.5
            .Y = modStructures.udtAccess.Height * 0.85 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width - 1.5
            .Y = modStructures.udtAccess.Height * 0.85 - 1
        End With
        With dpP1
            .X = modStructures.udtAccess.Width - 1.5
            .Y = modStructures.udtAccess.Height * 0.85 - 1.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = modStructures.udtAccess.Width / 3
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Zipper Pocket"
        DrawText(dpP0, modConstants.colLayer5)

        ' Drop-in pocket is Width - 1 by 0.67 * Height with no markings.
        gActiveCAD.SetLayer(-1, modConstants.colLayer8)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer8)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With P2
            .X = modStructures.udtAccess.Width - 1
            .Y = modStructures.udtAccess.Height * 0.67
        End With
        With P3
            .X = modStructures.udtAccess.Width - 1
            .Y = 0
        End With

        DrawRectangle(modConstants.colLayer8, modLayerConstants.colLayer8, P0, P1, P2, P3)
        With dpP0
            .X = modStructures.udtAccess.Width / 3
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Drop In Pocket"
        DrawText(dpP0, modConstants.colLayer8)

        ' Phone pocket is a trapezoid: bottom X 0 to 4 and top at 0.75 * Height from -1 to 5, with
        ' circles on the bottom corners.
        gActiveCAD.SetLayer(-1, modConstants.colLayer6)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer6)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = -1
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = 5
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = 4
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer6, modLayerConstants.colLayer6, P0, P1, P2, P3)
        CircleMarking(P0)
        CircleMarking(P3)
        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Phone Pocket"
        DrawText(dpP0, modConstants.colLayer6)

        ' Sunglasses pocket uses the same shape one unit wider: bottom 0 to 5, top -1 to 6.
        gActiveCAD.SetLayer(-1, modConstants.colLayer7)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer7)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = -1
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = 6
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = 5
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer7, modLayerConstants.colLayer7, P0, P1, P2, P3)
        CircleMarking(P0)
        CircleMarking(P3)
        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 2
        End With
        gsPieceName = "Sunglasses Pocket"
        DrawText(dpP0, modConstants.colLayer7)

        ' Pen pocket has a fixed width of 4 and is 0.75 * Height tall.
        gActiveCAD.SetLayer(-1, modConstants.colLayer4)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer4)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P2
            .X = 4
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        With P3
            .X = 4
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer4, modLayerConstants.colLayer4, P0, P1, P2, P3)
        ' Short pleat lines one unit tall go half a unit in from each side, at 3.5 and 0.5.
        With dpP0
            .X = 3.5
            .Y = 0
        End With
        With dpP1
            .X = 3.5
            .Y = 1
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = 0.5
            .Y = 0
        End With
        With dpP1
            .X = 0.5
            .Y = 1
        End With
        DrawPleatCenter(dpP0, dpP1)
        ' Full-height pleat lines at 1.25 and 2.75 divide the 4-wide pocket into slots.
        With dpP0
            .X = 1.25
            .Y = 0
        End With
        With dpP1
            .X = 1.25
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = 2.75
            .Y = 0
        End With
        With dpP1
            .X = 2.75
            .Y = modStructures.udtAccess.Height * 0.75
        End With
        DrawPleatCenter(dpP0, dpP1)
        With dpP0
            .X = 1
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Pen Pocket"
        DrawText(dpP0, modConstants.colLayer4)

        ' Side pocket is Depth + 2 wide and the full Height tall. Its fold marking is one unit
        ' below the top, and circles sit on the bottom edge one unit either side of centre (2.5
        ' and 4.5 for Depth 5).
        gActiveCAD.SetLayer(-1, modConstants.colLayer9)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer9)
        With dpP0
            .X = modStructures.udtAccess.Depth + 2
            .Y = modStructures.udtAccess.Height - 1
        End With
        With dpP1
            .X = 0
            .Y = modStructures.udtAccess.Height - 1
        End With
        DrawMarkings(dpP0, dpP1)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = modStructures.udtAccess.Height
        End With
        With P2
            .X = modStructures.udtAccess.Depth + 2
            .Y = modStructures.udtAccess.Height
        End With
        With P3
            .X = modStructures.udtAccess.Depth + 2
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer9, modLayerConstants.colLayer9, P0, P1, P2, P3)
        ' Label X is Depth / 3, measured from Depth rather than the Depth + 2 width.
        With dpP0
            .X = (modStructures.udtAccess.Depth + 2) / 2 - 1
            .Y = 0
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = (modStructures.udtAccess.Depth + 2) / 2 + 1
            .Y = 0
        End With
        CircleMarking(dpP0)
        With dpP0
            .X = modStructures.udtAccess.Depth / 3
            .Y = modStructures.udtAccess.Height / 3
        End With
        gsPieceName = "Side Pocket"
        DrawText(dpP0, modConstants.colLayer9)

        ' Credit card strip is a fixed 4 by 9, with the same four fold markings as in
        ' HoldEverythingBag.
        gActiveCAD.SetLayer(-1, modConstants.colLayer11)
        gActiveCAD.SetColor(-1, modLayerConstants.colLayer11)
        With P0
            .X = 0
            .Y = 0
        End With
        With P1
            .X = 0
            .Y = 9
        End With
        With P2
            .X = 4
            .Y = 9
        End With
        With P3
            .X = 4
            .Y = 0
        End With
        DrawRectangle(modConstants.colLayer11, modLayerConstants.colLayer11, P0, P1, P2, P3)
        ' foldline marking
        With dpP0
            .X = 0
            .Y = 7
        End With
        With dpP1
            .X = 4
            .Y = 7
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 5.5
        End With
        With dpP1
            .X = 4
            .Y = 5.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 3.5
        End With
        With dpP1
            .X = 4
            .Y = 3.5
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 0
            .Y = 2
        End With
        With dpP1
            .X = 4
            .Y = 2
        End With
        DrawMarkings(dpP0, dpP1)
        With dpP0
            .X = 1
            .Y = 4
        End With
        gsPieceName = "Credit Card Pockets"
        DrawAccessoryText(dpP0, modConstants.colLayer11)

        ' The seam pass covers layers 0, 1, 2, 4 to 9 and 11, exactly the layers this routine
        ' draws on; layers 3 and 10 are not used here.
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer0, modLayerConstants.colLayer0, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer1, modLayerConstants.colLayer1, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer2, modLayerConstants.colLayer2, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer4, modLayerConstants.colLayer4, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer5, modLayerConstants.colLayer5, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer6, modLayerConstants.colLayer6, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer7, modLayerConstants.colLayer7, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer8, modLayerConstants.colLayer8, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer9, modLayerConstants.colLayer9, False)
        If modStructures.udtSetting.SeamAll > 0 Then AddSeams(modConstants.colLayer11, modLayerConstants.colLayer11, False)

        ' Separate the different pieces on screen.
        With dpP0
            ' End panel offset is (Width + 4, 0); the bottom goes to (0, -2.75 * Depth), the pen
            ' and side pockets to Y = -(3 * Depth + 5), and the zipper, phone, sunglasses and
            ' drop-in pockets to the right of the main panel. Layer 0 is not passed.
            .X = modStructures.udtAccess.Width + 4
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer2, dpP0)
        With dpP0
            .X = 0
            .Y = -(udtAccess.Depth * 1.35)
        End With
        With dpP0                                       'bottom panel
            .X = 0
            .Y = -(udtAccess.Depth * 2.75)
        End With
        SeparatePieces(modConstants.colLayer1, dpP0)
        With dpP0
            .X = 0
            .Y = -(udtAccess.Depth * 3.5)
        End With
        With dpP0
            .X = modStructures.udtAccess.Width * 2 + 3
            .Y = -(udtAccess.Depth * 3 + 5)
        End With
        SeparatePieces(modConstants.colLayer4, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 3 + 4
            .Y = -(udtAccess.Depth * 3 + 5)
        End With
        SeparatePieces(modConstants.colLayer9, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width + 4
            .Y = modStructures.udtAccess.Height + 4
        End With
        SeparatePieces(modConstants.colLayer5, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 2.5 + 2
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer6, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 3 + 6
            .Y = 0
        End With
        SeparatePieces(modConstants.colLayer7, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width * 2.5 + 4
            .Y = modStructures.udtAccess.Height + 3
        End With
        SeparatePieces(modConstants.colLayer8, dpP0)
        With dpP0
            .X = modStructures.udtAccess.Width + 4       ' credit card pockets
            .Y = -(udtAccess.Depth * 3 + 5)
        End With
        SeparatePieces(modConstants.colLayer11, dpP0)

    End Sub

End Module
