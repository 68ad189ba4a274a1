' Drafts pant pattern pieces into the active CAD drawing, one routine per piece, working on shared
' module-level points such as CfWaistPt, FSideHip, Ss and Inseam, plus the scratch points dpP0 and
' dpP1. Each routine calls GetPantDimensions, a leg-length routine and a knee-line routine before
' it draws anything. It then sets a layer and colour and adds lines, arcs and markings, and stores
' measured lengths in globals such as gdFWaistLength, gdFCrotchLength and the knee widths.
' Branches are chosen by the udtStyle, udtSetting and udtMeas records. The sailor front splits the
' front along a dart line into four pieces on layers 108, 109, 131 and 129, adds seams, then
' offsets the pieces; the boyfriend routines each draw a single front (108) or back (112) piece.
Partial Module modSlackStyles

    ''' <summary>
    ''' Every later step reads the points passed to GetPantDimensions, SlackFrontPantLength and
    ''' GetFrontKneeLine, so those three calls come first. The dart line then divides the front into
    ''' a front piece and a side front piece, and each piece gets a matching facing.
    ''' </summary>
    Friend Sub SailorPantFront()
        'Front Pant Template
        Try
            Dim Radius As Double

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'Dart
            RDart1.X = -udtSetting.FDartPosition
            RDart1.Y = CfWaistPt.Y
            LDart1.X = -udtSetting.FDartPosition
            LDart1.Y = CfWaistPt.Y
            DartPt1.X = RDart1.X
            DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)

            'Right part of dart
            Radius = 2
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            FilledCircleMarking(DartPt1)
            dpP0.X = RDart1.X - Radius
            dpP0.Y = RDart1.Y
            AddLineBP(dpP0, CfWaistPt)
            Dim CfDart As Double
            CfDart = LINELENGTH(CfWaistPt, dpP0)

            dpP1.X = RDart1.X - Radius
            dpP1.Y = DartPt1.Y + 1.0
            AddLineBP(dpP0, dpP1)
            AddLineBP(dpP1, DartPt1)

            ' The crotch curve's arc length plus the straight centre-front-to-mid-hip segment
            ' gives gdFCrotchLength. LegLength is only a scratch holder for the arc here.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' With closure 9 the centre front becomes a marking instead of a cut line, but it
            ' still counts toward the crotch length.
            Select Case udtStyle.LClosure
                Case 9 'Cut-on
                    'Draw draft line
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'Front Side Piece
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            ' The knee line is drawn only when the finished length reaches past the knee, measured
            ' from the crotch. Example: KneeDepth 22, gdCrotchDepth 10 and PantsFinLength 30 gives
            ' 30 > 12, so it is drawn. gdFKneeWidth starts with the front piece's span, and the
            ' side front span is added further down.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, InseamAtKnee)
                gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)
            End If

            ' The front piece's grainline is at FGrain + 2 from the side hip, and the side front
            ' uses FGrain - 2 below, so each piece gets its own grainline on either side of the
            ' base grain.
            dpP0.X = FSideHip.X + (FGrain + 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain + 2)
            dpP1.Y = Ss.Y + 2.0
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FSideHip.X + (FGrain + 0.5)
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
            ' Layer 109 starts the side front piece. LDart1 moves 0.5 toward positive X and stays
            ' moved for the rest of the routine, so the side front facing and SideFrontDart both
            ' use the shifted point.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            LDart1.X += 0.5
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = DartPt1.Y

            AddLineBP(LDart1, dpP0)
            AddLineBP(dpP0, DartPt1)

            FilledCircleMarking(DartPt1)
            AddLineBP(LDart1, FSideWaist)
            Dim SideFrontDart As Double
            ' SideFrontDart is the side front waist span from the shifted dart edge to the side
            ' waist. It is passed to SailorWaistband together with CfDart.
            SideFrontDart = LINELENGTH(LDart1, FSideWaist)

            ' The side hip curve passes through a point 0.25 above FSideHip. The straight side
            ' seam then drops 1 + HipShape below the hip.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            ' This uses the same knee test and height as the front piece, so gdFKneeWidth becomes
            ' the total of both pieces' knee spans.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(SsAtKnee, dpP1)
                gdFKneeWidth += LINELENGTH(SsAtKnee, dpP1)
            End If

            dpP0.X = FSideHip.X + (FGrain - 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            DrawPrincessPantsFrontSSInseam(DartPt1, DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' A hemline is drawn for the side front here only for leg styles 1, 2 and 5.
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5 'Boot
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
            End Select

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)
            ' SeparatePieces gets layer 109 with an offset of (-6, 0). It is called before the
            ' facings are drawn.
            dpP0.X = -6.0
            dpP0.Y = 0
            SeparatePieces(109, dpP0)

            ' Layer 131 is the side front facing. Its dart edge stops 1 below DartPt1, and its
            ' lower edge runs FacingWidth toward smaller X at that level.
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = DartPt1.Y
            AddLineBP(LDart1, dpP0)
            AddLineBP(dpP0, DartPt1)
            dpP0.X = DartPt1.X
            dpP0.Y = DartPt1.Y - 1.0
            AddLineBP(DartPt1, dpP0)
            FilledCircleMarking(DartPt1)

            dpP0.X = DartPt1.X
            dpP0.Y = DartPt1.Y - 1.0
            dpP1.X = DartPt1.X - udtSetting.FacingWidth
            dpP1.Y = DartPt1.Y - 1.0
            AddLineBP(dpP0, dpP1)

            ' LocatePtArc receives FSideHip both as the arc end and as its last argument. The
            ' lines after it read FSideHip, so any change the call makes carries into the facing's
            ' lower edge.
            If udtStyle.LWaist = 2 Then 'Exposed Zipper
                AddLineBP(LDart1, FSideWaist)
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FSideHip)
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP0.X = DartPt1.X - udtSetting.FacingWidth
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X - udtSetting.FacingWidth
                dpP1.Y = DartPt1.Y - 1.0
                AddLineBP(dpP0, dpP1)

                dpP0.X = DartPt1.X - udtSetting.FacingWidth
                dpP0.Y = FSideHip.Y
                AddLineBP(dpP0, FSideHip)
            Else 'Concealed Zipper
                dpP0.X = DartPt1.X - udtSetting.FacingWidth
                dpP0.Y = LDart1.Y
                AddLineBP(dpP0, LDart1)

                dpP0.X = DartPt1.X - udtSetting.FacingWidth
                dpP0.Y = LDart1.Y
                dpP1.X = DartPt1.X - udtSetting.FacingWidth
                dpP1.Y = DartPt1.Y - 1.0
                AddLineBP(dpP0, dpP1)
            End If

            dpP0.X = DartPt1.X - udtSetting.FacingWidth + 0.5
            dpP0.Y = CfWaistPt.Y - 1
            gsPieceName = "Side Front Facing"
            DrawText(dpP0, 131)

            ' Layer 129 is the centre-front facing. Its inner edge repeats the front piece's dart
            ' edge at RDart1.X - Radius.
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)
            FilledCircleMarking(DartPt1)

            'Right part of dart
            dpP0.X = RDart1.X - Radius
            dpP0.Y = RDart1.Y
            dpP1.X = RDart1.X - Radius
            dpP1.Y = DartPt1.Y + 1.0
            AddLineBP(dpP0, dpP1)
            AddLineBP(dpP1, DartPt1)
            ' Locate is passed FMidHip both as target and as last argument. FMidHip is a shared
            ' field, so any change it makes is visible to code that runs after this routine.
            If udtStyle.LWaist = 2 Then
                'Facing
                dpP0.X = RDart1.X - Radius
                dpP0.Y = RDart1.Y
                AddLineBP(dpP0, CfWaistPt)
                Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, FMidHip)
                AddLineBP(CfWaistPt, FMidHip)

                dpP0.X = RDart1.X + 1
                dpP0.Y = FMidHip.Y
                AddLineBP(FMidHip, dpP0)
                dpP0.X = RDart1.X + 1
                dpP0.Y = FMidHip.Y
                dpP1.X = RDart1.X + 1
                dpP1.Y = DartPt1.Y - 1.0
                AddLineBP(dpP0, dpP1)
            Else
                'Concealed zipper
                dpP0.X = RDart1.X - Radius
                ' Without waist style 2 the facing top runs from the shifted dart edge to RDart1.X
                ' + 1, and its outer edge drops from there.
                dpP0.Y = RDart1.Y
                dpP1.X = RDart1.X + 1
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = RDart1.X + 1
                dpP0.Y = CfWaistPt.Y
                dpP1.X = RDart1.X + 1
                dpP1.Y = DartPt1.Y - 1.0
                AddLineBP(dpP0, dpP1)
            End If
            LegLength = LINELENGTH(CfWaistPt, RDart1)

            ' These two short lines close the facing bottom. They step from RDart1.X + 1 back to
            ' RDart1.X at 1 below the dart point, then up to the dart point's level.
            dpP0.X = RDart1.X + 1
            dpP0.Y = DartPt1.Y - 1.0
            dpP1.X = RDart1.X
            dpP1.Y = DartPt1.Y - 1.0
            AddLineBP(dpP0, dpP1)
            dpP0.X = RDart1.X
            dpP0.Y = DartPt1.Y
            dpP1.X = RDart1.X
            dpP1.Y = DartPt1.Y - 1.0
            AddLineBP(dpP0, dpP1)

            dpP0.X = CfWaistPt.X - 3
            dpP0.Y = CfWaistPt.Y - 1
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)
            ' Seams are added to all four layers only when SeamAll is positive. The two main
            ' pieces pass True as an extra argument and the facings do not.
            If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront)
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            'Facing
            dpP0.X = 17
            dpP0.Y = 0
            SeparatePieces(131, dpP0)
            dpP0.X = 10
            dpP0.Y = 0
            SeparatePieces(129, dpP0)

            ' The waistband is drafted only for waist styles 1 and 4, from the two waist spans
            ' measured above. Waist style 2, which drives the facing branches, gets no waistband.
            Select Case udtStyle.LWaist
                Case 1, 4 'Waistband, Exposed facing
                    SailorWaistband(CfDart, SideFrontDart)
            End Select
        Catch ex As Exception
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws one front piece on layer 108. The waist edge is chosen first by waist style and then,
    ''' for the other styles, by the front dart count.
    ''' </summary>
    Friend Sub BoyfriendSlacksFront()
        'Front Pants Template
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            Select Case udtStyle.LWaist
                ' Styles 3 and 10 hand the waist to the casing routine, and this routine sets no
                ' waist length for them.
                Case 3, 10 'Grosgrain side elastic //2" Elastic
                    'Front waistband -Curved line with dart
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist)

                Case 7, 9 'btn and loop, Belt Loops
                    ' For a seated figure with a centre-front drop, the waist is two arcs meeting
                    ' at its midpoint, and gdFWaistLength is their summed arc length. Each arc
                    ' bends through a point 0.25 beyond its end. Otherwise the waist is a straight
                    ' line.
                    If udtMeas.SeatedFigure And (udtSetting.CfDrop > 0) Then
                        LocateMid(CfWaistPt, FSideWaist, dpP0)
                        dpP1.X = FSideWaist.X + 0.25
                        dpP1.Y = FSideWaist.Y
                        AddArcBP(FSideWaist, dpP1, dpP0)
                        gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                        dpP1.X = CfWaistPt.X - 0.25
                        dpP1.Y = CfWaistPt.Y
                        AddArcBP(CfWaistPt, dpP1, dpP0)
                        gdFWaistLength += LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                    Else
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If

                Case 8 'Elastic
                    DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case Else
                    ' Dart counts 0 to 3 each have a branch. Any other count draws no waist edge
                    ' here.
                    Select Case udtStyle.NumFWaistDarts
                        Case 0 'No darts
                            If udtMeas.SeatedFigure And (udtSetting.CfDrop > 0) Then
                                LocateMid(CfWaistPt, FSideWaist, dpP0)
                                dpP1.X = FSideWaist.X + 0.25
                                dpP1.Y = FSideWaist.Y
                                AddArcBP(FSideWaist, dpP1, dpP0)
                                gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                                dpP1.X = CfWaistPt.X - 0.25
                                dpP1.Y = CfWaistPt.Y
                                AddArcBP(CfWaistPt, dpP1, dpP0)
                                gdFWaistLength += LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                            Else
                                AddLineBP(CfWaistPt, FSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            End If

                            ' The faced waist is handled only inside the no-dart case. LeftBot and
                            ' RightBot sit ElasticWidth down the side seam and the centre front.
                            If udtStyle.LWaist = 11 Then 'Faced waist
                                dpP1.X = FSideHip.X
                                dpP1.Y = FSideHip.Y + 0.25
                                Locate(FSideWaist, FSideHip, udtSetting.ElasticWidth, LeftBot)
                                Locate(CfWaistPt, FMidHip, udtSetting.ElasticWidth, RightBot)
                                DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
                            End If

                        Case 1 'One Front Dart
                            DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)

                        Case 2 'Two Front Darts
                            DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                        Case 3 'Three Front Darts
                            DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select

            ' Closure 21 turns the side seam into a marking, and FrontSideButtonClosure then draws
            ' the closure from the same points.
            Select Case udtStyle.LClosure
                Case 21 'Side button closure
                    'Draw draft line - closure handled in flypanels module
                    DrawMarkings(FSideWaist, FSideHip)

                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select

            ' Seated figures get a crotch tuck here and a front hip dart after the crotch is
            ' drawn.
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)
            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' The grainline is half the hem width in from the side hip and ends 2 beyond the hem
            ' level. Example: FHem 9 puts it at FSideHip.X + 4.5.
            dpP0.X = FSideHip.X + (FHem / 2)
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + (FHem / 2)
            dpP1.Y = Ss.Y + 2.0
            DrawGrainline(dpP0, dpP1)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Closure 9 draws the centre front only as a marking. CutOnFlyFront draws the fly
            ' after the hemline.
            Select Case udtStyle.LClosure
                Case 9 'Zipper
                    'Draw draft line - fly is drawn later in the if statement Option Closure = "Zipper"
                    DrawMarkings(CfWaistPt, FMidHip)

                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)
            DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FHem, Ss, Inseam)

            ' Hemline style 5 passes a point at side-hip X and knee height, with Ss and Inseam, to
            ' the rolled-cuff routine. Every other style gets the standard front hemline.
            If udtStyle.PantsHemline = 5 Then
                dpP0.X = FSideHip.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FHem
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                StraightLegRolledCuff(dpP0, Ss, Inseam)
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
            End If

            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The label is placed at half of FSideHip.X. Example: 10 gives X = 5, which sits 1
            ' below the front dart length.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(MethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back piece on layer 112, mirroring the front steps with the back points. There is
    ''' no Try block, so an exception passes to the caller.
    ''' </summary>
    Friend Sub BoyfriendSlacksBack()
        'Back Pants Template
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' Waist style 4 is the only branch here that sets gdBWaistLength directly. A dart count
        ' outside 1 to 3 draws no back waist edge.
        Select Case udtStyle.LWaist
            Case 3 'Grosgrain side elastic
                'Back waistband - Curved line with darts
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 4 'Facing
                'Back waistband - straight line
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            Case 8 'Elastic
                If udtStyle.WildCut Then
                    DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                Else
                    DrawElasticPantBackDarts(BSideWaist)
                End If

            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1 'One Back Dart
                        If udtStyle.WildCut Then
                            DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        Else
                            DrawOneBackPantDart()
                        End If
                    Case 2 '2 Back Darts
                        If udtStyle.WildCut Then
                            DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            DrawTwoBackPantDarts()
                        End If
                    Case 3 '3 Back Darts
                        If udtStyle.WildCut Then
                            DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            DrawThreeBackPantDarts(BSideWaist)
                        End If
                End Select
        End Select

        Select Case udtStyle.LClosure
            Case 21 'Side button closure
                'Draw draft line - closure handled in flypanels module
                DrawMarkings(BSideWaist, BSideHip)

            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select

        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        FilledRectangleMarking(BSideHip)

        If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        'Back Hip Dart Is Only Drawn When Seated Figure Is Checked
        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)

        FilledRectangleMarking(BSideHip)
        ' The back grainline lies half the hem width toward smaller X from the side hip, the
        ' mirror of the front.
        dpP0.X = BSideHip.X - (BHem / 2)
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BHem / 2)
        dpP1.Y = Ss.Y + 2.0
        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        ' gdBCrotchLength is the back crotch arc plus the straight centre-back-to-mid-hip segment.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        DrawBoyfriendPantsBackSSInseam(BSideHip, BCrotchPt, BHem, Ss, Inseam)

        ' Hemline style 5 gets a rolled cuff, and every other style gets the back hemline on the
        ' next line.
        If udtStyle.PantsHemline = 5 Then
            dpP0.X = BSideHip.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BHem
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            StraightLegRolledCuff(dpP0, Ss, Inseam)
        End If

        If udtStyle.PantsHemline <> 5 Then DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        ' The label X depends on gdBodyWidth. Example: 20 gives X = -18, placed 4 below the
        ' centre-back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        ' The layer offset reads FSideHip.X, a front point taken from the shared values.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

End Module
