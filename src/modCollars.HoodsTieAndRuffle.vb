' Drafts flat pattern pieces for hoods, a tab placket and tie, flounce, Italian and ruffle collars
' into the active CAD drawing, working from the shared neck lengths gdBNeckLength and
' gdFNeckLength plus the setting, style and measurement records. Each Friend Sub first picks a
' layer and color on gActiveCAD, then overwrites the module-level scratch points dpP0, dpP1 and
' dpP2 before every AddLineBP, AddArcBP or marking call, so each point pair must be set right
' before the call that uses it. gsPieceName is assigned just before each DrawText call. Seam
' allowances are added through AddSeams only when udtSetting.SeamAll is above zero, and some
' pieces are then mirrored, separated or rotated.
Option Strict Off
Option Explicit On

Imports cyneRia.modGlobals
Imports cyneRia.modStructures
Imports System.Math

Partial Module modCollars

    '- Points

    '- Lengths and Angles

    '- Points

    '- Lengths and Angles

    Friend Sub SportHood()
        ' Draws three pieces: the hood side on layer 116, a center panel on 117 and a visor brim
        ' on 177. The panel's height FLength is the total of two arc lengths measured on the side
        ' piece, so the side piece must be drawn first.
        Dim BPt As Point2d
        Dim FPt As Point2d
        Dim BotPt As Point2d
        Dim TBandPt As Point2d
        Dim BSeamLgth As Double
        Dim BBandSlash As Double
        Dim FLength As Double

        '- Add Sport Hood AutoCAD layer
        Dim PtPow As Double = 2
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' The FExtension filled here sets the width of the closure extension drawn further down
        ' for closure codes 1, 2, 7 and 8.
        Call GetExtensions(FExtension, BExtension)

        BPt.X = gdBNeckLength
        BPt.Y = 0

        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25
        ' FPt is located from the start BPt, a point a quarter unit along to set the starting
        ' direction, and a target 1.25 below, with gdFNeckLength as the length. FittedHood and
        ' DrapedHood locate their front neck point the same way.
        LocatePtArc(BPt, dpP1, dpP2, gdFNeckLength, FPt)
        TBandPt.X = FPt.X + 1
        TBandPt.Y = FPt.Y + udtSetting.CollarBandHeight
        BotPt.X = BPt.X - 1
        BotPt.Y = 0
        ' BSeamLgth is the half-width of the center panel, which is drafted from -BSeamLgth to
        ' +BSeamLgth around x = 0.
        BSeamLgth = gdBNeckLength - 1

        '- F Band Slash
        dpP0.X = 1
        dpP0.Y = TBandPt.Y / 2
        dpP1.X = FPt.X
        dpP1.Y = TBandPt.Y / 2
        LegLength = LINELENGTH(dpP0, dpP1)
        ' BBandSlash is what remains of CollarBandWidth after the straight leg from x = 1 to FPt.X
        ' at half the band height and half of BSeamLgth. For example, a width of 10, FPt.X of 8
        ' (leg 7) and BSeamLgth of 5 give 10 - 7 - 2.5 = 0.5. The panel's sides then bow out by
        ' BBandSlash / 2, here 0.25.
        BBandSlash = udtSetting.CollarBandWidth - LegLength - BSeamLgth / 2
        Call AddLineBP(BotPt, BPt)

        Call FilledRectangleMarking(BPt)

        '- Seam Line to TBandPt
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = BotPt.Y
        Call AddArcBP(BPt, dpP1, FPt)

        '- F Style Point at left
        dpP0.X = FPt.X
        ' PtPow is the fixed height of 2 where the front edge above FPt ends.
        dpP0.Y = PtPow
        ' Closure codes 1, 2, 7 and 8 get a center-front line through DrawCF. The same codes get
        ' the extension rectangle further down.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 8
                Call DrawCF(dpP0, FPt)
            Case Else
                Call AddLineBP(dpP0, FPt)
        End Select

        Call DrawDiamondMarking(FPt)

        '- Back Band Line
        dpP1.X = TBandPt.X - 1
        dpP1.Y = TBandPt.Y / 2
        dpP2.X = FPt.X
        dpP2.Y = PtPow
        ' The back band arc runs from TBandPt down to the top of the front edge at (FPt.X, PtPow).
        Call AddArcBP(TBandPt, dpP1, dpP2)

        '- Top Band Slash
        Call FilledCircleMarking(TBandPt)

        '- Back Band Slash To B Band Line
        dpP1.X = TBandPt.X - 0.25
        dpP1.Y = TBandPt.Y
        dpP2.X = 1
        dpP2.Y = TBandPt.Y / 2
        ' This upper back arc and the lower one drawn next both end at (1, TBandPt.Y / 2), so
        ' together they form one continuous back seam.
        Call AddArcBP(TBandPt, dpP1, dpP2)

        '- B Length
        LegLength = LENGTHOFARC(TBandPt, dpP1, dpP2)

        '- Back Band Slash To Seam Line
        dpP1.X = BotPt.X
        ' dpP1 and dpP2 are reassigned only after LegLength has measured the upper arc with the
        ' same three points. Measuring later would give the length of the lower arc instead.
        dpP1.Y = 0.25
        dpP2.X = 1
        dpP2.Y = TBandPt.Y / 2
        Call AddArcBP(BotPt, dpP1, dpP2)

        '- Bottom Band
        Call RectangleMarking(BotPt)

        '- F Length
        FLength = LegLength + LENGTHOFARC(BotPt, dpP1, dpP2)

        ' FLength, the sum of both arc lengths, is the seam length the center panel must match.
        ' For closure codes 1, 2, 7 and 8, an extension FExtension wide is added: right along y =
        ' PtPow, down to FPt.Y, then back to FPt.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 8
                dpP0.X = FPt.X
                dpP0.Y = PtPow
                dpP1.X = FPt.X + FExtension
                dpP1.Y = PtPow
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = FPt.X + FExtension
                dpP0.Y = PtPow
                dpP1.X = FPt.X + FExtension
                dpP1.Y = FPt.Y
                Call AddLineBP(dpP0, dpP1)

                dpP0.X = FPt.X + FExtension
                dpP0.Y = FPt.Y
                Call AddLineBP(dpP0, FPt)
                Call AddPointBP(FPt)
        End Select

        '- CB LAYER

        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        ' The center panel's left side is an arc from (-BSeamLgth, 0) through a midpoint pushed
        ' out by BBandSlash / 2 at half of FLength, up to (-BSeamLgth, FLength). With the numbers
        ' above, it passes through (-5.25, FLength / 2).
        dpP0.X = -BSeamLgth
        dpP0.Y = 0
        dpP1.X = -(BSeamLgth + BBandSlash / 2)
        dpP1.Y = FLength / 2
        dpP2.X = -BSeamLgth
        dpP2.Y = FLength
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' The handle of the entity just drawn is kept in glEHandle0 and flagged through
        ' SetDoNotCopyXData. TabCollar, FlounceCollar and RuffleCollar do the same with their
        ' first outline entity.
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)

        '- Top Band Seam
        dpP0.X = -BSeamLgth
        dpP0.Y = FLength
        dpP1.X = BSeamLgth
        dpP1.Y = FLength
        Call AddLineBP(dpP0, dpP1)
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)

        dpP0.X = BSeamLgth
        dpP0.Y = FLength
        dpP1.X = BSeamLgth + BBandSlash / 2
        dpP1.Y = FLength / 2
        dpP2.X = BSeamLgth
        dpP2.Y = 0
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -BSeamLgth
        dpP0.Y = 0
        dpP1.X = BSeamLgth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        Call RectangleMarking(dpP0)
        Call RectangleMarking(dpP1)

        '- Grainline
        dpP0.X = 0
        ' The grainline runs up the panel's center at x = 0, stopping one unit short of each end.
        dpP0.Y = FLength - 1
        dpP1.X = 0
        dpP1.Y = 1
        Call DrawGrainline(dpP0, dpP1)

        '- Label
        dpP0.X = gdBNeckLength
        dpP0.Y = 5
        gsPieceName = "Sport Hood"
        Call DrawText(dpP0, 116)

        dpP0.X = -1
        dpP0.Y = 5
        gsPieceName = "Sport Hood Center"
        Call DrawText(dpP0, 117)

        '- Visor Brim
        Dim BrimOffset As Double
        BrimOffset = 3

        '- LT COLLAR LAYER
        gActiveCAD.SetLayer(-1, 177)
        gActiveCAD.SetColor(-1, colLtCollar)

        '- Visor Brim Seam
        Dim HoodLgth As Double
        ' The brim arc length is one and a half times a quarter of the neck circumference, which
        ' is 3/8 of NeckCir. A NeckCir of 16 gives HoodLgth 4 and an arc of 6, drawn leftward from
        ' the origin toward P0.
        HoodLgth = udtMeas.NeckCir / 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -0.25
        dpP1.Y = 0
        dpP2.X = -(HoodLgth + HoodLgth / 2)
        dpP2.Y = 2.5
        Call LocatePtArc(dpP0, dpP1, dpP2, HoodLgth + HoodLgth / 2, P0)
        Call AddArcBP(dpP0, dpP1, P0)

        Call FilledCircleMarking(P0)

        dpP0.X = 0
        dpP0.Y = -BrimOffset
        dpP1.X = -0.25
        dpP1.Y = -BrimOffset

        ' The outer brim edge starts BrimOffset (3) below the origin and ends at the same P0, so
        ' both edges meet there and the brim is 3 deep at its center.
        Call AddArcBP(dpP0, dpP1, P0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -BrimOffset
        ' Layer 177 is mirrored about the vertical line x = 0 to complete the brim, and markings
        ' are placed along that fold line.
        Call MirrorPiece(177, dpP0, dpP1)
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -1
        gsPieceName = "Visor Brim"
        Call DrawText(dpP0, 177)

        ' Seams are added to all three layers while each piece is still where it was drafted.
        ' SeparatePieces is then passed (20, 0) for the center panel and (35, 10) for the brim.
        If udtSetting.SeamAll > 0 Then Call AddSeams(116, colUCollar, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(117, colLCollar, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(177, colLtCollar, True)

        dpP0.X = 20
        dpP0.Y = 0
        Call SeparatePieces(117, dpP0)
        dpP0.X = 35
        dpP0.Y = 10
        Call SeparatePieces(177, dpP0)

    End Sub

    ''' <summary>
    ''' A one-piece hood PtPow (12) units high. The neck seam arc runs from gdBNeckLength to FPt,
    ''' the front edge goes up to y = 12, the top runs back to half of FPt.X, and two arcs from the
    ''' top and from the origin meet at (-0.5, 6) to form the back curve.
    ''' </summary>
    Friend Sub FittedHood()
        Dim FPt As Point2d
        Dim PtPow As Double = 12

        '- Add Hood AutoCAD layer
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        '- Back Neck to Back Neck Top
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        Call FilledRectangleMarking(dpP1)

        '- Seam Line to FPt
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25
        Call LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, FPt)
        Call AddArcBP(dpP0, dpP1, FPt)

        dpP1.X = FPt.X
        dpP1.Y = PtPow
        Call DrawCF(FPt, dpP1)

        Call DrawDiamondMarking(FPt)

        '- Back Band
        dpP0.X = FPt.X - 0.5
        ' A circle marking is placed 0.5 left of FPt and 2 above it.
        dpP0.Y = FPt.Y + 2
        Call CircleMarking(dpP0)

        '- Top - Back Band Slash
        dpP0.X = FPt.X
        dpP0.Y = PtPow
        dpP1.X = FPt.X / 2
        dpP1.Y = PtPow
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = FPt.X / 2
        dpP0.Y = PtPow
        dpP1.X = FPt.X / 2 - 0.25
        dpP1.Y = PtPow
        dpP2.X = -0.5
        dpP2.Y = PtPow / 2
        ' The top edge turns into an arc at FPt.X / 2, heading a quarter unit further left before
        ' curving down to the back point at half the height.
        Call AddArcBP(dpP0, dpP1, dpP2)

        '- Seam Line Top Band Slash
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0.25
        dpP2.X = -0.5
        dpP2.Y = PtPow / 2
        ' The back seam starts at the origin heading straight up (the hint point is at y = 0.25)
        ' and meets the top arc at (-0.5, PtPow / 2).
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = FPt.X
        dpP0.Y = PtPow
        ' A one-unit extension is added beyond the front edge: right along the top, down to FPt.Y,
        ' then back to FPt.
        dpP1.X = FPt.X + 1
        dpP1.Y = PtPow
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FPt.X + 1
        dpP0.Y = PtPow
        dpP1.X = FPt.X + 1
        dpP1.Y = FPt.Y
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FPt.X + 1
        dpP0.Y = FPt.Y
        Call AddLineBP(dpP0, FPt)

        '- Label
        dpP0.X = 4
        dpP0.Y = PtPow / 2
        gsPieceName = "Fitted Hood"
        Call DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then Call AddSeams(116, colUCollar, True)

    End Sub

    ''' <summary>
    ''' Builds the same outline as FittedHood, but the neck seam starts 3 units further right at FNk
    ''' and the height comes from FPt.Y plus CollarBandHeight rather than a fixed 12. The piece is
    ''' labelled "Loose Hood".
    ''' </summary>
    Friend Sub DrapedHood()
        Dim FPt As Point2d

        '- Add Hood AutoCAD layer
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + 3 + 0.25
        dpP1.Y = 0
        dpP2.X = gdFNeckLength + gdBNeckLength + 3
        dpP2.Y = -1.25
        LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, FPt)
        Dim FSlashLg As Double
        FSlashLg = udtSetting.CollarBandWidth - FPt.X

        '- Back Neck to Back Neck Top
        Dim TNk As Point2d
        Dim BNk As Point2d

        BNk.X = 0
        BNk.Y = 0
        TNk.X = FPt.X
        ' TNk sits directly above FPt, so the front edge drawn by DrawCF is vertical and the top
        ' edge lies at TNk.Y.
        TNk.Y = FPt.Y + udtSetting.CollarBandHeight

        Dim FNk As Point2d

        FNk.X = gdBNeckLength + 3
        FNk.Y = BNk.Y
        dpP0.X = 0
        dpP0.Y = 0
        Call AddLineBP(BNk, FNk)

        Call FilledRectangleMarking(FNk)


        '- FPt
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + 3 + 0.25
        dpP1.Y = 0
        dpP2.X = gdFNeckLength + gdBNeckLength + 3
        dpP2.Y = -1.25
        Call LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, FPt)
        ' The arc starts at FNk, which equals the dpP0 used to locate FPt, so the drawn seam
        ' matches the curve FPt was measured along.
        Call AddArcBP(FNk, dpP1, FPt)

        Call DrawCF(FPt, TNk)

        Call DrawDiamondMarking(FPt)

        '- Top - Back Band Slash
        dpP1.X = FPt.X / 2
        dpP1.Y = TNk.Y
        Call AddLineBP(TNk, dpP1)

        dpP0.X = FPt.X / 2
        dpP0.Y = TNk.Y
        dpP1.X = FPt.X / 2 - 0.25
        dpP1.Y = TNk.Y
        dpP2.X = -0.5
        ' As in FittedHood, the top arc and the back seam arc both end at (-0.5, TNk.Y / 2).
        dpP2.Y = TNk.Y / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        '- Seam Line Top Band Slash
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0.25
        dpP2.X = -0.5
        dpP2.Y = TNk.Y / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' The one-unit front extension spans from TNk.Y down to FPt.Y.
        dpP1.X = FPt.X + 1
        dpP1.Y = TNk.Y
        Call AddLineBP(TNk, dpP1)

        dpP0.X = FPt.X + 1
        dpP0.Y = TNk.Y
        dpP1.X = FPt.X + 1
        dpP1.Y = FPt.Y
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FPt.X + 1
        dpP0.Y = FPt.Y
        Call AddLineBP(dpP0, FPt)

        '- Label pieces
        dpP0.X = 4
        dpP0.Y = TNk.Y / 2
        gsPieceName = "Loose Hood"
        Call DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then Call AddSeams(116, colUCollar, True)

    End Sub

    ''' <summary>
    ''' Draws a rectangular placket on layer 117, six units tall and ending at udtMeas.Cf, twice
    ''' FExtension wide, with its fold line at x = FExtension.
    ''' </summary>
    Friend Sub TabCollar()
        '- Draw F Placket
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        ' FExtension is shared module state, so this value replaces anything an earlier
        ' GetExtensions call left there. A ButtonWidth of 1 gives 1.5, so the placket is 3 wide
        ' with its fold at 1.5.
        FExtension = udtSetting.ButtonWidth + 0.5
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - 6
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - 6
        dpP1.X = FExtension * 2
        dpP1.Y = udtMeas.Cf - 6
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf
        dpP1.X = FExtension * 2
        dpP1.Y = udtMeas.Cf
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension
        ' Markings run along the fold line down the middle of the placket.
        dpP0.Y = udtMeas.Cf - 6
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = FExtension * 2
        dpP0.Y = udtMeas.Cf - 6
        dpP1.X = FExtension * 2
        dpP1.Y = udtMeas.Cf
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0.25
        dpP0.Y = udtMeas.Cf - 3
        gsPieceName = "Tab Placket"
        Call DrawText(dpP0, 117)

        If udtSetting.SeamAll > 0 Then Call AddSeams(117, colLCollar, False)
    End Sub

    ''' <summary>
    ''' Draws a straight neck band as long as the neck (back plus front) and CollarWidth deep, then
    ''' carries it 20 units further along the bottom and 19.5 along the top, so the tie ends on a
    ''' slanted cut.
    ''' </summary>
    Friend Sub TieCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Call DrawCollarCB(udtSetting.CollarWidth)

        '- Front Seam Line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        '- Bottom Seam Line
        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth
        Call AddLineBP(dpP0, dpP1)

        '- Front Diamond
        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0
        Call DrawDiamondMarking(dpP0)

        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0.25
        Call DrawCFText(dpP0)

        '- Draw CB Slash

        dpP0.X = gdBNeckLength + gdFNeckLength + 20
        ' The tie tail starts where the neck band ends, at gdBNeckLength + gdFNeckLength.
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = udtSetting.CollarWidth
        Call AddLineBP(dpP0, dpP1)

        '- Top Seam Line
        dpP0.X = gdBNeckLength + gdFNeckLength + 19.5
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' The slanted end joins (L + 19.5, 0) to (L + 20, CollarWidth), with L being the band
        ' length, for a half-unit slant.
        dpP0.X = gdBNeckLength + gdFNeckLength + 19.5
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength + 20
        dpP1.Y = udtSetting.CollarWidth
        Call AddLineBP(dpP0, dpP1)

        '- Bias Grainline
        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = udtSetting.CollarWidth
        ' The bias grainline is drawn at x = 2 across the full depth and turned by -gd45Angle.
        Call DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

        '- Draw Back Neck
        dpP0.X = gdBNeckLength
        dpP0.Y = 0

        Call FilledRectangleMarking(dpP0)

        ' When seams are on, markings at x = 0 extend SeamAll past both long edges before AddSeams
        ' runs.
        If udtSetting.SeamAll > 0 Then
            dpP0.X = 0
            dpP0.Y = udtSetting.CollarWidth
            dpP1.X = 0
            dpP1.Y = udtSetting.CollarWidth + udtSetting.SeamAll
            Call DrawMarkings(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -udtSetting.SeamAll
            Call DrawMarkings(dpP0, dpP1)
            Call AddSeams(116, colUCollar, False)

        End If

        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116)

    End Sub

    ''' <summary>
    ''' Drafts a full-circle flounce: an inner neck circle whose circumference is the seam length
    ''' for the style, an outer edge BrimWidth further out, and a radial slit line along the
    ''' negative x axis between them.
    ''' </summary>
    Friend Sub FlounceCollar()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Dim Base As Integer
        Dim DieleRadius As Double
        Dim Circumference As Double
        Dim BrimWidth As Double
        Dim Pt0 As Point2d
        Dim Pt1 As Point2d

        Base = 0
        ' The flounce depth is CollarWidth plus a fixed 0.25.
        BrimWidth = udtSetting.CollarWidth + 0.25

        Call GetExtensions(FExtension, BExtension)

        ' Criss Cross uses only the front neck, Off Shoulder adds the arm tops, and every other
        ' style uses both neck lengths. The non-Criss Cross cases double the sum for the full
        ' neckline and add two seam allowances.
        Select Case udtStyle.StyleName
            Case "Criss Cross"
                Circumference = (gdFNeckLength + udtSetting.SeamAll * 2) + (FExtension + BExtension)
            Case "Off Shoulder"
                Circumference = (gdFNeckLength + gdBNeckLength + gdFArmTop + gdBArmTop + FExtension + BExtension) * 2 + udtSetting.SeamAll * 2
            Case Else
                Circumference = ((gdBNeckLength + gdFNeckLength) + FExtension + BExtension) * 2 + udtSetting.SeamAll * 2
        End Select

        ' The circumference is divided by 2π to get the inner radius. For example, back 3, front
        ' 4, both extensions 0 and SeamAll 0.5 give 7 × 2 + 1 = 15 and a radius of about 2.387.
        DieleRadius = Circumference / 6.28318530717958

        '-- Draw Ruffle Collar

        Pt0.X = Base
        Pt0.Y = Base
        ' Each circle is given the center at Base and a point on its left, so the radius is the
        ' distance between the two points.
        Pt1.X = Base - DieleRadius - BrimWidth
        Pt1.Y = Base
        Call AddCircleBP(Pt0, Pt1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)

        '-- Draw seamline
        gActiveCAD.SetColor(-1, colSeams)

        Pt0.X = Base
        Pt0.Y = Base
        Pt1.X = Base - DieleRadius
        Pt1.Y = Base
        Call AddCircleBP(Pt0, Pt1)

        ' The slit runs along y = 0 from the inner circle out to the outer edge.
        Pt0.X = Base - DieleRadius
        Pt0.Y = Base
        Pt1.X = Base - DieleRadius - BrimWidth
        Pt1.Y = Base
        Call AddLineBP(Pt0, Pt1)

        If udtSetting.SeamAll > 0 Then
            Pt0.X = 0
            Pt0.Y = 0
            ' This outer seam circle lies a fixed 0.25 beyond the cut edge, whatever the value of
            ' SeamAll.
            Pt1.X = -DieleRadius - (BrimWidth + 0.25)
            Pt1.Y = 0
            Call AddCircleBP(Pt0, Pt1)
        End If

        Pt0.X = Base
        Pt0.Y = Base
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(Pt0, 116)

    End Sub

    ''' <summary>
    ''' Draws a flat collar on layer 116 from a straight back edge to the shoulder neck point, a
    ''' curved front neckline to CfNeckPt, and a front style edge that meets the outer collar edge
    ''' at y = CollarWidth.
    ''' </summary>
    Friend Sub ItalianCollar()

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        '- Calculate Neck Points
        If udtStyle.StyleName = "Wrap Dress" Then
            ' This first CfNeckPt only gives the direction of the front neckline: Wrap Dress uses
            ' a point 8 beyond the back neck, and other styles use 0.67 of the front neck length
            ' (with back 3 and front 4, x is 5.68).
            CfNeckPt.X = gdBNeckLength + 8
        Else
            CfNeckPt.X = gdBNeckLength + (gdFNeckLength * 0.67)
        End If

        CfNeckPt.Y = 0
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0


        Call DrawCollarCB(udtSetting.CollarWidth)

        dpP0.X = 0
        dpP0.Y = 0
        Call AddLineBP(dpP0, ShldNeckPt)

        '- CF Neckline
        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)
        ' CfNeckPt is recomputed from ShldNeckPt at gdFNeckLength - 0.125, using the angle from
        ' INCHtoRAD. The neck arc then ends at this new point.
        Call LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 0.125, -dAngle, CfNeckPt)
        dpP1.X = ShldNeckPt.X + 0.25
        dpP1.Y = ShldNeckPt.Y
        Call AddArcBP(ShldNeckPt, dpP1, CfNeckPt)


        '- CF Style Point
        P1.X = CfNeckPt.X + (udtSetting.CollarSpread / 2)
        ' P1 lies on the outer edge, half of CollarSpread to the right of CfNeckPt. CfStylePt is
        ' where the line from CfNeckPt toward P1 meets the horizontal edge through (0,
        ' CollarWidth) and (0.25, CollarWidth).
        P1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 0.25
        dpP1.Y = udtSetting.CollarWidth
        Call FindInt(dpP0, dpP1, CfNeckPt, P1, CfStylePt)
        Call AddLineBP(CfNeckPt, CfStylePt)

        '- Centerfront to Bottom
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        Call AddLineBP(dpP0, CfStylePt)

        Call FilledRectangleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then Call AddSeams(116, colUCollar, True)
        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 0.5
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116)

    End Sub

    ''' <summary>
    ''' Draws a plain rectangle BrimLgth long and BrimWidth deep on layer 116, with a marking line
    ''' across it at y = CollarWidth.
    ''' </summary>
    Friend Sub RuffleCollar()
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Dim BrimWidth As Double
        Dim BrimLgth As Double

        Select Case udtStyle.StyleName
            Case "19th Mid Gown 1"
                BrimWidth = 2
                ' With back 3 and front 4, 19th Mid Gown 1 gives 10.5 by 2 units, and Criss Cross
                ' gives 8. Other styles give 10.5 when both closures are above zero, and 21
                ' otherwise.
                BrimLgth = ((gdBNeckLength + gdFNeckLength) * 3) / 2
            Case "Criss Cross"
                BrimLgth = gdFNeckLength * 2
                BrimWidth = udtSetting.CollarWidth * 2
            Case Else
                If (udtStyle.UClosure > 0) And (udtStyle.BClosure > 0) Then
                    BrimLgth = ((gdFNeckLength + gdBNeckLength) * 1.5)
                Else
                    BrimLgth = ((gdBNeckLength + gdFNeckLength) * 3)
                End If
                BrimWidth = udtSetting.CollarWidth * 2
        End Select

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = BrimWidth
        Call AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        Call SetDoNotCopyXData(glEHandle0)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = BrimLgth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = BrimLgth
        dpP0.Y = 0
        dpP1.X = BrimLgth
        dpP1.Y = BrimWidth
        Call AddLineBP(dpP0, dpP1)

        '- Bottom Seam Line
        dpP1.X = BrimLgth
        dpP1.Y = BrimWidth
        dpP0.X = 0
        dpP0.Y = BrimWidth
        Call AddLineBP(dpP0, dpP1)

        '- Show seam rectangle
        dpP1.X = BrimLgth
        ' When BrimWidth is CollarWidth × 2, this marking falls on the middle of the strip, where
        ' it folds. For 19th Mid Gown 1 the width is fixed at 2 and the marking still sits at
        ' CollarWidth.
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        Call DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then Call AddSeams(116, colUCollar, False)

        ' The four gown styles listed are rotated 90 about the origin after any seams have been
        ' added.
        Select Case udtStyle.StyleName
            Case "16th Late Gown", "19th Mid Gown 1", "19th Early Gown", "19th Mid Gown 2"
                dpP0.X = 0
                dpP0.Y = 0
                Call RotatePieces(116, dpP0, 90)
        End Select

    End Sub

End Module
