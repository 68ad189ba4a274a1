' Draws pant pattern pieces into the active CAD drawing: a princess-seam elastic-waist front split
' into Front and Side Front, the matching Back and Side Back, and a one-piece contoured front.
' Each routine first fills shared points by calling GetPantDimensions, then the pant-length
' routine, then the knee-line routine, in that order, because each step uses points from the one
' before. It then places the dart or princess-seam points, draws lines and arcs on numbered
' layers, and stores waist, crotch and knee lengths in shared variables. Seams are added when
' SeamAll is above zero. For the princess pieces, SeparatePieces then moves the layers apart. The
' front and back routines reuse the same scratch points (dpP0, dpP1, DartPt1, RDart1, LDart1, Ss,
' Inseam, LegLength), so each routine recomputes them and never relies on values left by another
' routine.
Option Explicit On
Imports System
Imports System.Math
Imports DevExpress.XtraEditors

Partial Module modSlackStyles
	''' <summary>
    ''' Draw the slack pant.
    ''' </summary>
    Friend Sub PrincessSeamPantElasticFront()
        ' Any exception stops the rest of the drawing and is reported through GeneralError with
        ' this procedure's name; lines already added to the layers are left in place.
        Try

            ' Fills the waist, hip, crotch, grain and hem values for front and back in one call;
            ' every point placed later in this routine derives from these, so this call must come
            ' first.
            GetPantDimensions(CfWaistPt, CbWaistPt, _
                FSideWaist, BSideWaist, _
                FMidHip, BMidHip, _
                FSideHip, BSideHip, _
                FCrotchPt, BCrotchPt, _
                FMidCrotch, BMidCrotch, _
                FWaist, BWaist, _
                FGrain, BGrain, _
                FHem, BHem, _
                FCrotchExt, BCrotchExt, _
                FDart, BDart, SDart)

            ' Sets Ss and Inseam; Ss.Y serves below as the hem level for the princess seam, the
            ' grainline ends and FCenterHem.
            SlackFrontPantLength(Ss, Inseam)

            ' Needs Ss and Inseam from the length call, so it must follow it; it returns SsAtKnee
            ' and InseamAtKnee, which are used for the two kneelines.
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, _
                Inseam, SsAtKnee, InseamAtKnee)

            ' For a jumpsuit, ULength picks the dart placement: 0 builds a real dart with width, 3
            ' lines the legs up with the empire dart X values, and any other value uses the same
            ' single-line placement as pants.
            If giGarmentType = 5 Then       'Jumpsuit.
                If udtStyle.ULength = 0 Then
                    GetFrontDartPoint(DartPt1, dpP0)

                    ' The width is split evenly about DartPt1, so a width of 1.5 puts RDart1 at
                    ' DartPt1.X + 0.75 and LDart1 at DartPt1.X - 0.75.
                    Dim x As Double = GetFrontDartWidth(FWaist, Math.Abs(FSideHip.X))
                    If x <> 0 Then x /= 2
                    RDart1.X = DartPt1.X + x
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = DartPt1.X - x
                    LDart1.Y = RDart1.Y
                    ' Y decreases toward the hem (the hip sits at waist Y minus HipDepth), so the
                    ' dart point lies LFDartLength below the waist.
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                ElseIf udtStyle.ULength = 3 Then
                    GetFrontDartPoint(DartPt1, dpP0)
                    RDart1.X = gdpEmpireFRDart.X
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = gdpEmpireFLDart.X
                    LDart1.Y = RDart1.Y
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                Else
                    ' Both dart legs and the point share the located X, so the "dart" has no
                    ' width; it is the straight princess line that divides Front from Side Front.
                    Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = RDart1.X
                    LDart1.Y = RDart1.Y
                    DartPt1.X = RDart1.X
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                End If                
            Else            'Pants.
                Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
                RDart1.Y = CfWaistPt.Y
                LDart1.X = RDart1.X
                LDart1.Y = RDart1.Y
                DartPt1.X = RDart1.X
                DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
            End If

            'Locate the points and draw a line for the FRONT:
            'Waistline to SideSeam.
            FSideWaist.X = FSideHip.X
            ' Giving FSideWaist the hip X makes the side seam drawn later from FSideWaist to
            ' FSideHip vertical; FMidSideHip sits 0.25 above the hip line at that X.
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25
            'SideSeam to BottomHem.
            FCenterHem.X = RDart1.X
            ' FCenterHem marks where the princess line meets the hem level.
            FCenterHem.Y = Ss.Y


            ' Layer 108 carries the Front piece; its label, seams and separation below all use
            ' this number.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Gored waist styles 2, 3, 5 and 10 draw a casing from centre front to the princess
            ' line. Styles 1, 9 and 13 draw a plain waistline, and only they set gdFWaistLength,
            ' which spans the full waist to FSideWaist across both pieces. Any other value draws
            ' no front waistline here.
            Select Case udtStyle.LWaist
                Case 2, 3, 5, 10
                    'Goreline.
                    DrawPantsGoredFrontCasing(CfWaistPt, FSideWaist, RDart1)
                Case 1, 9, 13
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' Re-selected so the princess line goes on layer 108 whichever waist branch ran.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            'CROTCH ARC
            'Find Crotch Point.
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            dpP1.X = RDart1.X
            dpP1.Y = FSideHip.Y

            'Calculate Crotch Length
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' LegLength is scratch here and holds the curved crotch length. gdFCrotchLength adds
            ' the straight centre-front segment to it, so 7 + 4.5 gives 11.5.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Closure 9 pairs with CutOnFlyFront below, so centre front becomes a marking instead
            ' of a cut line.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'VERT SIDE SEAM
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            ' Continues the princess line straight down from DartPt1 to the hem level at the same
            ' X.
            AddLineBP(DartPt1, dpP1)


            ' Kneelines are drawn only when the finished length exceeds KneeDepth minus crotch
            ' depth; with KneeDepth 22 and crotch depth 10, a length above 12 qualifies.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                'Kneeline.
                dpP0.X = DartPt1.X
                ' The knee height is measured from the side waist by KneeDepth and then raised by
                ' SsDrop.
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                DrawKneeline(dpP0, InseamAtKnee)

                gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)

            End If

            'GRAINLINE
            dpP0.X = DartPt1.X + 1
            ' The Front grainline runs 1 inside the princess line, from hip depth down to 2 above
            ' the hem level.
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = dpP0.X
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            ' For a seated figure, a centre line is drawn across the Front at hip level between
            ' FMidHip and the princess line, with guide markings 0.5 above and below it.
            If udtMeas.SeatedFigure = True Then
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1)

            End If

            ' Layer 109 carries the Side Front. Its waist edge is drawn only for plain waist
            ' styles 1, 9 and 13; gored styles leave it open.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            Select Case udtStyle.LWaist
                Case 1, 9, 13
                    AddLineBP(FSideWaist, LDart1)
            End Select
            AddLineBP(LDart1, DartPt1)

            FilledCircleMarking(DartPt1)

            ' Closure 21 pairs with FrontSideButtonClosure below, so the side seam above the hip
            ' becomes a marking.
            Select Case udtStyle.LClosure
                Case 21
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select

            dpP0.X = LDart1.X
            dpP0.Y = FSideHip.Y

            ' The rectangle marks the side hip point. The short segment after it has a length of 1
            ' + HipShape, so HipShape 0.5 gives 1.5.
            FilledRectangleMarking(FSideHip)
            'Drop down from hipline to waistline.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'HEMLINE
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y

            ' Side Front gets its own copy of the princess line, so each layer is complete when
            ' SeparatePieces moves the layers apart.
            AddLineBP(DartPt1, dpP1)


            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                'Kneeline.
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                ' Side Front kneeline, from the side-seam knee point to the princess line at the
                ' same knee height used on the Front.
                DrawKneeline(SsAtKnee, dpP1)

                'Add width offset to width of leg to Kneeline if is not on seatline.
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)

            End If


            'GRAINLINE
            dpP0.X = FSideHip.X + (FGrain - 2)
            ' The Side Front grainline is placed FGrain - 2 from the side hip; the Front used 1
            ' inside the princess line instead.
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth

            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            ' Draws the leg's outer seams from the princess-seam point, the hip, crotch and grain
            ' values, and the hem-level points Ss and Inseam.
            DrawPrincessPantsFrontSSInseam(DartPt1, DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, _
                FHem, Ss, Inseam)

            ' Leg styles 1, 2 and 5 get a flared hem; the other styles keep the straight hem drawn
            ' above.
            Select Case udtStyle.PantLegStyle

                Case 1, 2, 5
                    'Draw cuff's flare.
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)

            End Select

            dpP0.X = FSideHip.X + (FGrain + 0.5)
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1.0)
            ' gsPieceName is shared state read by the text routines, so it must be set before each
            ' call. Front gets style text, while Side Front gets plain text.
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1.0)
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)

            ' The seated-figure tuck and hip dart are drawn after the outlines, using the princess
            ' point and the side hip.
            If udtMeas.SeatedFigure = True Then DrawPantsCrotchTuck(DartPt1, FSideHip)
            If udtMeas.SeatedFigure = True Then DrawFrontHipDart(FSideWaist, FSideHip)
            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            ' Seams are added per layer after all of that layer's lines exist, and only when
            ' SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            ' For a jumpsuit, ULength picks how far the pieces move: 1 or 3 adds 3 past the waist,
            ' 2 adds 7, and other values use the waist alone. With CfWaistPt.Y = 10, ULength 2
            ' gives Y = -17. Side Front is shifted 4 further in X than Front.
            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 1, 3
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.Y = -CfWaistPt.Y
                    End Select
                    dpP0.X = 0
                    SeparatePieces(108, dpP0)

                    dpP0.X = -4
                    SeparatePieces(109, dpP0)
                    ' Stores the negated centre-front waist Y in the shared gdSloperYOffset.
                    gdSloperYOffset = -CfWaistPt.Y

                    ' For ULength 0, the two pieces are moved from layers 108 and 109 to layers
                    ' 100 and 102.
                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(108, 100)
                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(109, 102)
                ' For pants, only Side Front moves, by -4 in X; Front stays where it was drawn.
                Case Else
                    dpP0.X = -4
                    dpP0.Y = 0
                    SeparatePieces(109, dpP0)
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draw the slack back pant.
    ''' </summary>
    Friend Sub PrincessSeamPantElasticBack()
        ' The back uses the B values and CbWaistPt from the same call that also feeds the front
        ' routines.
        GetPantDimensions(CfWaistPt, CbWaistPt, _
                FSideWaist, BSideWaist, _
                FMidHip, BMidHip, _
                FSideHip, BSideHip, _
                FCrotchPt, BCrotchPt, _
                FMidCrotch, BMidCrotch, _
                FWaist, BWaist, _
                FGrain, BGrain, _
                FHem, BHem, _
                FCrotchExt, BCrotchExt, _
                FDart, BDart, SDart)
        
        ' Overwrites the shared Ss and Inseam with back values, replacing any left by the front
        ' routine.
        SlackBackPantLength(Ss, Inseam)

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)


        ' Mirrors the front. Here LDart1 takes the located point and the legs are set in the
        ' opposite order, while the ULength cases match the front.
        If giGarmentType = 5 Then       'Jumpsuit.
            If udtStyle.ULength = 0 Then
                GetBackDartPoint(DartPt1, dpP0)
                ' The back hip width comes from gdBodyWidth minus the absolute side-hip X; for
                ' example, 20 and -9 give 11. The result is halved about DartPt1.
                Dim x As Double = GetBackDartWidth(BWaist, gdBodyWidth - Math.Abs(BSideHip.X))
                If x <> 0 Then x /= 2

                LDart1.X = DartPt1.X - x
                LDart1.Y = CbWaistPt.Y
                RDart1.X = DartPt1.X + x
                RDart1.Y = LDart1.Y
                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
            ElseIf udtStyle.ULength = 3 Then
                GetBackDartPoint(DartPt1, dpP0)
                RDart1.X = gdpEmpireBRDart.X
                RDart1.Y = CbWaistPt.Y
                LDart1.X = gdpEmpireBLDart.X
                LDart1.Y = RDart1.Y
                DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
            Else
                Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
                LDart1.Y = CbWaistPt.Y
                RDart1.X = LDart1.X
                RDart1.Y = LDart1.Y
                DartPt1.X = RDart1.X
                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
            End If
        Else            'Pants
            ' For the back, the located point goes into LDart1, the leg on the centre-back side,
            ' and RDart1 copies it so the princess line has no width.
            Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
            LDart1.Y = CbWaistPt.Y
            RDart1.X = LDart1.X
            RDart1.Y = LDart1.Y
            DartPt1.X = RDart1.X
            DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
        End If

        ' Vertical side seam and the mid-side hip point, as on the front.
        BSideWaist.X = BSideHip.X
        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        BCenterHem.X = LDart1.X

        BCenterHem.Y = Ss.Y

        ' Layer 112 carries the Back piece and layer 113 the Side Back.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case udtStyle.LWaist
            Case 2, 3, 5, 10
                'Goreline
                DrawPantsGoredBackCasing(CbWaistPt, BSideWaist, LDart1)
            Case 1, 9, 13
                AddLineBP(CbWaistPt, LDart1)
                ' Like the front, the recorded length runs from centre back to the side waist,
                ' across both back pieces.
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select


        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        AddLineBP(LDart1, DartPt1)

        'VERT SIDE SEAM
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y

        dpP1.X = LDart1.X
        dpP1.Y = BSideHip.Y

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        ' The Back's princess line, running from DartPt1 straight down to the hem level.
        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            'Kneeline.
            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            DrawBackKneeline(InseamAtKnee, dpP1)

            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If

        'BCROTCH ARC
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' LegLength again holds the curve length. Unlike the front, the centre back is always
        ' drawn as a solid line, whatever the closure.
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'GRAINLINE
        dpP0.X = BSideHip.X - (BGrain + 2)
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        ' Side Back layer; its waist edge is drawn only for plain waist styles 1, 9 and 13.
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        Select Case udtStyle.LWaist
            Case 1, 9, 13
                AddLineBP(BSideWaist, RDart1)
        End Select

        Select Case udtStyle.LClosure
            Case 21
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select



        dpP0.X = RDart1.X
        dpP0.Y = BSideHip.Y

        FilledRectangleMarking(BSideHip)

        AddLineBP(RDart1, DartPt1)

        ' The Side Back marks its princess point with a rectangle, where the Side Front uses a
        ' circle.
        FilledRectangleMarking(DartPt1)

        'Drop down from hipline to waistline.
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)


        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y

        ' Side Back gets its own copy of the princess line, as on the front.
        AddLineBP(DartPt1, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            'Offset Kneeline drop to draw the KneeLine from waistline plus hemdrop to seatline.
            dpP0.X = DartPt1.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(SsAtKnee, dpP0)
            ' Adds the Side Back span to give the total back knee width.
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        'GRAINLINE
        dpP0.X = BSideHip.X - (BGrain - 2)
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - (BGrain - 2)
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        DrawPrincessPantsBackSSInseam(DartPt1, DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, _
                BHem, Ss, Inseam)


        ' The flared back hem is drawn only when seams are on, and it starts from BCenterHem.
        If udtStyle.PantLegStyle = 1 Or udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 5 Then
            'Draw cuff's flare.
            'Draw right side only.
            If udtSetting.SeamAll > 0 Then DrawPrincessPantsBackHemline(BCenterHem, Ss, Inseam, BSideHip)

        End If

        If udtMeas.SeatedFigure = True Then DrawBackHipDart(BSideWaist, BSideHip)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        ' Labels are placed from gdBodyWidth, so the Back label sits 3 units further out than the
        ' Side Back label.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 113)

        ' Jumpsuit offsets come from gdBackXOffset. gdSideBackXOffset is reassigned only for
        ' ULength 1 to 3; for other values it keeps its existing value. For pants, both back
        ' pieces are placed relative to FSideHip.X.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                    Case 1, 3
                        dpP0.X = gdBackXOffset - 3
                        dpP0.Y = -(CfWaistPt.Y + 3)
                        gdSideBackXOffset = gdBackXOffset
                    Case 2
                        dpP0.X = gdBackXOffset - 3
                        dpP0.Y = -(CfWaistPt.Y + 7)
                        gdSideBackXOffset = gdBackXOffset
                    Case Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -CfWaistPt.Y
                End Select
                SeparatePieces(112, dpP0)
                dpP0.X = gdSideBackXOffset
                SeparatePieces(113, dpP0)

                ' For ULength 0, the back pieces are moved from layers 112 and 113 to layers 104
                ' and 105.
                If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(112, 104)
                If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(113, 105)
            Case Else
                dpP0.X = FSideHip.X - 3
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
                dpP0.X = FSideHip.X
                dpP0.Y = 0
                SeparatePieces(113, dpP0)
        End Select
    End Sub
    ''' <summary>
    ''' Draw the fitted pant.
    ''' </summary>
    Friend Sub ContourPantFront()
        Try
            ' The contoured front is a single piece, so everything in this routine goes on layer
            ' 108.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, _
                    FSideWaist, BSideWaist, _
                    FMidHip, BMidHip, _
                    FSideHip, BSideHip, _
                    FCrotchPt, BCrotchPt, _
                    FMidCrotch, BMidCrotch, _
                    FWaist, BWaist, _
                    FGrain, BGrain, _
                    FHem, BHem, _
                    FCrotchExt, BCrotchExt, _
                    FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, _
                InseamAtKnee)

            ' NumFWaistDarts picks 0 to 3 waist darts. Only the no-dart case draws the plain waist
            ' and sets gdFWaistLength; values above 3 draw no waistline.
            Select Case udtStyle.NumFWaistDarts
                Case 0
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 1
                    DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                Case 2
                    DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case 3
                    DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, _
                                     DartPt2, RDart3, LDart3, DartPt3)
            End Select

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25

            ' The side from waist to hip is an arc through a point 0.25 above the hip at the hip
            ' X.
            AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y

            'HIPLINE
            FilledRectangleMarking(FSideHip)
            'Drop down from hipline to waistline.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)


            ' With a single piece, one kneeline from the inseam to the side seam gives the whole
            ' knee width.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                'Kneeline.
                DrawKneeline(InseamAtKnee, SsAtKnee)

                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'GRAINLINE
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y

            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            'CROTCH ARC
            'Crotch Arc.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            'Calculate Crotch Length
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                    Case 9
                        DrawMarkings(CfWaistPt, FMidHip)
                    Case Else
                        AddLineBP(CfWaistPt, FMidHip)
            End Select
            ' The crotch total is taken here, before LegLength is reused below as a scratch
            ' distance.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'VERT SIDE SEAM
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            ' The side-seam knee point lies half the hem plus KneeCir toward the side from the
            ' grainline. With FSideHip.X 0, FGrain 5, FHem 8 and KneeCir 0.5, that is X = 0.5.
            dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            'Kneeline has to be offset for the crotch length bottom dart.
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            ' Ss is swung about the knee point by the angle for half of PantFlare while keeping
            ' its distance, so the hem end moves sideways. The inseam below uses the opposite
            ' sign, so the two legs flare apart.
            dAngle = INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
            LegLength = LINELENGTH(Ss, dpP0)
            LinePt(dpP0, Ss, LegLength, -dAngle, Ss)

            AddLineBP(dpP0, Ss)

            'Hemline arc line.
            dpP0.X = FCrotchExt
            ' The inseam-side arc runs from the crotch extension at crotch height, through a point
            ' 0.25 above the knee, to the inseam knee point. With the numbers above, that point is
            ' at X = 9.5.
            dpP0.Y = FCrotchPt.Y

            dpP1.X = FSideHip.X + FGrain + (FHem / 2) + (udtSetting.KneeCir)
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25

            'The Hem is divided by two because it is a flare based on a pure cylindrical shape.
            'Any other shape is a geometric variation of the cylinder, falling away from it as it tapers.
            'The Hem is divided by two in order to add half the Hem to the crotch side of the vertical
            'Crotch length. This point, Crotch Ext, adds an important to the Slack and Fitted pant.
            dpP2.X = FSideHip.X + FGrain + (FHem / 2) + (udtSetting.KneeCir)
            dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = FSideHip.X + FGrain + (FHem / 2) + (udtSetting.KneeCir)
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dAngle = INCHtoRAD(Inseam, dpP1, udtSetting.PantFlare / 2)
            LegLength = LINELENGTH(Inseam, dpP1)
            LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)

            AddLineBP(Inseam, dpP1)

            'Inseam arc.
            dpP1.X = Inseam.X - 1
            ' The hem arc joins Ss to Inseam through a point 1 left of and 0.5 above the inseam
            ' end.
            dpP1.Y = Inseam.Y + 0.5
            AddArcBP(Ss, dpP1, Inseam)

            ' Here the seated-figure tuck is anchored at FMidHip, because this piece has no
            ' princess point.
            If udtMeas.SeatedFigure = True Then DrawPantsCrotchTuck(FMidHip, FSideHip)
            If udtMeas.SeatedFigure = True Then DrawFrontHipDart(FSideWaist, FSideHip)

            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The label is placed at half the side hip X, just below the dart length from the
            ' waist.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1.0)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
End Module
