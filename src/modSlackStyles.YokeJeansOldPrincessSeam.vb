' Drafts the back leg pieces for jeans and princess-seamed slacks by computing pattern points,
' drawing lines and arcs onto numbered CAD layers and then moving each finished piece to its own
' spot. Each routine first calls GetPantDimensions to refill the shared module-level points
' (waist, hip, crotch, grain and hem values), so results from an earlier draft are replaced at the
' start. YokeJeansBack cuts the back below a yoke line and stores BackYokePt, YokeSideWaist and
' gdYokeLength, then calls JeansYoke, which needs those three values because GetPantDimensions
' does not reset them. Lengths measured along the way are left in shared fields such as
' gdBCrotchLength, gdBWaistLength and gdFWaistLength.
Option Strict Off
Option Explicit On

Partial Module modSlackStyles
#Region "Slacks Patterns"

    ' Note: also used for jeans which have side yoke that is a separate pattern piece.
    Friend Sub YokeJeansBack()
        'jeans may have a back yoke.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip,
            FSideHip, BSideHip,
            FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
            FHem, BHem,
            FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        modSlackStyles.GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss,
            Inseam,
            SsAtKnee, InseamAtKnee)

        'The top part of the waist is a front dart only so we draw it all at once
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 1 / 4
        ' Lifting the middle point a quarter unit above the hip keeps the side seam a shallow
        ' curve rather than a straight line, and YokeSideWaist is taken from that arc with 1.5 as
        ' the offset argument.
        LocatePtArc(BSideWaist, dpP1, BSideHip, 1.5, YokeSideWaist)
        LegLength = LINELENGTH(CbWaistPt, BMidHip)
        Locate(CbWaistPt, BMidHip, LegLength / 3, BackYokePt)

        AddArcBP(BSideHip, dpP1, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)
        ' JeansYoke reads this stored length so that its lower edge matches the seam drawn here.
        gdYokeLength = LINELENGTH(BackYokePt, YokeSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1) 'to make tailors rule correct

        'title and ease lines
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        FilledRectangleMarking(BSideHip)
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        ' The grainline runs from hip level to 2 units past Ss.Y and is offset from the side hip
        ' by BGrain.
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' A knee line is drawn only when the finished length reaches past the knee measured from
        ' the crotch; with KneeDepth 23 and crotch depth 10, a finished length of 12 skips it.
        ' When it is skipped, gdBKneeWidth keeps whatever value it already held.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        'add crotch curve  --- easy with new function
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        ' The center back is drawn only from BMidHip up to the yoke line, because the yoke piece
        ' supplies the part above it.
        AddLineBP(BMidHip, BackYokePt)
        ' The crotch length still measures from the waist, so it includes the yoke's share of the
        ' center back plus the curve length found just above.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'cuff or hemline
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt,
            BGrain, BHem, Ss, Inseam)
        ' Hemline style 5 gives a cuff: leg style 2 uses the rolled cuff between the hip extension
        ' and the crotch point, and styles 1 and 4 use the straight-leg version. Any other leg
        ' style under hemline 5 gets no hem here.
        If udtStyle.PantsHemline = 5 Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    'rolled bottom
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        'label the side back piece
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 7.0#
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0
        ' The back is placed at the front side hip X with no vertical offset; the yoke uses the
        ' same X but a Y of 3, so the two pieces do not overlap.
        SeparatePieces(112, dpP0)

        JeansYoke()
    End Sub
    Friend Sub JeansYoke()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip,
            FSideHip, BSideHip, FCrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem,
            FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' The back dart legs and dart point are recalculated here because the yoke closes that
        ' dart instead of drawing it.
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        'The top part of the waist is a front dart only so we draw it all at once
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        ' The dart is closed by turning the side waist and yoke side points about the dart point
        ' by the dart's own angle, so the yoke waist has no dart gap. LinePt keeps each point's
        ' distance from DartPt1 and changes only its direction.
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)
        AddLineBP(CbWaistPt, BackYokePt)
        LegLength = LINELENGTH(DartPt1, BSideWaist)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
        LegLength = LINELENGTH(DartPt1, YokeSideWaist)
        LinePt(DartPt1, YokeSideWaist, LegLength, dAngle, YokeSideWaist)
        ' After the rotation YokeSideWaist may lie at a different distance from BackYokePt, so it
        ' is placed again at gdYokeLength from BackYokePt to keep the yoke seam equal to the one
        ' on the back piece.
        Locate(BackYokePt, YokeSideWaist, gdYokeLength, YokeSideWaist)

        dpP0.X = CbWaistPt.X + 0.25
        dpP0.Y = CbWaistPt.Y
        ' The waist curve passes through a point a quarter unit inward from the center back, and
        ' its length becomes gdBWaistLength, which no longer includes the closed dart.
        AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)

        ' BSideWaist and YokeSideWaist now hold the rotated values, so any code that runs after
        ' this routine sees the yoke positions and not the original side points.
        AddLineBP(BSideWaist, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)

        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Jeans Yoke"
        DrawText(dpP0, 132)

        dpP0.X = FSideHip.X
        dpP0.Y = 3
        SeparatePieces(132, dpP0)
    End Sub
    Friend Sub PrincessSeamPantFrontOLD()
        Try
            ' Any error in this routine is passed to GeneralError along with the routine's name
            ' instead of being thrown to the caller.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip,
                FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist,
                FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
            ' Waist style 3 closes the dart by moving both dart legs onto the dart point's X,
            ' places the center front at X 0 and makes the side waist sit straight above the side
            ' hip.
            If udtStyle.LWaist = 3 Then
                RDart1.X = DartPt1.X
                LDart1.X = DartPt1.X
                CfWaistPt.X = 0
                FSideWaist.X = FSideHip.X
            End If
            'center front piece
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' The center front piece runs from the waist to the inner dart leg and down to the
            ' dart point, and then goes straight down to hem level at the dart point's X, which
            ' forms the princess seam.
            AddLineBP(CfWaistPt, RDart1)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            'add delta crotch  --- easy with new function
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            ' The front crotch length is the straight center front from the waist to BMidHip plus
            ' the length of the crotch curve.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            'add grain and title lines
            dpP0.X = DartPt1.X
            ' The knee level is KneeDepth below the side waist, raised by SsDrop. The knee line on
            ' the center piece starts at the princess seam and runs out to half the hem plus
            ' KneeCir past the grain.
            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                dpP1.X = FSideHip.X + (FGrain + (FHem / 2)) + udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, dpP1)
            End If
            ' The circle marks the princess seam at knee level, and it is drawn even when the knee
            ' line is not.
            CircleMarking(dpP0)
            ' Center front grainline sits 2 units to the center-front side of the leg's grain
            ' position, starting at hip depth.
            dpP0.X = FSideHip.X + (FGrain + 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain + 2)
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            'draw the side front piece
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            AddLineBP(LDart1, FSideWaist)
            LegLength = LINELENGTH(CfWaistPt, RDart1)
            ' The front waist length adds only the two waist segments, center front to inner dart
            ' leg and outer dart leg to side, so the dart intake is left out.
            gdFWaistLength = LegLength + LINELENGTH(LDart1, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' Waist style 3 already put the side waist directly above the hip, so a straight side
            ' line is used. Other styles use an arc bulged a quarter unit above the hip.
            Select Case udtStyle.LWaist
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                ' This knee line runs the other way from the center piece's, starting from the
                ' outer edge, which is half the hem plus KneeCir inside the grain, and ending at
                ' the princess seam.
                dpP0.X = FSideHip.X + (FGrain - (FHem / 2)) - udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, dpP1)
            End If
            CircleMarking(dpP1)
            ' Side front grainline sits 2 units to the side-seam side of the grain, mirroring the
            ' center front one.
            dpP0.X = FSideHip.X + (FGrain - 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'The DrawPrincessPantsFrontSSInseam sub draws the line for the princess seam and the side of the side front
            DrawPrincessPantsFrontSSInseam(DartPt1, DartPt1, FSideHip, FSideWaist,
               FCrotchExt, FCrotchPt,
               FGrain, FHem, Ss, Inseam)
            'if we have either a straight leg or a tapered leg
            Select Case udtStyle.PantLegStyle
                ' Leg styles 1, 2 and 5 get a princess hemline; other leg styles are left without
                ' one here.
                Case 1, 2, 5 'either tapered or straight leg
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam,
                        FCrotchExt, FCrotchPt)
            End Select

            'label the side front piece
            dpP0.X = FSideHip.X + (FGrain + 1 / 2)
            ' Both labels sit one unit below the front dart length, measured down from the center
            ' front waist.
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            ' Only garment type 5 moves the center front piece, shifting it down by the waist
            ' height plus 3 for ULength 1, plus 7 for ULength 2, or plus 0 otherwise. With
            ' CfWaistPt.Y at 10 and ULength 2 the offset is -17, and the waist height is kept in
            ' gdSloperYOffset.
            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 1
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = -CfWaistPt.Y
                    End Select
                    SeparatePieces(108, dpP0)
                    gdSloperYOffset = CfWaistPt.Y
            End Select

            ' The side front is always moved 3 units left, and it uses the same ULength vertical
            ' offsets when the garment type is 5.
            Select Case giGarmentType
                Case 5
                    Select Case udtStyle.ULength
                        Case 1
                            dpP0.X = -3
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2
                            dpP0.X = -3
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.X = -3
                            dpP0.Y = -CfWaistPt.Y
                    End Select
                Case Else
                    dpP0.X = -3
                    dpP0.Y = 0
            End Select
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    Friend Sub PrincessSeamPantBackOLD()
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip,
            FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch,
            BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt,
            FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)

        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)
        ' Waist styles 3 and 4 close the back dart, put the center back at minus gdBodyWidth and
        ' line up the side waist with the side hip.
        If udtStyle.LWaist = 3 Or udtStyle.LWaist = 4 Then
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X
            CbWaistPt.X = -gdBodyWidth
            BSideWaist.X = BSideHip.X
        End If
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        ' When WildCut is set, the center back waist, the outer dart leg and the dart point are
        ' turned about the side hip by minus gdWildCutAngle. dAngle is set only on this path and
        ' is used again below for the side back, so both pieces turn by the same amount.
        If udtStyle.WildCut Then
            dAngle = DEG2RAD(gdWildCutAngle)
            LegLength = LINELENGTH(BSideHip, CbWaistPt)
            LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
            LegLength = LINELENGTH(BSideHip, LDart1)
            LinePt(BSideHip, LDart1, LegLength, -dAngle, LDart1)
            LegLength = LINELENGTH(BSideHip, DartPt1)
            LinePt(BSideHip, DartPt1, LegLength, -dAngle, DartPt1)
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            AddLineBP(CbWaistPt, LDart1)
        Else
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            AddLineBP(CbWaistPt, LDart1)
        End If
        ' This vertical princess seam uses DartPt1 after any wild-cut rotation.
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP0.X = BSideHip.X - (BGrain + (BHem / 2)) - udtSetting.KneeCir
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawKneeline(dpP0, dpP1)
        End If
        ' When no knee line is drawn, dpP1 still holds the dart point X at hem level from above,
        ' so the marker lands at the bottom of the princess seam.
        FilledCircleMarking(dpP1)

        'add delta crotch  --- easy with new function
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        ' The back crotch length is the center back from the waist to BMidHip plus the crotch
        ' curve length.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'add grain and title lines

        dpP0.X = BSideHip.X - (BGrain + 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        ' The knee Y is computed once and reused for the side back knee line and its marker.
        Dim dBKneeY As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' For a wild cut, the inner dart leg and the side waist are turned by the same angle used
        ' for the back, and the side becomes a straight line to the hip.
        If udtStyle.WildCut Then
            LegLength = LINELENGTH(BSideHip, RDart1)
            LinePt(BSideHip, RDart1, LegLength, -dAngle, RDart1)
            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)
            AddLineBP(RDart1, BSideWaist)
            ' The back waist length adds the center back to outer dart leg segment and the inner
            ' dart leg to side waist segment, which leaves out the dart.
            gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)
            gdBWaistLength = gdBWaistLength + LINELENGTH(RDart1, BSideWaist)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            AddLineBP(BSideWaist, BSideHip)
        Else
            AddLineBP(RDart1, BSideWaist)
            gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)
            gdBWaistLength = gdBWaistLength + LINELENGTH(RDart1, BSideWaist)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' Styles 3 and 4 have the side waist straight above the hip, so a line is drawn; any
            ' other style curves through a point a quarter unit above the hip.
            Select Case udtStyle.LWaist
                Case 3, 4
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideHip, dpP1, BSideWaist)
            End Select
        End If
        FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        dpP0.X = DartPt1.X
        dpP0.Y = dBKneeY
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP1.X = BSideHip.X - (BGrain - (BHem / 2)) + udtSetting.KneeCir
            dpP1.Y = dBKneeY
            DrawKneeline(dpP0, dpP1)
        End If
        CircleMarking(dpP0)
        ' Side back grainline is 4 units from the grain position toward the side, while the back's
        ' is 2 units the other way.
        dpP0.X = BSideHip.X - (BGrain - 4)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain - 4)
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)
        DrawPrincessPantsBackSSInseam(DartPt1, DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt,
                BGrain, BHem, Ss, Inseam)

        'if we have either a straight leg or a tapered leg
        Select Case udtStyle.PantLegStyle
            ' As on the front, only leg styles 1, 2 and 5 get the princess hemline.
            Case 1, 2, 5 'either tapered or straight leg
                DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam, BSideHip)
        End Select

        'label the side back piece
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        ' Labels are placed from gdBodyWidth, at 1 and 4 units in from minus gdBodyWidth and 4
        ' below the center back waist.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 113)

        ' For garment type 5 both back pieces drop by the waist height plus 3 or 7 according to
        ' ULength, with the back 3 units left of the side back. Other types leave both at Y 0.
        Select Case giGarmentType
            Case 5
                Select Case udtStyle.ULength
                    Case 1
                        dpP0.X = FSideHip.X - 3
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2
                        dpP0.X = FSideHip.X - 3
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.X = FSideHip.X - 3
                        dpP0.Y = -CfWaistPt.Y
                End Select
                SeparatePieces(112, dpP0)

                Select Case udtStyle.ULength
                    Case 1
                        dpP0.X = FSideHip.X
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2
                        dpP0.X = FSideHip.X
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.X = FSideHip.X
                        dpP0.Y = -CfWaistPt.Y
                End Select
                SeparatePieces(113, dpP0)
            Case Else
                dpP0.X = FSideHip.X - 3
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
                dpP0.X = FSideHip.X
                dpP0.Y = 0
                SeparatePieces(113, dpP0)
        End Select
    End Sub
#End Region
End Module
