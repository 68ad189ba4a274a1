Option Explicit On

Imports System.Math


Partial Module modCollars

    '=========================================================================================================================
    '================================================= BODICE COLLARS ========================================================
    '=========================================================================================================================

    Friend Sub VNeckCollar()
        ' This procedure draws the V Neck Collar

        Dim OverlapAngle As Double

        ' Layer 116 is passed again to DrawText and AddSeams. Keep all three equal.
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Calculate neckline extension needed for standing collar
        GetExtensions(FExtension, BExtension)

        ' This has to come after GetExtensions, which would otherwise replace the zero.
        If udtStyle.FNeckline = 29 Then    ' Collar without lapel
            FExtension = 0
        End If

        ' Cb reduces to Depth + Cb/2 + 0.375. With Cf = 12 and Cb = 14, Ff is 14.75, Depth is 8
        ' and Cb is 15.375.
        Ff = udtMeas.Cf + 2.75 : Depth = udtMeas.Cf / 3 * 2 : Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth

        ' Cf and Cb cancel out here, so YOffset is always 1.75 - BNeckDepth. A 0.5 back neck depth
        ' gives 1.25. Ff - Cf is always 2.75, which puts ShldNeckPt.Y at CollarWidth + 2.75.
        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        ' Abs keeps BackNeck the same whichever sign the back neck X carries.
        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)

        ' Locate the point on the shoulder line
        ShldNeckPt.X = gdpFNeckPt.X : ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        ' Calculate length of front neck line (Needs to be extended)
        dpP0.X = FExtension : dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        P0.X = 0 : P0.Y = 0 : P1.X = 0 : P1.Y = 1
        ' P0 and P1 only span the vertical line X = 0 for FindInt.
        Call FindInt(dpP0, gdpFNeckPt, P0, P1, CfNeckPt)

        LegLength = LINELENGTH(CfNeckPt, dpP0)

        ' Locate the stand top front point on the edge of the fabric
        ' aka the collar overlap width
        dpP1.X = 0 : dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        ' This overwrites CfNeckPt. The FindInt result only served to measure the extension now
        ' carried in LegLength.
        Call Locate(dpP1, ShldNeckPt, LegLength, CfNeckPt)

        dpP0.X = gdpFNeckPt.X - 2 : dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)

        dpP0.X = gdpBNeckPt.X + 2 : dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X : dpP1.Y = gdpBNeckPt.Y
        ' Only the direction of the 2 unit reference matters. The wedge sums Abs of both angles,
        ' so the different argument order of the two CalcAngle calls does not change it. Shoulder
        ' angles of 20 and 15 degrees swing the back points 215 degrees.
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)

        ' Calculate Wedge angle
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + OverlapAngle

        ' Draw the shoulder point
        AddLineBP(ShldNeckPt, CfNeckPt)
        ' Last must follow the add directly, so that the handle and copy count belong to the neck
        ' line and not to the marking drawn next.
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        FilledRectangleMarking(ShldNeckPt)

        ' Draw the top line
        Call Locate(CfNeckPt, ShldNeckPt, udtSetting.CollarWidth, P0)

        LinePt(CfNeckPt, P0, udtSetting.CollarWidth, gdRAngle, CfStylePt)
        AddLineBP(CfNeckPt, CfStylePt)

        ' Draw the collar bottom
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        ' LegLength is the distance to dpP0 itself, so LinePt keeps the radius and only swings the
        ' point by dAngle about ShldNeckPt. Both back points are swung alike, so the centre back
        ' line is as long as the CollarWidth gap between their Y values.
        LegLength = LINELENGTH(ShldNeckPt, dpP0)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)


        '                  BACK NECK
        ' Add the cut on line for plotting around the back neck
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5 : dpP1.Y = udtSetting.CollarWidth + YOffset
        ' The 0.5 shift gives the arc a middle point apart from CbNeckPt. Without it the rotated
        ' point would land on CbNeckPt and the arc would have only two distinct points.
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        Call AddArcBP(CbNeckPt, dpP1, ShldNeckPt)

        Call LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)

        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Call Locate(P0, P2, udtSetting.CollarWidth, P2)
        Call LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        P2.X = P2.X - 0.1

        ' Draw the collar bottom style line
        dpP1.X = gdpFNeckPt.X - BackNeck : dpP1.Y = 0 + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)

        '                  BACK NECK
        ' Add the cut on line for plotting around the back neck
        Call Locate(ShldNeckPt, CfNeckPt, udtSetting.CollarWidth, P3)
        ' The base direction and the turn are both reversed from CfStylePt, so P3 lands on the
        ' same side of the neck line, at CollarWidth from it.
        Call LinePt(ShldNeckPt, P3, udtSetting.CollarWidth, gdRAngle * -1, P3)
        AddArcBP(P3, P2, CbStylePt)
        AddLineBP(P3, CfStylePt)

        'Draw the grainline and add it to the database
        Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
        ' The two sideways offsets start from opposite ends and turn opposite ways, so both land
        ' on the same side of the centre back. The grainline comes out CollarWidth - 1.5 long,
        ' e.g. 1.5 for a collar 3 wide. At 1.5 or less its ends meet or cross.
        Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, gdRAngle * -1, P5)
        Call Locate(P4, P5, 0.25, P4)
        Call Locate(P5, P4, 0.25, P5)

        DrawGrainline(P4, P5)

        ' Add_Grade Text
        dpP0.X = P3.X + 1.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        ' Seam allowance is added only for a positive SeamAll. Zero or negative adds none.
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same setup as VNeckCollar but calls no GetExtensions, and the front ends in a
    ''' squared corner. Reads the bodice neck and shoulder points, which must hold the current
    ''' bodice.
    ''' </summary>
    Friend Sub SquareCollar()
        ' This procedure draws the Square Collar

        Dim OverlapAngle As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Locate back neck point
        Ff = udtMeas.Cf + 2.75 : Depth = udtMeas.Cf / 3 * 2 : Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth

        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)

        ' Locate the point on the shoulder line
        ShldNeckPt.X = gdpFNeckPt.X : ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP0.X = gdpFNeckPt.X - 2 : dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)

        dpP0.X = gdpBNeckPt.X + 2 : dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X : dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)

        ' Calculate Wedge angle
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + OverlapAngle

        ' Locate the stand top front point on the edge of the fabric
        ' aka the collar overlap width
        CfNeckPt.X = 0 : CfNeckPt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth

        ' Draw the collar bottom
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        ' Draw the square neck
        LocatePtArc(CbNeckPt, ShldNeckPt, CfNeckPt, gdFNeckLength + gdBNeckLength, CfNeckPt)
        ' This arc ends at the CfNeckPt that LocatePtArc just replaced, not at the starting point.
        AddArcBP(CbNeckPt, ShldNeckPt, CfNeckPt)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        DrawDiamondMarking(CfNeckPt)

        ' Draw the collar corner
        Call LocatePtArc(dpP0, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, dpP0, 0.25, gdRAngle * -1, P3)
        Call Locate(P0, P3, udtSetting.CollarWidth, P3)

        ' Draw the shoulder point
        FilledRectangleMarking(ShldNeckPt)

        ' Draw the top line
        dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y - udtSetting.CollarWidth
        AddLineBP(CfNeckPt, dpP1)

        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5 : dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

        Call LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Call Locate(P0, P2, udtSetting.CollarWidth, P2)

        Call LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Call Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)

        ' Draw the collar bottom style line
        dpP1.X = gdpFNeckPt.X - BackNeck : dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)
        AddArcBP(P0, P2, CbStylePt)
        dpP0.X = P0.X : dpP0.Y = CfNeckPt.Y - udtSetting.CollarWidth
        ' The front is squared off. The edge runs straight from P0 to the height of the top line's
        ' end, then across to it.
        AddLineBP(P0, dpP0)
        ' This is the same point as the end of the top line drawn above, so the outer edge closes
        ' onto it.
        dpP1.X = CfNeckPt.X : dpP1.Y = CfNeckPt.Y - udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)

        'Draw the grainline and add it to the database
        Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, gdRAngle * -1, P5)
        Call Locate(P4, P5, 0.25, P4)
        Call Locate(P5, P4, 0.25, P5)

        DrawGrainline(P4, P5)

        ' Add_Grade Text
        dpP0.X = P0.X + 0.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same setup as the other styles. The front edge is one outer arc starting at the end
    ''' of the top line.
    ''' </summary>
    Friend Sub FlatCollar()
        ' This procedure draws the Flat Collar

        Dim OverlapAngle As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Locate back neck point
        Ff = udtMeas.Cf + 2.75 : Depth = udtMeas.Cf / 3 * 2 : Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth

        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)

        ' Locate the point on the shoulder line
        ShldNeckPt.X = gdpFNeckPt.X : ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP0.X = gdpFNeckPt.X - 2 : dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)

        dpP0.X = gdpBNeckPt.X + 2 : dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X : dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)

        ' Calculate Wedge angle
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + OverlapAngle

        ' Draw the collar
        Dim CollarPt As Point2d
        CollarPt.X = 0 : CollarPt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth

        ' Draw the collar bottom
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        '            Draw the collar corner
        LocatePtArc(CbNeckPt, ShldNeckPt, CollarPt, gdFNeckLength + gdBNeckLength, CollarPt)
        AddArcBP(CbNeckPt, ShldNeckPt, CollarPt)
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        ' Draw the shoulder point
        FilledRectangleMarking(ShldNeckPt)

        ' Draw the top line
        dpP1.X = CollarPt.X - 1 : dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth
        AddLineBP(CollarPt, dpP1)
        DrawDiamondMarking(CollarPt)

        ' Draw the collar bottom style line
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5 : dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

        Call LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Call Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)

        ' Draw the collar bottom style line
        dpP1.X = gdpFNeckPt.X - BackNeck : dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)

        dpP1.X = CollarPt.X - 1 : dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth - udtSetting.CollarWidth
        AddArcBP(dpP1, P0, CbStylePt)

        'Draw the grainline and add it to the database
        Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, gdRAngle * -1, P5)
        Call Locate(P4, P5, 0.25, P4)
        Call Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        ' Add_Grade Text
        dpP0.X = P0.X + 1.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

    ''' <summary>
    ''' Builds the front edge from arcs placed at fixed offsets around the front neck point.
    ''' </summary>
    Friend Sub BellCollar()
        ' This procedure draws the Bell Collar

        Dim OverlapAngle As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Locate back neck point
        Ff = udtMeas.Cf + 2.75 : Depth = udtMeas.Cf / 3 * 2 : Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth

        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)

        ' Locate the point on the shoulder line
        ShldNeckPt.X = gdpFNeckPt.X : ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP0.X = gdpFNeckPt.X - 2 : dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)

        dpP0.X = gdpBNeckPt.X + 2 : dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X : dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)

        ' Calculate Wedge angle
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + OverlapAngle

        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP1.X = -0.25 : dpP1.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP2.X = gdpFNeckPt.X + 0.6875 : dpP2.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        AddArcBP(dpP0, dpP1, dpP2)
        ' Only the first front arc gets the copy count.
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)

        ' This must equal dpP2 of the arc above so the two front arcs join.
        dpP0.X = gdpFNeckPt.X + 0.6875 : dpP0.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        dpP1.X = gdpFNeckPt.X + 0.25 - 0.1 : dpP1.Y = udtSetting.CollarWidth + 1.75 - udtSetting.FNeckDepth
        AddArcBP(dpP0, dpP1, ShldNeckPt)
        FilledRectangleMarking(ShldNeckPt)

        ' Draw the collar bottom
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)

        ' Draw the collar bottom style line
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5 : dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)
        Call AddArcBP(CbNeckPt, dpP1, ShldNeckPt)

        Call LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Call Locate(P0, P2, udtSetting.CollarWidth, P2)

        ' Draw the collar bottom style line
        dpP1.X = gdpFNeckPt.X - BackNeck : dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)

        P1.X = ShldNeckPt.X - udtSetting.CollarWidth : P1.Y = ShldNeckPt.Y
        AddArcBP(CbStylePt, P2, P1)
        ' This is the same point as dpP2 of the front arc below, so that arc ends where this one
        ' starts.
        dpP0.X = P1.X - 2 : dpP0.Y = udtSetting.CollarWidth - 3
        ' dpP1.Y still holds YOffset from the style line step above, so this middle point sits at
        ' YOffset - 0.25. Reordering those steps moves this arc.
        dpP1.X = P1.X - 0.5 : dpP1.Y = dpP1.Y - 0.25
        AddArcBP(dpP0, dpP1, P1)

        '                  BACK NECK
        ' Add the cut on line for plotting around the back neck

        dpP0.X = 0 : dpP0.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth
        dpP1.X = -0.25 : dpP1.Y = udtSetting.CollarWidth - 0.5
        dpP2.X = P1.X - 2 : dpP2.Y = udtSetting.CollarWidth - 3
        AddArcBP(dpP0, dpP1, dpP2)

        'Draw the grainline and add it to the database
        Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, gdRAngle * -1, P5)
        Call Locate(P4, P5, 0.25, P4)
        Call Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        ' Add_Grade Text
        dpP0.X = P1.X + 1.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

    ''' <summary>
    ''' Declares no local OverlapAngle, so the wedge includes whatever the module field holds.
    ''' </summary>
    Friend Sub PeterPanCollar()
        ' This procedure draws the Peter Pan Collar

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' Locate back neck point
        Ff = udtMeas.Cf + 2.75 : Depth = udtMeas.Cf / 3 * 2 : Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1 + udtSetting.BNeckDepth

        YOffset = Ff - udtMeas.Cf - (Fb - Cb)

        BackNeck = gdBodyWidth - Abs(gdpBNeckPt.X)

        ' Locate the point on the shoulder line
        ShldNeckPt.X = gdpFNeckPt.X : ShldNeckPt.Y = udtSetting.CollarWidth + (Ff - udtMeas.Cf)

        dpP0.X = gdpFNeckPt.X - 2 : dpP0.Y = gdpFNeckPt.Y
        FAngle = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)

        dpP0.X = gdpBNeckPt.X + 2 : dpP0.Y = gdpBNeckPt.Y
        dpP1.X = gdpBNeckPt.X : dpP1.Y = gdpBNeckPt.Y
        BAngle = CalcAngle(dpP1, gdpBShldPt, dpP0)

        ' Calculate Wedge angle
        dAngle = DEG2RAD(180) + Abs(FAngle) + Abs(BAngle) + OverlapAngle

        Dim CollarPt As Point2d
        CollarPt.X = 0 : CollarPt.Y = udtSetting.CollarWidth - udtSetting.FNeckDepth

        ' Draw the collar bottom
        dpP0.X = gdpFNeckPt.X - BackNeck
        dpP0.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP0)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP0, LegLength, dAngle, CbNeckPt)
        ' LocatePtArc replaces the starting CollarPt. The neck arc and the front arc below both
        ' end at the new point.
        LocatePtArc(CbNeckPt, ShldNeckPt, CollarPt, gdFNeckLength + gdBNeckLength, CollarPt)
        AddArcBP(CbNeckPt, ShldNeckPt, CollarPt)

        '            Draw the collar corner
        gActiveCAD.Last(glEHandle0)
        SetNumCopiesXData(glEHandle0, 3)
        DrawDiamondMarking(CollarPt)

        ' Draw the shoulder point
        dpP0.X = gdpFNeckPt.X + 0.6875 : dpP0.Y = udtSetting.CollarWidth + 0.8125 - udtSetting.FNeckDepth
        dpP1.X = gdpFNeckPt.X + 0.25 - 0.1 : dpP1.Y = udtSetting.CollarWidth + 1.75 - udtSetting.FNeckDepth
        Call LocatePtArc(dpP0, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, dpP0, 0.25, gdRAngle * -1, P3)
        Call Locate(P0, P3, udtSetting.CollarWidth, P3)
        FilledRectangleMarking(ShldNeckPt)

        ' Draw the collar bottom style line
        dpP1.X = gdpFNeckPt.X - BackNeck + 0.5 : dpP1.Y = udtSetting.CollarWidth + YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)
        Call LinePt(ShldNeckPt, dpP1, LegLength, dAngle, dpP1)

        Call LocatePtArc(CbNeckPt, dpP1, ShldNeckPt, 0.25, P0)
        LinePt(P0, CbNeckPt, 0.25, gdRAngle, P2)
        Call Locate(P0, P2, udtSetting.CollarWidth, P2)

        Call LocatePtArc(ShldNeckPt, dpP1, CbNeckPt, 0.25, P0)
        LinePt(ShldNeckPt, P0, 0.25, gdRAngle, P0)
        Call Locate(ShldNeckPt, P0, udtSetting.CollarWidth, P0)

        dpP1.X = gdpFNeckPt.X - BackNeck : dpP1.Y = YOffset
        LegLength = LINELENGTH(ShldNeckPt, dpP1)

        ' Rotate back collar point to center of the back
        LinePt(ShldNeckPt, dpP1, LegLength, dAngle, CbStylePt)
        AddLineBP(CbNeckPt, CbStylePt)

        AddArcBP(CbStylePt, P0, P3)
        ' P2 is recomputed as the middle point of the front arc. Its value from the back neck step
        ' is no longer needed.
        LocatePtArc(P3, P0, CbStylePt, -0.25, P2)
        AddArcBP(P3, P2, CollarPt)

        'Draw the grainline and add it to the database
        Call Locate(CbNeckPt, CbStylePt, 0.5, P4)
        Call Locate(CbStylePt, CbNeckPt, 0.5, P5)
        LinePt(CbNeckPt, P4, 0.5, gdRAngle, P4)
        LinePt(CbStylePt, P5, 0.5, gdRAngle * -1, P5)
        Call Locate(P4, P5, 0.25, P4)
        Call Locate(P5, P4, 0.25, P5)
        DrawGrainline(P4, P5)

        ' Add_Grade Text
        dpP0.X = P0.X + 1.5 : dpP0.Y = udtSetting.CollarWidth
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If

    End Sub

End Module
