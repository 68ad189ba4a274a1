' Draws collar, binding and gather band pattern pieces into the active CAD drawing. Each routine
' first sets a layer (116, 117, 129 or 139) and a colour on gActiveCAD. It then builds the outline
' from the neck measurements gdBNeckLength and gdFNeckLength and the udtSetting values with
' AddLineBP and AddArcBP. Markings, grainlines, the piece name and seams follow, with seams added
' only when SeamAll is positive, and several routines then rotate or move the layer's pieces. All
' routines reuse module-level points such as dpP0, dpP1, P0, P1 and CfNeckPt, so each drawing call
' takes whatever those points hold at that moment and the order of assignments matters.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Math
Partial Module modCollars

    '------------------------------------------------------------------------------------
    'CL - 2000
    '------------------------------------------------------------------------------------

    'Piece View:CL - Marking.
    'Piece Layer:116.

    '------------------------------------------------------------------------------------
    '1.All Path elements are drawn in the Object layer and do not change.
    '2.The Marking elements drawn in the Marking Layer can change however.
    '3.The Pattern Text is also drawn in the Text Layer.

    '------------------------------------------------------------------------------------
    Friend Sub CrossOverCollar()

        '------------------------------------------------------------------------------------
        'CL - 2001
        '------------------------------------------------------------------------------------

        'Piece ViewCL - 01 Fabric

        'Pattern:Cross - Over Collar.

        'Piece Layer:116.

        gActiveCAD.SetLayer(-1, 116)

        ' Layer and colour are set before any entity is added, so the whole outline below lands on
        ' layer 116 in the upper collar colour.
        gActiveCAD.SetColor(-1, colUCollar)

        ' FirstDot is the full combined neck length; with gdBNeckLength 3 and gdFNeckLength 4 it
        ' is 7, so the top edge runs from (0,0) to (7,0).
        Dim FirstDot As Double = gdBNeckLength + gdFNeckLength

        DrawCollarCB(udtSetting.CollarWidth)

        dpP0.X = 0.0#

        dpP0.Y = 0.0#

        dpP1.X = FirstDot

        dpP1.Y = 0.0#

        AddLineBP(dpP0, dpP1)

        'Back Line

        dpP0.X = FirstDot

        dpP0.Y = 0.0#

        ' The end edge slants 0.5 inward toward the bottom: with FirstDot 7 and CollarWidth 2 it
        ' runs from (7,0) to (6.5,2), and the bottom edge stops at that same x.
        dpP1.X = FirstDot - 0.5#

        dpP1.Y = udtSetting.CollarWidth

        AddLineBP(dpP0, dpP1)
        ' The diamond goes on dpP0, which still holds the top end (FirstDot, 0) of the slanted
        ' edge.
        DrawDiamondMarking(dpP0)

        'front line

        dpP1.X = FirstDot - 0.5#

        dpP1.Y = udtSetting.CollarWidth

        dpP0.X = 0.0#

        dpP0.Y = udtSetting.CollarWidth

        AddLineBP(dpP0, dpP1)

        ' The rectangle notch sits 0.5 past the back neck length on the top edge, e.g. at x = 3.5
        ' when gdBNeckLength is 3.
        dpP0.X = gdBNeckLength + 0.5#

        dpP0.Y = 0.0#

        FilledRectangleMarking(dpP0)

        dpP0.X = 2.0#

        dpP0.Y = udtSetting.CollarWidth / 2

        gsPieceName = udtStyleText.CollarStyle & " Collar"

        DrawText(dpP0, 116)


        ' A SeamAll of zero or less adds no seams at all.
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)
    End Sub
    Friend Sub ScrunchCollar()

        '------------------------------------------------------------------------------------
        'Piece ViewN - 01 Fabric
        'Pattern:ScrunchCollar
        'Piece Layer:116.
        '------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 116)

        gActiveCAD.SetColor(-1, colUCollar)


        ' Both neck points are module-level and are overwritten here, starting with the whole neck
        ' length laid along y = 0.
        CfNeckPt.X = (gdBNeckLength + gdFNeckLength)

        CfNeckPt.Y = 0.0#
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0.0#
        DrawCollarCB(udtSetting.CollarWidth)
        '----------------------------------------------------------------------------------------------
        dpP0.X = 0.0#
        dpP0.Y = 0.0#

        AddLineBP(dpP0, ShldNeckPt)

        ' LinePt writes its result back into CfNeckPt, using the negated dAngle and the length
        ' gdFNeckLength - 0.125 (3.875 when gdFNeckLength is 4), so every later use of CfNeckPt
        ' sees the moved point.
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1.0#)

        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 0.125, -dAngle, CfNeckPt)

        ' The arc's second point lies 0.25 to the right of the shoulder point on the same
        ' horizontal line.
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y

        AddArcBP(ShldNeckPt, dpP1, CfNeckPt)


        ' The aim point lies half of CollarSpread past the front neck point at full collar width;
        ' e.g. CollarSpread 2 puts it 1 right of CfNeckPt. Locate then takes that aim point and
        ' the length CollarPoint + 1.5 to produce CfStylePt.
        P1.X = CfNeckPt.X + (udtSetting.CollarSpread / 2)
        P1.Y = udtSetting.CollarWidth


        Locate(CfNeckPt, P1, udtSetting.CollarPoint + 1.5, CfStylePt)

        AddLineBP(CfNeckPt, CfStylePt)

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth

        ' The outer edge runs straight from the x = 0 end at full width to CfStylePt, meeting the
        ' style line drawn just before.
        AddLineBP(dpP0, CfStylePt)

        FilledCircleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True) 'True all sides get seam

        ' The name is placed 1 in from x = 0 and 0.5 below the outer edge.
        dpP0.X = 1.0#
        dpP0.Y = udtSetting.CollarWidth - 0.5#
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub
    Friend Sub VeeRibbingCollar()

        '------------------------------------------------------------------------------------
        'Piece ViewE - 3 Lining
        'Pattern:VeeRibbingCollar
        'Piece Layer:116
        '------------------------------------------------------------------------------------

        gActiveCAD.SetLayer(-1, 116)

        gActiveCAD.SetColor(-1, colUCollar)

        Dim Sholder As Double
        ' Spaghetti Strap also counts both armhole top lengths; e.g. neck lengths 3 and 4 give (3
        ' + 4) * 0.8 = 5.6 by default, while adding armhole tops 2 and 2 gives 11 * 0.8 = 8.8.
        Select Case udtStyle.StyleName  '#2362
            Case Is = "Spaghetti Strap"
                Sholder = ((gdFNeckLength + gdBNeckLength + gdFArmTop + gdBArmTop) * 0.8)
            Case Else
                Sholder = ((gdBNeckLength + gdFNeckLength) * 0.8)
        End Select
        ' The piece is double width: P0 and P1 are the back neck points on the bottom and top
        ' edges, 2 * CollarWidth apart, and P2 is the tip at mid-height where both arcs meet.
        P0.X = gdBNeckLength
        P0.Y = 0.0#
        P1.X = gdBNeckLength
        P1.Y = udtSetting.CollarWidth * 2.0
        P2.X = Sholder
        P2.Y = udtSetting.CollarWidth


        ' The x = 0 ends are pushed out by SeamAll above and below just before DrawCollarCB is
        ' called with the doubled width.
        dpP0.X = 0.0#
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0.0#
        dpP1.Y = udtSetting.CollarWidth * 2.0# + udtSetting.SeamAll
        DrawCollarCB(udtSetting.CollarWidth * 2.0#)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        AddLineBP(dpP0, P0)
        ' The handle is fetched directly after AddLineBP so it belongs to that neck line, which is
        ' then flagged with SetDoNotCopyXData.
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y

        ' Each arc starts at a back neck point, takes a point 0.25 further right on the same
        ' horizontal as its second point, and ends at P2, so the two edges close into a point.
        AddArcBP(P0, dpP1, P2)

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth * 2
        AddLineBP(dpP0, P1)


        dpP1.X = P1.X + 0.25#
        dpP1.Y = P1.Y

        AddArcBP(P1, dpP1, P2)

        ' The marking line runs along the middle of the doubled piece, from x = 0 to the tip at x
        ' = Sholder.
        dpP1.X = Sholder
        dpP1.Y = udtSetting.CollarWidth

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth

        DrawMarkings(dpP0, dpP1)

        dpP0.X = 3.0#
        dpP0.Y = udtSetting.CollarWidth + 0.25
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)
    End Sub
    Friend Sub OffShoulderCollar()

        '------------------------------------------------------------------------------------
        'Piece ViewCL - 01 Fabric
        '------------------------------------------------------------------------------------
        '1.All Path elements are drawn in the Object layer and do not change.
        '2.The Marking elements drawn in the Marking Layer can change however.
        '3.The Pattern Text is also drawn in the Text Layer.
        '------------------------------------------------------------------------------------

        'Piece Layer:116.

        gActiveCAD.SetLayer(-1, 116)

        gActiveCAD.SetColor(-1, colUCollar)


        ' FirstDot doubles the sum of both neck lengths and both armhole top lengths; e.g. 3 + 4 +
        ' 2 + 2 = 11 gives 22, so the band is a rectangle 22 long and 2 * CollarWidth high.
        Dim FirstDot As Double = (gdFNeckLength + gdBNeckLength + (gdFArmTop + gdBArmTop)) * 2.0#

        Dim backnotch As Double = udtSetting.CollarWidth * 2.0#

        ' The centre line reaches SeamAll beyond both long edges.
        dpP0.X = 0.0#
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0.0#
        dpP1.Y = backnotch + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0) 'We need this only so we can remove it later when the pieces are separated.
        dpP0.X = 0.0#
        dpP0.Y = backnotch
        dpP1.X = FirstDot
        dpP1.Y = backnotch

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = FirstDot
        dpP1.Y = 0.0#

        AddLineBP(dpP0, dpP1)

        dpP0.X = FirstDot
        dpP0.Y = 0.0#
        dpP1.X = FirstDot
        dpP1.Y = backnotch

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = backnotch / 2.0#
        dpP1.X = FirstDot
        dpP1.Y = backnotch / 2.0#


        DrawMarkings(dpP0, dpP1)


        ' Rectangle notches go on both long edges at gdBNeckLength from each end, e.g. at x = 3
        ' and x = 19 when FirstDot is 22, with diamonds at the middle, x = 11.
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.0#

        FilledRectangleMarking(dpP0)

        dpP0.Y = backnotch
        FilledRectangleMarking(dpP0)

        dpP0.X = FirstDot - gdBNeckLength
        dpP0.Y = 0.0#

        FilledRectangleMarking(dpP0)

        dpP0.Y = backnotch
        FilledRectangleMarking(dpP0)

        dpP0.X = FirstDot / 2.0F
        dpP0.Y = 0.0#
        DrawDiamondMarking(dpP0)

        dpP0.Y = backnotch
        DrawDiamondMarking(dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, True)

        dpP0.X = gdBNeckLength + 1.0#
        dpP0.Y = udtSetting.CollarWidth - 0.5#
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)
    End Sub
    Friend Sub CowlCollar()

        '------------------------------------------------------------------------------------
        'CL - 2001
        '------------------------------------------------------------------------------------

        'Piece ViewCL - 01 Fabric

        'Pattern:DrapeyCowlCollar.

        'Piece Layer:116.

        gActiveCAD.SetLayer(-1, 116)

        gActiveCAD.SetColor(-1, colUCollar)

        ' FirstDot is twice the combined neck length, e.g. (3 + 4) * 2 = 14, giving a band 14 long
        ' and 2 * CollarWidth high.
        Dim FirstDot As Double = (gdBNeckLength * 2.0#) + (gdFNeckLength * 2.0#)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        ' The lower arc takes as its middle point (FirstDot / 2, -1), 1 below the edge line; the
        ' upper arc bows 1 above the top edge in the same way.
        dpP1.X = (FirstDot / 2.0#)
        dpP1.Y = -1.0#
        dpP2.X = (FirstDot)
        dpP2.Y = 0.0#
        AddArcBP(dpP0, dpP1, dpP2)
        ' The lower arc's handle is taken right after it is added and flagged with
        ' SetDoNotCopyXData.
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = (udtSetting.CollarWidth * 2.0#)
        AddLineBP(dpP0, dpP1)

        dpP0.X = (FirstDot)
        dpP0.Y = 0.0#
        dpP1.X = (FirstDot)
        dpP1.Y = (udtSetting.CollarWidth * 2.0#)
        AddLineBP(dpP0, dpP1)

        dpP2.X = (FirstDot)
        dpP2.Y = (udtSetting.CollarWidth * 2.0#)
        dpP1.X = (FirstDot / 2.0#)
        dpP1.Y = (udtSetting.CollarWidth * 2.0#) + 1.0#
        dpP0.X = 0.0#
        dpP0.Y = (udtSetting.CollarWidth * 2.0#)
        AddArcBP(dpP0, dpP1, dpP2)

        dpP1.X = FirstDot
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarWidth

        DrawMarkings(dpP0, dpP1)

        ' Both diamonds sit on the middle points of the two arcs.
        dpP0.X = (FirstDot / 2.0#)
        dpP0.Y = -1.0#
        dpP1.X = (FirstDot / 2.0#)
        dpP1.Y = (udtSetting.CollarWidth * 2.0#) + 1.0#

        DrawDiamondMarking(dpP0)

        DrawDiamondMarking(dpP1)

        dpP0.X = gdBNeckLength + 3.0#
        dpP0.Y = udtSetting.CollarWidth + 1.0#
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        'biasgrainline
        dpP0.X = gdBNeckLength
        ' The bias grainline stands at x = gdBNeckLength, inset 0.5 from both long edges, and is
        ' drawn with -gd45Angle.
        dpP0.Y = 0.5#
        dpP1.X = gdBNeckLength
        dpP1.Y = (udtSetting.CollarWidth * 2) - 0.5#
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar, False)

    End Sub
    Friend Sub BindingFacing()

        '------------------------------------------------------------------------------------
        'CL - 1006
        '------------------------------------------------------------------------------------
        'Piece ViewC -01 & 2
        'Pattern: BindingFacing
        'Piece Layer:129.
        '------------------------------------------------------------------------------------

        gActiveCAD.SetLayer(-1, 129)

        gActiveCAD.SetColor(-1, colFacingFront)

        Dim FBandWidth As Double
        Dim DestinationHeight As Double
        ' FExtension is read right after GetExtensions(FExtension, 0.0); the strip length doubles
        ' the neck lengths plus that extension, e.g. (4 + 3 + 0.5) * 2 = 15.
        GetExtensions(FExtension, 0.0)
        FBandWidth = (gdFNeckLength + gdBNeckLength + FExtension) * 2.0#
        DestinationHeight = udtSetting.CollarWidth

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = DestinationHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = DestinationHeight
        dpP1.X = FBandWidth
        dpP1.Y = DestinationHeight
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = FBandWidth
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = FBandWidth
        dpP0.Y = 0.0#
        dpP1.X = FBandWidth
        dpP1.Y = DestinationHeight
        AddLineBP(dpP0, dpP1)

        ' The grainline crosses the strip at its middle, reaching 0.25 beyond each long edge.
        dpP0.X = FBandWidth / 2.0#
        dpP0.Y = DestinationHeight + 0.25
        dpP1.X = FBandWidth / 2.0#
        dpP1.Y = -0.25

        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        dpP0.X = gdBNeckLength + 1.0#
        dpP0.Y = udtSetting.CollarWidth - 0.5#
        gsPieceName = "Neck Binding"
        DrawText(dpP0, 129)

        'Translate the FRONT Neckband
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        ' The finished strip is rotated 90 degrees about the origin before any move.
        RotatePieces(129, dpP0, 90.0#)

        ' The move offset depends first on CollarStyle being positive, giving (10, 0). Otherwise
        ' Mantle 1 gives (-10, -5 * gdFNeckLength), e.g. (-10, -20) for a front neck of 4, Cloak
        ' gives (8, -10), and any other style (8, 0).
        Select Case udtStyle.CollarStyle

            Case Is > 0
                'Translate the BACK Neckband
                dpP0.X = 10.0#
                dpP0.Y = 0.0#

            Case Else

                Select Case udtStyle.StyleName
                    Case "Mantle 1"
                        dpP0.X = -10.0#
                        dpP0.Y = -(gdFNeckLength * 5.0#)

                    Case "Cloak"
                        dpP0.X = 8.0#
                        dpP0.Y = -10.0#
                    Case Else
                        'Translate the BACK Neckband
                        dpP0.X = 8.0#
                        dpP0.Y = 0.0#

                End Select

        End Select
        ' SeparatePieces receives whichever offset the branches left in dpP0.
        SeparatePieces(129, dpP0)
    End Sub
    Friend Sub BindingFacingWithTies()

        '------------------------------------------------------------------------------------
        'CL - 1009
        '------------------------------------------------------------------------------------
        'Piece ViewH - 24
        'Piece Layer:129.
        '------------------------------------------------------------------------------------

        gActiveCAD.SetLayer(-1, 129)

        gActiveCAD.SetColor(-1, colFacingFront)


        Dim FBandWidth As Double
        Dim DestinationHeight As Double
        'front main neckband single layer
        GetExtensions(FExtension, 0.0)
        ' Twice the plain binding length, e.g. (4 + 3 + 0.5) * 2 * 2 = 30.
        FBandWidth = ((gdFNeckLength + gdBNeckLength + FExtension) * 2.0#) * 2.0#
        DestinationHeight = udtSetting.CollarWidth

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = DestinationHeight

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = DestinationHeight
        dpP1.X = FBandWidth
        dpP1.Y = DestinationHeight

        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = FBandWidth
        dpP1.Y = 0.0#

        AddLineBP(dpP0, dpP1)

        dpP0.X = FBandWidth
        dpP0.Y = 0.0#
        dpP1.X = FBandWidth
        dpP1.Y = DestinationHeight

        AddLineBP(dpP0, dpP1)

        dpP0.X = FBandWidth / 2.0#
        dpP0.Y = DestinationHeight + 0.25
        dpP1.X = FBandWidth / 2.0#
        dpP1.Y = -0.25

        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)

        dpP0.X = gdBNeckLength + 1.0#
        dpP0.Y = udtSetting.CollarWidth - 0.5#
        gsPieceName = "Neck Binding"
        DrawText(dpP0, 129)

        'Translate the FRONT Neckband
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        RotatePieces(129&, dpP0, 90.0#)

        ' Only Mantle 2 moves the rotated strip, by (25, -5 * gdFNeckLength); every other style
        ' leaves it where the rotation put it.
        Select Case udtStyle.StyleName
            Case Is = "Mantle 2"
                dpP0.X = 25
                dpP0.Y = -(gdFNeckLength * 5.0#)
                SeparatePieces(129, dpP0)
        End Select
    End Sub
    Friend Sub NecklineGatherBand()

        '------------------------------------------------------------------------------------
        'CL - 1005
        '------------------------------------------------------------------------------------
        'Piece ViewC Lining
        'Piece Layer:139.
        '------------------------------------------------------------------------------------

        gActiveCAD.SetLayer(-1, 139)

        gActiveCAD.SetColor(-1, colFacingBack)

        ' The strip is 2 wide and 3 plus twice the absolute x of the front neck point long, so a
        ' negative x counts like a positive one; e.g. gdpFNeckPt.X = -2.5 gives 8.
        Dim dEnd As Double = 3.0# + (Abs(gdpFNeckPt.X) * 2)
        Dim dWidth As Double = 2.0#

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = dEnd
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = dEnd
        dpP1.X = dWidth
        dpP1.Y = dEnd

        ' Each short end runs from its corner to a point LinePt finds at distance dWidth, turned
        ' -45 degrees at the top and 45 degrees at the bottom; P0 and P1 are then joined to close
        ' the outline.
        LinePt(dpP0, dpP1, dWidth, DEG2RAD(-45), P1)

        AddLineBP(dpP0, P1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dWidth
        dpP1.Y = 0.0#

        LinePt(dpP0, dpP1, dWidth, DEG2RAD(45), P0)

        AddLineBP(dpP0, P0)

        AddLineBP(P0, P1)

        dpP0.X = 0.5#
        dpP0.Y = 2.0#
        gsPieceName = "Pattern: Neckline Band"

        ' The name is written at 90 degrees so it runs along the strip's length.
        DrawTextToAngle(dpP0, DEG2RAD(90))

        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, False)

        dpP0.X = 3.0#
        dpP0.Y = 0.0#

        SeparatePieces(139, dpP0)

    End Sub
    Friend Sub ShoulderGatherBand()
        '------------------------------------------------------------------------------------
        'CL - 1004
        '------------------------------------------------------------------------------------
        'Piece ViewF -3 Lining
        'Piece Layer:129.
        '------------------------------------------------------------------------------------

        gActiveCAD.SetLayer(-1, 129)

        gActiveCAD.SetColor(-1, colFacingFront)

        ' The length is twice (2.75 + FNeckDepth) plus 3; e.g. FNeckDepth 5 gives 7.75 * 2 + 3 =
        ' 18.5.
        Dim dEnd As Double = ((2.75 + udtSetting.FNeckDepth) * 2) + 3.0#
        Dim dWidth As Double = 2.0#

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = dEnd
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = dEnd
        dpP1.X = dWidth
        dpP1.Y = dEnd

        ' The ends are cut as on the neckline band, P1 at the top and P0 at the bottom, before P0
        ' and P1 are joined.
        LinePt(dpP0, dpP1, dWidth, DEG2RAD(-45), P1)

        AddLineBP(dpP0, P1)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = dWidth
        dpP1.Y = 0.0#

        LinePt(dpP0, dpP1, dWidth, DEG2RAD(45), P0)

        AddLineBP(dpP0, P0)

        AddLineBP(P0, P1)

        dpP0.X = 0.5#
        dpP0.Y = 2.0#
        gsPieceName = "Pattern: Shoulder Band"
        DrawTextToAngle(dpP0, DEG2RAD(90))

        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, False)

        dpP0.X = 8.0#
        dpP0.Y = 0.0#

        SeparatePieces(129, dpP0)


    End Sub
    Friend Sub BandCollarForSideButton()

        'CL - 1022
        '------------------------------------------------------------------------------------
        'Piece ViewZ - 24
        'Pattern:Band Collar for Side Button - 1
        'Piece Layer:117.
        '------------------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 117)

        gActiveCAD.SetColor(-1, colLCollar)

        ' FExtension and BExtension are module-level and are reset here to 0.5 and 0, replacing
        ' any earlier values.
        FExtension = 1 / 2
        BExtension = 0


        StandWidth = udtSetting.CollarBandWidth

        Dim FAP As modStructures.Point2d
        Dim OtherCfNeckPt As modStructures.Point2d
        Dim SAP As modStructures.Point2d
        Dim BShldStylePt As modStructures.Point2d
        Dim BShldNeckPt As modStructures.Point2d
        Dim BCfNeckPt As modStructures.Point2d
        Dim CF0 As modStructures.Point2d
        Dim SF0 As modStructures.Point2d

        ' The front neck points mirror each other about x = 0 and are raised by CollarBandHeight,
        ' while the back neck points sit at plus and minus gdBNeckLength on y = 0.
        OtherCfNeckPt.X = -(gdBNeckLength + gdFNeckLength)
        OtherCfNeckPt.Y = udtSetting.CollarBandHeight

        CfNeckPt.X = gdBNeckLength + gdFNeckLength

        CfNeckPt.Y = udtSetting.CollarBandHeight


        BCfNeckPt.X = gdBNeckLength
        BCfNeckPt.Y = 0
        BShldNeckPt.X = -gdBNeckLength
        BShldNeckPt.Y = 0

        ' Each style point is aimed toward a point 0.67 of the combined neck length out along y =
        ' 0, e.g. x = 4.69 for neck lengths 3 and 4. LinePt then turns it by -gdRAngle on the
        ' right and +gdRAngle on the left, at distance StandWidth.
        P0.X = (gdBNeckLength + gdFNeckLength) * 0.67
        P0.Y = 0


        Locate(CfNeckPt, P0, StandWidth, CfStylePt)

        LinePt(CfNeckPt, CfStylePt, StandWidth, -gdRAngle, CfStylePt)

        P0.X = -((gdBNeckLength + gdFNeckLength) * 0.67)
        P0.Y = 0

        Locate(OtherCfNeckPt, P0, StandWidth, BShldStylePt)

        LinePt(OtherCfNeckPt, BShldStylePt, StandWidth, gdRAngle, BShldStylePt)


        '*****************************
        dpP0.X = BCfNeckPt.X + 0.25
        dpP0.Y = BCfNeckPt.Y

        ' FAP is first found at gdFNeckLength + gdSideButtonNeckLength along the neck arc and CF0
        ' at gdFNeckLength + 0.25. FAP is then recomputed along the arc from CfNeckPt through CF0
        ' at gdSideButtonNeckLength, replacing the first result.
        LocatePtArc(BCfNeckPt, dpP0, CfNeckPt, gdFNeckLength + gdSideButtonNeckLength, FAP)
        LocatePtArc(BCfNeckPt, dpP0, CfNeckPt, gdFNeckLength + 0.25, CF0)
        LocatePtArc(CfNeckPt, CF0, FAP, gdSideButtonNeckLength, FAP)
        'SF0
        dpP0.X = gdBNeckLength
        ' The same three searches on the style edge at StandWidth height give SAP and SF0, but the
        ' final SAP search uses gdSideButtonNeckLength - 0.75.
        dpP0.Y = StandWidth

        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        LocatePtArc(dpP0, dpP1, CfStylePt, gdFNeckLength + gdSideButtonNeckLength, SAP)
        LocatePtArc(dpP0, dpP1, CfStylePt, gdFNeckLength + 0.25, SF0)
        LocatePtArc(CfStylePt, SF0, SAP, gdSideButtonNeckLength - 0.75, SAP)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = StandWidth


        DrawCB(dpP0, dpP1)


        ' The centre back label sits 0.125 right of the centre back line and 0.25 below the top
        ' edge.
        dpP0.X = 0.125
        dpP0.Y = StandWidth - 0.25
        DrawCBText(dpP0)
        dpP0.X = 0.0#
        dpP0.Y = 0.0#

        AddLineBP(dpP0, BCfNeckPt)

        FilledRectangleMarking(BCfNeckPt)

        DrawCF(CfNeckPt, CfStylePt)

        DrawDiamondMarking(CfNeckPt)

        dpP0.X = CfNeckPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)


        dpP0.X = 0.0#
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth

        AddLineBP(dpP0, dpP1)

        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth

        ' A CollarBandHeight of exactly zero gives straight style and neck edges; any other height
        ' uses arcs. dStyleLineLength records this edge's length and is assigned again for the
        ' left side below.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(dpP0, CfStylePt)
            dStyleLineLength = LINELENGTH(dpP0, CfStylePt)
        Else
            AddArcBP(dpP0, dpP1, CfStylePt)
            dStyleLineLength = LENGTHOFARC(dpP0, dpP1, CfStylePt)

            ' Only the curved case continues the style edge past CfStylePt with an arc through SF0
            ' to SAP.
            AddArcBP(CfStylePt, SF0, SAP)
        End If

        Locate(CfNeckPt, CfStylePt, FExtension, P0)
        LinePt(CfNeckPt, P0, FExtension, -gdRAngle, P0)
        ' P1 is found 0.25 from FAP toward CfNeckPt and turned by -gdRAngle; it becomes the middle
        ' point of the end arc from FAP to SAP.
        Locate(FAP, CfNeckPt, 0.25, P1)
        LinePt(FAP, P1, 0.25, -gdRAngle, P1)


        AddArcBP(FAP, P1, SAP)
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(BCfNeckPt, CfNeckPt)
        Else
            dpP0.X = BCfNeckPt.X + 0.25
            dpP0.Y = BCfNeckPt.Y
            AddArcBP(BCfNeckPt, dpP0, CfNeckPt)
        End If


        ' The extension arc from CfNeckPt through CF0 to FAP is drawn for both height cases.
        AddArcBP(CfNeckPt, CF0, FAP)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        ' The left half starts here, mirroring the right half across x = 0.
        dpP1.X = -gdBNeckLength
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBNeckLength
        dpP0.Y = 0.0#
        FilledRectangleMarking(dpP0)

        dpP0.X = 0.0#
        dpP0.Y = StandWidth
        dpP1.X = -gdBNeckLength
        dpP1.Y = StandWidth

        AddLineBP(dpP0, dpP1)


        dpP0.X = -gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = -(gdBNeckLength + 0.25)
        dpP1.Y = StandWidth


        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(dpP0, BShldStylePt)
            dStyleLineLength = LINELENGTH(dpP0, BShldStylePt)
        Else
            AddArcBP(dpP0, dpP1, BShldStylePt)
            dStyleLineLength = LENGTHOFARC(dpP0, dpP1, BShldStylePt)
        End If
        ' On the left, P0 is the front neck end moved FExtension toward the style point and turned
        ' by +gdRAngle; both the style edge and the neck edge end at it.
        Locate(OtherCfNeckPt, BShldStylePt, FExtension, P0)
        LinePt(OtherCfNeckPt, P0, FExtension, gdRAngle, P0)
        Locate(P0, OtherCfNeckPt, 0.25, P1)

        LinePt(P0, P1, 0.25, -gdRAngle, P1)

        ' P1 is reset to 0.25 straight above P0 and used as the arc's second point toward
        ' BShldStylePt.
        P1.X = P0.X
        P1.Y = P0.Y + 0.25
        AddArcBP(P0, P1, BShldStylePt)

        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(BShldNeckPt, P0)
        Else
            ' With a non-zero height, the left neck arc takes OtherCfNeckPt as its middle point
            ' and ends at P0.
            AddArcBP(BShldNeckPt, OtherCfNeckPt, P0)
        End If


        DrawCF(OtherCfNeckPt, BShldStylePt)

        DrawDiamondMarking(OtherCfNeckPt)

        dpP0.X = OtherCfNeckPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)

        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar, True)

        dpP0.X = 1.0#
        dpP0.Y = StandWidth - 0.25
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 117)

        ' Layer 117 is passed to SeparatePieces with the offset (0, -4) once all drawing is done.
        dpP0.X = 0.0#
        dpP0.Y = -4.0#
        SeparatePieces(117, dpP0)
    End Sub

End Module
