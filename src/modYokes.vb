''' <summary>
''' Draws the front and back yoke pattern pieces for several yoke styles (neckline, armscye, chest,
''' shoulder, tuxedo and a darted back armscye yoke) into the active CAD drawing. Front pieces go on
''' layer 131 with the centre front at X = 0, and back pieces go on layer 132 with the centre back
''' at X = -gdBodyWidth. Each sub follows the same order: draw the neckline and shoulder, add
''' armhole arcs and a yoke seam with AddLineBP/AddArcBP, place a label, optionally add seams, then
''' call SeparatePieces with an offset in dpP0. The subs share module-level scratch points and the
''' YokeDepth field, and they write armhole and shoulder lengths into globals such as gdFArmTop and
''' gdBArmTop.
''' </summary>
Module modYokes
    Private lReturnVal As Long
    ''' <summary>
    ''' Scratch points shared by every sub; each sub sets the coordinates it uses before drawing, so
    ''' values left from an earlier call must not be relied on.
    ''' </summary>
    Private dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' Subs that take a YokeDepth parameter shadow this field; only ChestYokeFront, ChestYokeBack
    ''' and ArmscyeDartedYokeBack assign the module-level YokeDepth.
    ''' </summary>
    Private FHip As Double, BHip As Double, LegLength As Double, YokeDepth As Double
    Private YokePt As modStructures.Point2d, P0 As modStructures.Point2d, P1 As modStructures.Point2d
    ''' <summary>
    ''' Builds the front yoke outline from the neckline to a straight horizontal seam that runs from
    ''' centre front at YokeDepth to ArmscyeTop, leaving the shoulder length in gdFShLth and the
    ''' upper armhole length in gdFArmTop.
    ''' </summary>
    Friend Sub NecklineYokeFront(ByVal ShoulderPt As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d, ByVal UarmMid As modStructures.Point2d, ByVal BustAdj As Double, ByVal YokeDepth As Double)
        'This Module is for traditional LN Front yokes and chest yokes
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        DrawYokeFrontNeckline(YokeDepth, BustAdj)
        ' ShoulderPt is passed for all three trailing point arguments.
        DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        ' The seam starts on the centre-front line, so the piece closes between the armhole arc
        ' end and X = 0.
        dpP0.X = 0
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, ArmscyeTop)
        ' The label is placed 4 units left of centre front, on the seam level.
        dpP0.X = -4
        dpP0.Y = YokeDepth
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        ' A seam allowance is added only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
        ' Unlike the other front subs, this one takes its X offset from
        ' GetSeparatePiecesBackOffset, and only Y is overwritten below.
        GetSeparatePiecesBackOffset(dpP0)
        ' Garment type 5 moves the piece 10 in Y; every other type moves it 5.
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(131, dpP0)
    End Sub
    ''' <summary>
    ''' Mirrors the front neckline yoke on layer 132 with the centre back at X = -gdBodyWidth. This
    ''' sub makes no SetLayer or SetColor call of its own before drawing.
    ''' </summary>
    Friend Sub NecklineYokeBack(ByVal BNeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal UarmMid As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d, ByVal YokeDepth As Double)
        'This Module is for traditional LN Back yokes and chest yokes
        DrawYokeBackNeckline(YokeDepth)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        ' Style 2 replaces the straight seam with an arc from centre back through a point 0.25
        ' inward to ArmscyeTop; any other style draws a straight line.
        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                dpP1.X = -gdBodyWidth + 0.25
                dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ArmscyeTop)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ArmscyeTop)
        End Select
        ' The label sits 3 units inside the centre back, on the seam level.
        dpP0.X = -gdBodyWidth + 3
        dpP0.Y = YokeDepth
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        ' The back helper supplies the X offset, and Y is then forced to 10 or 5.
        GetSeparatePiecesBackOffset(dpP0)
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)
    End Sub
    ''' <summary>
    ''' Same outline as the front neckline yoke, but it also supports the curved style-2 seam and
    ''' sets its own separation offset with X = 0.
    ''' </summary>
    Friend Sub ArmscyeYokeFront(ByVal ShoulderPt As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d, ByVal UarmMid As modStructures.Point2d, ByVal BustAdj As Double, ByVal YokeDepth As Double)
        'This Module is for traditional Armscye Yokes and chest yokes
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        DrawYokeFrontNeckline(YokeDepth, BustAdj)

        DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        ' In style 2 the arc is added from ArmscyeTop toward centre front, the reverse of the back
        ' subs, with its middle point 0.25 left of centre front.
        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = 0
                dpP0.Y = YokeDepth
                dpP1.X = -0.25
                dpP1.Y = YokeDepth
                AddArcBP(ArmscyeTop, dpP1, dpP0)
            Case Else
                dpP0.X = 0
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ArmscyeTop)
        End Select
        dpP0.X = -4
        ' The label goes 2 units beyond ArmscyeTop in Y rather than on the seam level.
        dpP0.Y = ArmscyeTop.Y + 2
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

        ' Front subs set both offset coordinates directly instead of calling the back-offset
        ' helper.
        Select Case giGarmentType
            Case 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                dpP0.Y = 5
        End Select

        SeparatePieces(131, dpP0)
    End Sub
    Friend Sub ArmscyeYokeBack(ByVal BNeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal UarmMid As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d, ByVal YokeDepth As Double)
        'This module is for any traditional Back armscye yoke
        GetHip(FHip, BHip)
        DrawYokeBackNeckline(YokeDepth)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                dpP1.X = -gdBodyWidth + 0.25
                dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ArmscyeTop)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ArmscyeTop)
        End Select
        dpP0.X = -gdBodyWidth + 2
        dpP0.Y = ArmscyeTop.Y + 2
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a front yoke that takes in the full armhole, upper and lower arcs, and ends in a side
    ''' line from FArmDepth to YokeSsPt. The seam level comes from YokeSsPt instead of a parameter.
    ''' </summary>
    Friend Sub ChestYokeFront(ByVal ShoulderPt As modStructures.Point2d, ByVal YokeSsPt As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d, ByVal UarmMid As modStructures.Point2d, ByVal LArmMid As modStructures.Point2d, ByVal FArmDepth As modStructures.Point2d, ByVal BustAdj As Double)
        'This sub is for the front piece of a two piece yoke with the yoke seamed at Bust level

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        ' Styles 2 and 3 drop the centre-front end by FYokeDepth. For example, YokeSsPt.Y = 12 and
        ' FYokeDepth = 1.5 give YokeDepth 10.5, while other styles keep 12 and the seam stays
        ' horizontal.
        Select Case udtStyle.YokeStyle
            Case 2, 3
                YokeDepth = YokeSsPt.Y - udtSetting.FYokeDepth
            Case Else
                YokeDepth = YokeSsPt.Y
        End Select

        DrawYokeFrontNeckline(YokeDepth, BustAdj)
        DrawFrontShoulderLine(gdpFNeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        ' LArmMid is passed ByVal, so overwriting it to sit 0.25 from ArmscyeTop in Y on the same
        ' X leaves the caller's point unchanged.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        ' The full front armhole length is the sum of the two arcs that meet at ArmscyeTop.
        gdFArmLength = gdFArmTop + gdFArmBot
        ' Marks the join of the upper and lower armhole arcs; the back piece uses a circle there
        ' instead.
        FilledRectangleMarking(ArmscyeTop)

        ' Style 3 runs a straight line from the lowered centre-front point to YokeSsPt, style 2 an
        ' arc bowing 0.25 off centre front, and other styles a straight line at YokeSsPt.Y.
        Select Case udtStyle.YokeStyle
            Case 3
                dpP0.X = 0
                dpP0.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                AddLineBP(dpP0, YokeSsPt)
            Case 2
                dpP0.X = 0
                dpP0.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                dpP1.X = -0.25
                dpP1.Y = YokeSsPt.Y - udtSetting.FYokeDepth
                AddArcBP(YokeSsPt, dpP1, dpP0)
            Case Else
                dpP0.X = 0
                dpP0.Y = YokeSsPt.Y
                AddLineBP(dpP0, YokeSsPt)
        End Select

        ' The side line closes the piece between the bottom of the lower armhole arc and the side
        ' end of the yoke seam.
        AddLineBP(FArmDepth, YokeSsPt)
        dpP0.X = -4
        dpP0.Y = ArmscyeTop.Y
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

        Select Case giGarmentType
            Case 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                dpP0.Y = 5
        End Select

        SeparatePieces(131, dpP0)
    End Sub
    ''' <summary>
    ''' Back counterpart of ChestYokeFront, using BYokeDepth for the drop and storing the armhole
    ''' lengths in gdBArmTop, gdBArmBot and gdBArmLength.
    ''' </summary>
    Friend Sub ChestYokeBack(ByVal BNeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal YokeSsPt As modStructures.Point2d, ByVal UarmMid As modStructures.Point2d, ByVal ArmscyeTop As modStructures.Point2d, ByVal BArmDepth As modStructures.Point2d)
        'This sub is for the back piece of a two piece yoke with the yoke seamed at Bust level

        Select Case udtStyle.YokeStyle
            Case 2, 3
                YokeDepth = YokeSsPt.Y - udtSetting.BYokeDepth
            Case Else
                YokeDepth = YokeSsPt.Y
        End Select

        ' GetHip fills FHip and BHip through its arguments before drawing starts.
        GetHip(FHip, BHip)
        DrawYokeBackNeckline(YokeDepth)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        ' dpP1 is reused as the lower arc's middle point, 0.25 from ArmscyeTop in Y.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)
        AddLineBP(BArmDepth, YokeSsPt)

        ' The seam variants mirror the front ones, with centre back at -gdBodyWidth and the
        ' style-2 arc point 0.25 inward from it.
        Select Case udtStyle.YokeStyle
            Case 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                AddLineBP(dpP0, YokeSsPt)
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                dpP1.X = -gdBodyWidth + 0.25
                dpP1.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                AddArcBP(dpP0, dpP1, YokeSsPt)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeSsPt.Y
                AddLineBP(dpP0, YokeSsPt)
        End Select

        dpP0.X = -gdBodyWidth + 2
        ' The label is placed 2 units beyond YokeSsPt in Y, clear of the seam.
        dpP0.Y = YokeSsPt.Y + 2
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a front yoke with no armhole arcs: the seam runs from centre front at YokeDepth
    ''' straight or curved to ShoulderPt, and the shoulder line starts at the NeckPt argument rather
    ''' than gdpFNeckPt.
    ''' </summary>
    Friend Sub ShoulderYokeFront(ByVal NeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal BustAdj As Double, ByVal YokeDepth As Double)
        'This sub draws the front of the shoulder yoke piece - note: the procedure cuts off the neckline at shoulder instead of arching out to terminate at ending point

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        DrawYokeFrontNeckline(YokeDepth, BustAdj)

        DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = 0
                dpP0.Y = YokeDepth
                dpP1.X = -0.25
                dpP1.Y = YokeDepth
                AddArcBP(ShoulderPt, dpP1, dpP0)
            Case Else
                dpP0.X = 0
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ShoulderPt)
        End Select

        dpP0.X = -4
        dpP0.Y = ShoulderPt.Y - 1
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

        Select Case giGarmentType
            Case 5
                dpP0.X = 0
                dpP0.Y = 10
            Case Else
                dpP0.X = 0
                ' This piece uses a Y offset of 4 for non-type-5 garments, not the 5 used by most
                ' subs.
                dpP0.Y = 4
        End Select

        SeparatePieces(131, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a front yoke whose outer edge runs from NeckPt only to MidShlth, the mid-shoulder
    ''' point, then down to the yoke level.
    ''' </summary>
    Friend Sub TuxedoYokeFront(ByVal NeckPt As modStructures.Point2d, ByVal MidShlth As modStructures.Point2d, ByVal BustAdj As Double, ByVal YokeDepth As Double)
        'this sub draws the front of the Tuxedo Yoke

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        DrawYokeFrontNeckline(YokeDepth, BustAdj)
        AddLineBP(NeckPt, MidShlth)

        ' Style 2 makes a rounded corner. With MidShlth.X = -3, dpP0 is at X = -2 and LegLength is
        ' 2, the distance from dpP0 to centre front, so the corner is cut back by that length
        ' along the line toward MidShlth.
        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = MidShlth.X + 1
                dpP0.Y = YokeDepth
                dpP1.X = 0
                dpP1.Y = YokeDepth
                LegLength = LINELENGTH(dpP0, dpP1)
                ' Locate receives dpP0, MidShlth and LegLength and returns P0 on that line; the
                ' straight part then stops at P0.
                Locate(dpP0, MidShlth, LegLength, P0)
                AddLineBP(P0, MidShlth)
                dpP2.X = -0.25
                dpP2.Y = YokeDepth
                ' The arc joins centre front to P0 through a point 0.25 left of centre front,
                ' replacing the square corner at dpP0.
                AddArcBP(dpP1, dpP2, P0)
            Case 3
                dpP0.X = 0
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, MidShlth)
            ' Default style: a line from MidShlth to a point 1 unit past its X at the yoke level,
            ' then a horizontal line to centre front.
            Case Else
                dpP0.X = MidShlth.X + 1
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, MidShlth)
                dpP1.X = 0
                dpP1.Y = YokeDepth
                AddLineBP(dpP0, dpP1)
        End Select

        dpP0.X = -4
        dpP0.Y = MidShlth.Y - 1
        gsPieceName = "Yoke Front"
        DrawText(dpP0, 131)
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

        Select Case giGarmentType
            Case 5
                ' The tuxedo front is moved 4 in X as well as in Y.
                dpP0.X = 4
                dpP0.Y = 10
            Case Else
                dpP0.X = 4
                dpP0.Y = 4
        End Select

        SeparatePieces(131, dpP0)
    End Sub
    ''' <summary>
    ''' Back shoulder yoke: the seam goes from centre back at YokeDepth to ShoulderPt, with no
    ''' armhole arcs.
    ''' </summary>
    Friend Sub ShoulderYokeBack(ByVal BNeckPt As modStructures.Point2d, ByVal ShoulderPt As modStructures.Point2d, ByVal YokeDepth As Double)
        'This sub draws the back piece of the Shoulder yoke - note the shoulder line is cut off at the shoulder instead of arched

        GetHip(FHip, BHip)
        DrawYokeBackNeckline(YokeDepth)
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                dpP1.X = -gdBodyWidth + 0.25
                dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ShoulderPt)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ShoulderPt)
        End Select

        dpP0.X = -gdBodyWidth + 2
        dpP0.Y = ShoulderPt.Y
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)
    End Sub
    ''' <summary>
    ''' Derives its own yoke level from measurements, draws the back shoulder according to BDarts,
    ''' then cuts the armhole where the horizontal yoke line meets it.
    ''' </summary>
    Friend Sub ArmscyeDartedYokeBack(ByRef BNeckPt As modStructures.Point2d, ByRef ShoulderPt As modStructures.Point2d, ByRef UarmMid As modStructures.Point2d, ByRef ArmscyeTop As modStructures.Point2d, ByRef BArmDepth As modStructures.Point2d)
        'This procedure draws a back armscye style yoke with darts at the armscye if BDarts = 0 or at the shoulder if
        '       BDarts = 1.  Use other sub if BDarts = 2.  Use this sub too for Armscye yokes with no back darts.

        YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
        If YokeDepth < BArmDepth.Y Then YokeDepth = BArmDepth.Y + 0.25
        DrawYokeBackNeckline(YokeDepth)
        ' Cases 0 and 2 call CalcBackArmscyeDarts and cases 1 and 5 call CalcBackShoulderDarts
        ' before drawing; cases 3 and 4 draw with gdpBNeckPt and gdpBShldPt as they already stand.
        Select Case udtStyle.BDarts
            Case 0
                'Back armscye darts
                CalcBackArmscyeDarts()
                AddLineBP(gdpBNeckPt, gdpBShldPt)
                ' Both conditions must hold; ease marks are then placed 0.5 in from each end of
                ' the shoulder line.
                If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
                    Locate(gdpBShldPt, gdpBNeckPt, 0.5, P0)
                    Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)
                    FilledEaseCircleMarking(P0)
                    FilledEaseCircleMarking(P1)
                End If
            Case 1, 5
                'Back shoulder darts
                CalcBackShoulderDarts()
                ' A plain shoulder line is drawn when the dart flag is off or FNeckline is 4 or 7;
                ' otherwise the shoulder is split at the dart legs.
                If Not gbBackShoulderDart Or udtStyle.FNeckline = 4 Or udtStyle.FNeckline = 7 Then 'tuxedo shawl or V neck or Plastron
                    AddLineBP(gdpBNeckPt, gdpBShldPt)
                Else
                    ' Order: neck to the left leg, both legs from the dart point, shoulder to the
                    ' right leg, then TrueBackShoulderDart adjusts the dart.
                    AddLineBP(gdpBNeckPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                    AddLineBP(gdpBShldPt, gdpRightBackDt)
                    TrueBackShoulderDart()
                End If
                If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
                    ' Here the ease marks are measured from ShoulderPt and gdpBNeckPt toward the
                    ' dart legs.
                    Locate(ShoulderPt, gdpRightBackDt, 0.5, P0)
                    Locate(gdpBNeckPt, gdpLeftBackDt, 0.5, P1)
                    FilledEaseCircleMarking(P0)
                    FilledEaseCircleMarking(P1)
                End If
            Case 2
                'No back darts
                CalcBackArmscyeDarts()
                ' Case 2 starts the shoulder line at the BNeckPt argument instead of gdpBNeckPt.
                AddLineBP(BNeckPt, gdpBShldPt)
                If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
                    Locate(gdpBShldPt, BNeckPt, 0.5, P0)
                    Locate(BNeckPt, gdpBShldPt, 0.5, P1)
                    FilledEaseCircleMarking(P0)
                    FilledEaseCircleMarking(P1)
                End If
            Case 3
                'No back darts
                AddLineBP(gdpBNeckPt, gdpBShldPt)
                If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
                    Locate(gdpBShldPt, gdpBNeckPt, 0.5, P0)
                    Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)
                    FilledEaseCircleMarking(P0)
                    FilledEaseCircleMarking(P1)
                End If
            Case 4
                'No back darts
                AddLineBP(gdpBNeckPt, gdpBShldPt)
                If udtStyle.FDartShape = 2 And udtStyle.FDarts = 4 Then
                    Locate(gdpBShldPt, gdpBNeckPt, 0.5, P0)
                    Locate(gdpBNeckPt, gdpBShldPt, 0.5, P1)
                    FilledEaseCircleMarking(P0)
                    FilledEaseCircleMarking(P1)
                End If
        End Select
        ' The yoke level picks the branch. Beyond UarmMid.Y the upper armhole arc is cut and
        ' rebuilt; beyond ArmscyeTop.Y it is cut while keeping UarmMid; otherwise the cut falls on
        ' the lower arc below ArmscyeTop.
        If YokeDepth > UarmMid.Y Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            ' FindArcInt intersects the horizontal line from centre back to X = 0 at YokeDepth
            ' with the upper armhole arc, returning the cut point in YokePt.
            FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
            LegLength = LINELENGTH(ShoulderPt, YokePt)
            ' The rebuilt arc's middle point is found by passing half the straight
            ' ShoulderPt-to-YokePt distance to LocatePtArc.
            LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, LegLength / 2, dpP1)
            AddArcBP(ShoulderPt, dpP1, YokePt)
            gdBArmTop = LENGTHOFARC(ShoulderPt, dpP1, YokePt)
        ElseIf YokeDepth > ArmscyeTop.Y Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            FindArcInt(dpP0, dpP1, ShoulderPt, UarmMid, ArmscyeTop, YokePt, P0, lReturnVal)
            AddArcBP(ShoulderPt, UarmMid, YokePt)
            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, YokePt)
        Else
            dpP0.X = -gdBodyWidth
            dpP0.Y = YokeDepth
            dpP1.X = 0
            dpP1.Y = YokeDepth
            ' The lower arc's middle point is taken 0.25 left of BArmDepth at the same Y.
            P1.X = BArmDepth.X - 0.25
            P1.Y = BArmDepth.Y
            FindArcInt(dpP0, dpP1, ArmscyeTop, P1, BArmDepth, YokePt, P0, lReturnVal)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
            LegLength = LINELENGTH(ArmscyeTop, YokePt)
            LocatePtArc(ArmscyeTop, P1, BArmDepth, LegLength / 2, dpP1)
            AddArcBP(ArmscyeTop, dpP1, YokePt)
            ' In this branch gdBArmTop holds the whole upper arc plus the piece of the lower arc
            ' down to YokePt.
            gdBArmTop = gdBArmTop + LENGTHOFARC(ArmscyeTop, dpP1, YokePt)
        End If
        ' The yoke seam runs from centre back to YokePt at YokeDepth, closing the piece.
        dpP0.X = -gdBodyWidth
        dpP0.Y = YokeDepth
        AddLineBP(dpP0, YokePt)
        dpP0.X = -gdBodyWidth + 2
        ' The label is placed 2 units beyond the cut point in both X and Y from centre back.
        dpP0.Y = YokePt.Y + 2
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        GetSeparatePiecesBackOffset(dpP0)
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)
    End Sub
End Module
