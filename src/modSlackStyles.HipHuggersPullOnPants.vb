Option Strict Off
Option Explicit On
Partial Module modSlackStyles

    '****************************************************************************************
    '*   Name:                   HipHuggers
    '*   Description:            The front side waist and hip are the focal points of this pant
    '*                           for a snug fit. The hip shape is an ellipse curve not
    '*                           a horizonal line, even though this line is hidden under the
    '*                           drawing.
    '*   Calculations:           Uses a combination of calulations by modCalc and modCalcPantDarts functions
    '****************************************************************************************
    Friend Sub HipHuggers()
        'This is an unusually shaped hip. The hip lines are curved higher,
        'the first with an arc radius of size "big end is up". The second is only
        '1/4 inch. Not shown on the pattern markings. These lines form the portion of the ellipse
        'that forms the hip.

        Try

            ' The layer and colour are set before anything is drawn so every front entity lands on
            ' layer 108. AddSeams uses that same layer number later.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' This must run first. It resets every shared point and size, and the calls below read
            ' them.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                FMidHip, BMidHip, FSideHip, BSideHip,
                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                FWaist, BWaist, FGrain, BGrain, FHem, BHem,
                FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            ' Ss and Inseam come from here and feed GetFrontKneeLine and the grainline end, so
            ' this call has to stay before both.
            SlackFrontPantLength(Ss, Inseam)

            Call GetFrontKneeLine(FSideWaist, FSideHip,
                FCrotchPt, FGrain, FHem, Ss, Inseam,
                SsAtKnee, InseamAtKnee)

            'Create the ellipse shape with 2 arcs.
            dpP1.X = FSideHip.X
            ' The arc passes a quarter unit above the side hip. That puts a slight bulge between
            ' side waist and side hip instead of a straight side line.
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            AddLineBP(FSideWaist, CfWaistPt)

            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)

            dpP1.X = FSideHip.X
            ' This short drop line ends 1 + HipShape below the side hip. With HipShape = 0.5 it
            ' ends 1.5 below. The rolled-cuff jeans case starts from this same point.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y

            FilledRectangleMarking(FSideHip)

            ' The knee line is drawn only when the finished length reaches past the knee. For
            ' example, with KneeDepth 23 and crotch depth 10 the threshold is 13, so a finished
            ' length of 12 skips it and leaves gdFKneeWidth unchanged.
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Now create the grain lines. 
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            ' The grainline runs from hip level down to 2 units above the side-seam end point Ss.
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)


            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            ' This arc length is added to the straight centre-front segment at the crotch-length
            ' step, so nothing in between may reassign LegLength.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)


            ' A fly front draws the centre front as markings, and CutOnFlyFront adds the fly
            ' further down. Every other closure gets a plain line.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else

                    AddLineBP(CfWaistPt, FMidHip)
            End Select


            ' Front crotch length is the straight waist-to-mid-hip segment plus the curved
            ' mid-hip-to-crotch arc. For example, 3 + 7.5 gives 10.5.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength


            If udtStyle.LClosure = 21 Then                 '- Button closure
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt,
            FGrain, FHem, Ss, Inseam)


            ' Only hemline style 5 builds a cuff, and only leg styles 2, 1 and 4 are handled. Any
            ' other leg style with a rolled cuff draws neither a cuff nor a hemline.
            If udtStyle.PantsHemline = 5 Then      '-Rolled cuff
                Select Case udtStyle.PantLegStyle
                    Case 2
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 _
                            + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth _
                            + udtSetting.SsDrop

                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth _
                            + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)

                End Select

            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam,
                FCrotchExt, FCrotchPt)
            End If

            'if seating dart checked
            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            ' --------------Fly Closure - CHECKED----------------
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            'Add seam allowances
            If udtSetting.SeamAll > 0# Then
                ' Seam allowances come after every outline of the piece has been drawn on layer
                ' 108, so any line added after this gets no allowance.
                AddSeams(108, colLFront, True)
            End If

            'Add part name and make grain lines "solid"
            dpP0.X = FSideHip.X / 2
            ' The label sits halfway across to the side hip and 5 units below the centre-front
            ' waist.
            dpP0.Y = CfWaistPt.Y - 5
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    '****************************************************************************************
    '*   Name:                   HipHuggersBack
    '*   Description:            
    '*   Calculations:           
    '****************************************************************************************
    Friend Sub HipHuggersBack()
        ' This sub has no Try/Catch, so an exception here reaches the caller instead of
        ' GeneralError.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        'These are the basic points, for all elastic waistline pants.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                FMidHip, BMidHip, FSideHip, BSideHip,
                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                FWaist, BWaist, FGrain, BGrain, FHem, BHem,
                FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        'Add the back knee, grain line and side seam.
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt,
                BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        'Create the elipse shape for the side hip with 2 arcs.

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)     'create a small arc at the waistline

        AddLineBP(BSideWaist, CbWaistPt)

        gdBWaistLength = LINELENGTH(BSideWaist, CbWaistPt)


        'This rectangle marks the point of the style.
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)


        'Now create the grain lines. 
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)

        ' Back crotch length is built the same way as the front: a straight segment plus the arc
        ' length measured just above.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength


        If udtStyle.LClosure = 21 Then                 '- Button closure
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt,
                BGrain, BHem, Ss, Inseam)

        If udtStyle.PantsHemline = 5 Then      'Rolled cuff
            Select Case udtStyle.PantLegStyle
                Case 2             'Jeans
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)

                    RolledCuff(dpP0, Ss, BCrotchPt, Inseam)
                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)

            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        'Add seam allowances
        If udtSetting.SeamAll > 0# Then
            AddSeams(112, colLBack, True)
        End If

        ' The back piece lies on the negative X side. With gdBodyWidth = 10 the label starts at X
        ' = -8, 2 units below the centre-back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2

        gsPieceName = "Back"
        DrawText(dpP0, 112)

        ' FSideHip was refreshed by GetPantDimensions in this sub, so the separation point uses
        ' the current front side-hip X at Y = 0.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub


    '****************************************************************************************
    '*   Name:                   PullOnPants
    '*   Description:            The word "elastic" is used in its most common usage, which
    '*                           refers to the power to return to its original dimension after pulling.
    '*                           When looking at these pants, there is no visible "horizonal" line
    '*                           across the high hip.
    '*                           The front waistline is about one inch above the true natural waist on the front
    '*                           waist. It is medium high, around the nevel. On the back waistine however, it
    '*                           is considerably higher. The crotch is tight fitting and high in the front.
    '*                           The true hip is the fullest part in the front leg, which curves a bit at the
    '*                           underarc of the curve.  No grainline or style lines needed as
    '*                           this portion of the hip is hidden under the drawing., Even though the drawing
    '*                           shows them in some cases.
    '*   Calculations:           None
    '****************************************************************************************
    Friend Sub PullOnPants()

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                FMidHip, BMidHip, FSideHip, BSideHip,
                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                FWaist, BWaist, FGrain, BGrain, FHem, BHem,
                FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            Call GetFrontKneeLine(FSideWaist, FSideHip,
                FCrotchPt, FGrain, FHem, Ss, Inseam,
                SsAtKnee, InseamAtKnee)

            ' The side waist is moved straight above the side hip only after the knee line has
            ' been computed. The knee line therefore still uses the original side waist, and the
            ' side seam above the hip becomes vertical.
            FSideWaist.X = FSideHip.X

            ' The Y values are compared rounded to 3 decimals so that floating-point noise still
            ' counts as level. When the two ends are level a straight line is drawn, since a
            ' three-point arc needs a third point off that line.
            If Math.Round(CfWaistPt.Y, 3) = Math.Round(FSideWaist.Y, 3) Then
                'Straight line
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                AddLineBP(dpP0, FSideWaist)
                gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            Else
                'small arc on the natural waistline
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                ' The middle arc point sits 3 units in and 0.01 below the waist, giving a very
                ' shallow curve. The waist length is then the arc length, not the chord.
                dpP1.X = -3
                dpP1.Y = CfWaistPt.Y - 0.01

                AddArcBP(dpP0, dpP1, FSideWaist)

                gdFWaistLength = LENGTHOFARC(dpP0, dpP1, FSideWaist)
            End If

            ' A side button closure (21) shows the side seam as markings. Other closures draw it
            ' as a plain line.
            Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    'Just a line because the style line
                    'is not needed to show side closure.
                    AddLineBP(FSideWaist, FSideHip)
            End Select

            'The little "ell" shaped piece below the hip lines.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'This rectangle marks the point of the style.
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y

            FilledRectangleMarking(FSideHip)

            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Now create the grain lines. 
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            If udtStyle.LClosure = 21 Then                 '- Button closure
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt,
                        FGrain, FHem, Ss, Inseam)

            If (udtStyle.PantsHemline = 5) Then      '-Rolled cuff
                Select Case udtStyle.PantLegStyle
                    Case 2             'Jeans
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 _
                            + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth _
                            + udtSetting.SsDrop

                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth _
                            + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)

                End Select

            Else
                ' Style P1100-W gets no front hemline when it has no rolled cuff.
                If udtStyle.StyleName <> "P1100-W" Then       '- No "hemline".
                    DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam,
                FCrotchExt, FCrotchPt)
                End If
            End If

            'if seating dart checked
            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            'These wear darts (seat darts) are actually small v-neck darts. This
            'means the top line starts at the side hip, with the bottom line
            'about 1/4 in. from the hip.
            'Seated front hip dart **
            If udtMeas.SeatedFigure Then     '-Seated figure**
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            ' --------------Fly Closure - CHECKED----------------
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            'Add seam allowances
            If udtSetting.SeamAll > 0# Then
                AddSeams(108, colLFront, True)
            End If

            'Add part name and make grain lines "solid"
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    '****************************************************************************************
    '*   Name:                   PullOnPantsBack
    '*   Description:            
    '*   Calculations:           
    '****************************************************************************************
    Friend Sub PullOnPantsBack()
        'For all elastic waistline patterns.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
               FMidHip, BMidHip, FSideHip, BSideHip,
               FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
               FWaist, BWaist, FGrain, BGrain, FHem, BHem,
               FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        'Create the standard dart.
        BDart = 0.5

        SlackBackPantLength(Ss, Inseam)

        'Add the back knee, grain line and side seam.
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt,
                BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' As on the front, the back side waist is squared above the side hip only after
        ' GetBackKneeLine has used the original point.
        BSideWaist.X = BSideHip.X

        ' The wild cut replaces CbWaistPt, the arc helper point and BSideWaist with results of
        ' LinePt from BSideHip at -gdWildCutAngle. Each call receives that point's current
        ' distance from BSideHip.
        If udtStyle.WildCut Then
            'PATTERN ONLY

            dAngle = DEG2RAD(gdWildCutAngle)

            'Now draw a line from "CbWaist" The top line of the dart to the "side waist".
            LegLength = LINELENGTH(BSideHip, CbWaistPt)

            ' CbWaistPt is both input and output here. Later steps, including the crotch line and
            ' button closure, use the replaced value.
            LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)

            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = CbWaistPt.Y

            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, -dAngle, dpP1)

            'On the side waist the dart is 1/2 the size of the standard dart.
            'First draw a line from the side hip to the waist. "Big end is up"(long end on top).

            LegLength = LINELENGTH(BSideHip, BSideWaist)

            LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)

            'Add a line from the side waist to the "cut on waist".
            'Add the side line
            AddLineBP(CbWaistPt, BSideWaist)

            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select
        Else
            ' Same 3-decimal level test as the front waist: level ends get a straight line,
            ' otherwise an arc through a point 3 units in from the body width.
            If Math.Round(CbWaistPt.Y, 3) = Math.Round(BSideWaist.Y, 3) Then
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Else
                'small arc on the natural waistline
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = CbWaistPt.Y

                AddArcBP(CbWaistPt, dpP1, BSideWaist)

                gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)
            End If

            Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    'Just a line because the style line
                    'is not needed to show side closure.
                    AddLineBP(BSideWaist, BSideHip)
            End Select
        End If

        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'Now create the grain lines. 
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'Add the back crotch line from the side hip to the back crotch.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = 21 Then                 '- Button closure
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        'Add the side seams.
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt,
                BGrain, BHem, Ss, Inseam)

        If udtStyle.PantsHemline = 5 Then      '-Rolled cuff
            Select Case udtStyle.PantLegStyle
                Case 2             'Jeans
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    RolledCuff(dpP0, Ss, BCrotchPt, Inseam)
                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                    dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)

            End Select

        Else
            ' The same style-name exception applies to the back hemline.
            If udtStyle.StyleName <> "P1100-W" Then       '- No "hemline".
                DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            End If
        End If

        'This wear dart (seat darts) is actually a small v-neck dart. This
        '   means the top line starts at the side hip, with the bottom line
        '   about 1/4 in. from the hip.
        'Seated back hip dart **
        If udtMeas.SeatedFigure Then     '-Seated figure**
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        'Add seam allowances
        If udtSetting.SeamAll > 0# Then
            AddSeams(112, colLBack, True)
        End If

        ' The back label placement matches HipHuggersBack: X = -(gdBodyWidth - 2), 2 units below
        ' the centre-back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    '****************************************************************************************
    '*   Name:                   YokeJeans
    '*   Description:
    '*   Calculations:
    '****************************************************************************************
    Friend Sub YokeJeans()

        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
               FMidHip, BMidHip, FSideHip, BSideHip,
               FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
               FWaist, BWaist, FGrain, BGrain, FHem, BHem,
               FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip,
                    FCrotchPt, FGrain, FHem, Ss, Inseam,
                    SsAtKnee, InseamAtKnee)

            'Create the ellipse shape with 2 arcs.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            AddLineBP(FSideWaist, CfWaistPt)

            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y

            FilledRectangleMarking(FSideHip)

            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Now create the grain lines.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt,
            FGrain, FHem, Ss, Inseam)

            If udtStyle.PantsHemline = 5 Then      '-Rolled cuff
                Select Case udtStyle.PantLegStyle
                    Case 2             'Cargo pants
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt

                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 _
                            + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth _
                            + udtSetting.SsDrop

                        ' Unlike the other subs, this X subtracts half the hem width. Only dpP0 is
                        ' passed to StraightLegRolledCuff.
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 _
                            + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth _
                            + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)

                End Select

            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam,
                FCrotchExt, FCrotchPt)
            End If

            'if seating dart checked

            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            ' --------------Fly Closure - CHECKED----------------
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            'Add seam allowances
            If udtSetting.SeamAll > 0# Then
                AddSeams(108, colLFront, True)
            End If

            'Add part name and make grain lines "solid"
            dpP0.X = FSideHip.X / 2
            ' This label sits 4 units below the waist, one less than in HipHuggers.
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Module
