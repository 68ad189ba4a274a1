''' <summary>
''' Computes and draws the front and back pieces of a knit pant, each split into a main piece
''' (layers 108 and 112) and a side piece (layers 109 and 113). The two halves do this through
''' AddLineBP, AddArcBP, marking, grainline, knee-line and text calls. The module-level points and
''' measures are shared state that GetKnitPantDimensions and the slack-length routines refill ByRef
''' at the start of P1102Front and P1102Back. The two SSInseam helpers also overwrite the scratch
''' points dpP0–dpP2 and write Ss back through ByRef. P1102Front assigns udtSetting.UPocketWidth and
''' P1102Back adds to it, so the front must run first for the total to cover both halves.
''' </summary>
Module modNewPants

    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim CfWaistPt As Point2d
    Dim BSideWaist As Point2d
    Dim BCrotchPt As Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim CbWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim RDart1 As Point2d
    ''' <summary>
    ''' Scratch points reused by every routine here, including the helpers, so a value only means
    ''' something until the next assignment.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim Ss As Point2d
    Dim Inseam As Point2d
    Dim LegLength As Double
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FCrotchPt As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim FMidSideHip As Point2d
    Dim BMidSideHip As Point2d
    Dim FCenterHem As Point2d
    Dim BCenterHem As Point2d

    Friend Sub P1102Front()

        Try

            ' Every shared point and measure is filled here ByRef, so nothing left over from an
            ' earlier front or back build is used.
            GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
                FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

            SlackFrontPantLength(Ss, Inseam)

            ' The dart top is placed between the waist points by FDartPosition and then forced
            ' onto the waist line. LDart1 copies it so both dart legs share one top. The front
            ' piece draws to RDart1 and the side front draws to LDart1.
            Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
            RDart1.Y = CfWaistPt.Y
            LDart1.X = RDart1.X
            LDart1.Y = RDart1.Y

            DartPt1.X = RDart1.X
            ' Y falls going down the body: with the waist at Y 0 and LFDartLength 4, the dart
            ' point sits at Y -4.
            DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            ' The centre hem starts at the slack-length level under the dart; it is lowered
            ' further before the side seam is drawn.
            FCenterHem.X = RDart1.X
            FCenterHem.Y = Ss.Y

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Waist styles 2, 3, 5 and 10 draw a casing, and 1, 9 and 13 draw a plain waist line.
            ' Any other style draws no waist segment on layer 108 and leaves gdFWaistLength
            ' untouched. The recorded length runs all the way to the side waist, not just to the
            ' dart.
            Select Case udtStyle.LWaist

                Case 2, 3, 5, 10
                    DrawPantsGoredFrontCasing(CfWaistPt, FSideWaist, RDart1)

                Case 1, 9, 13 'straight
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            End Select

            ' Layer and colour are selected again so the following lines go to layer 108 whatever
            ' the waist branch left set.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(RDart1, DartPt1)

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(CfWaistPt, FMidHip)
            ' Front crotch length is the straight centre-front segment plus the measured curve
            ' length.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y

            AddLineBP(DartPt1, dpP1)
            FilledRectangleMarking(dpP1)

            ' The knee line is drawn only when the finished length reaches past the knee: with
            ' KneeDepth 23 and a crotch depth of 10, any length above 13 draws it.
            If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                ' With FSideHip.X 0, FGrain 5, FHem 8 and KneeCir 0.5, the knee line ends at X
                ' 9.5.
                dpP1.X = FSideHip.X + (FGrain + FHem / 2) + udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                DrawKneeline(dpP0, dpP1)
            End If

            ' The same condition guards this marking, since dpP0 only holds the knee point when
            ' the branch above ran.
            If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then FilledRectangleMarking(dpP0)

            ' The grainline lies 1 unit inside the dart line and runs from hip depth to 2 units
            ' above the slack level.
            dpP0.X = DartPt1.X + 1
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth

            dpP1.X = dpP0.X
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            Select Case udtStyle.LWaist
                Case 1, 9, 13
                    AddLineBP(FSideWaist, LDart1)
            End Select

            ' The side-front waist span is measured even for styles that skip the line above. It
            ' is assigned here, and the back adds its own span.
            udtSetting.UPocketWidth = LINELENGTH(FSideWaist, LDart1)

            AddLineBP(LDart1, DartPt1)
            AddLineBP(FSideWaist, FSideHip)

            dpP1.X = FSideHip.X
            ' The hip shaping drops 1 + HipShape below the side hip; the front SSInseam helper
            ' rebuilds this same point as the start of the side seam.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            ' The hem drops by 2 × FinLength / 1.5, so FinLength 1.5 lowers it by 2. The SSInseam
            ' helper copies this Y into Ss.
            FCenterHem.Y = FCenterHem.Y - 2 * (udtSetting.FinLength / 1.5)

            dpP1.X = DartPt1.X
            dpP1.Y = FCenterHem.Y

            AddLineBP(DartPt1, dpP1)
            FilledRectangleMarking(dpP1)

            If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then
                dpP0.X = FSideHip.X + (FGrain - FHem / 2) - udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

                DrawKneeline(dpP0, dpP1)
            End If

            FilledRectangleMarking(dpP1)


            FilledRectangleMarking(FCenterHem)
            ' dpP1 keeps its previous Y while X moves to Ss.X, and then Y moves to hem level,
            ' giving two marks on the slack-side line.
            dpP1.X = Ss.X
            FilledRectangleMarking(dpP1)

            dpP1.Y = FCenterHem.Y
            FilledRectangleMarking(dpP1)

            ' The side-front grainline is 2 units left of the FGrain offset, spanning the same
            ' heights as the front grainline.
            dpP0.X = FSideHip.X + (FGrain - 2)
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth

            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2

            DrawGrainline(dpP0, dpP1)

            'point1-38 duplicate routine
            DrawP1102PantsFrontSSInseam(FCenterHem, FSideHip, FCrotchExt, FCrotchPt, Ss, Inseam)


            ' Both labels sit 1 unit below the dart point, one near the grain offset and one near
            ' the side hip.
            dpP0.X = FSideHip.X + (FGrain + 0.5)
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)

            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Side Front"
            DrawText(dpP0, 109)

            ' Seam allowances are added per layer, and only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            ' Garment type 5 positions both pieces by ULength, sets gdSloperYOffset and exits.
            ' With the waist at Y 0 and ULength 2, they move to Y -7. ULength 0 also moves the
            ' pieces onto other layers.
            Select Case giGarmentType
                Case 5

                    Select Case udtStyle.ULength
                        Case 1, 3
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.Y = -(CfWaistPt.Y)
                    End Select

                    dpP0.X = 0
                    SeparatePieces(108, dpP0)

                    dpP0.X = -4
                    SeparatePieces(109, dpP0)
                    gdSloperYOffset = -(CfWaistPt.Y)

                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(108, 100)
                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(109, 102)

                    Exit Sub
            End Select

            ' For the other garment types, only the side front is shifted 4 units left; the front
            ' stays in place.
            dpP0.X = -4
            dpP0.Y = 0

            SeparatePieces(109, dpP0)

        Catch ex As Exception
            ' Errors are reported with this method's name and the build stops, leaving whatever
            ' was already drawn.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors P1102Front for the back on layers 112 and 113, but without a handler, so exceptions
    ''' reach the caller.
    ''' </summary>
    Friend Sub P1102Back()


        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
            FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
            FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)

        SlackBackPantLength(Ss, Inseam)

        ' The back dart top is located from the centre-back side, and LDart1 is the located point.
        ' The back piece draws to LDart1 and the side back draws to RDart1.
        Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)

        LDart1.Y = CbWaistPt.Y
        RDart1.X = LDart1.X
        RDart1.Y = LDart1.Y

        DartPt1.X = RDart1.X
        DartPt1.Y = LDart1.Y - udtSetting.LBDartLength

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        BCenterHem.X = LDart1.X
        BCenterHem.Y = Ss.Y

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case udtStyle.LWaist

            Case 2, 3, 5, 10
                DrawPantsGoredBackCasing(CbWaistPt, BSideWaist, LDart1)

            Case 1, 9, 13 'straight
                AddLineBP(CbWaistPt, RDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        End Select

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        AddLineBP(LDart1, DartPt1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)

        ' The back side-piece knee line is drawn before the crotch curve. It extends left of
        ' BSideHip by BGrain + BHem/2 + KneeCir.
        If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then

            dpP0.X = BSideHip.X - (BGrain + BHem / 2) - udtSetting.KneeCir
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            DrawKneeline(dpP0, dpP1)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)
        ' Back crotch length is the centre-back segment plus the back curve length.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        ' The back grainlines start at hip level BSideHip.Y, not at hip depth as on the front.
        dpP0.X = BSideHip.X - (BGrain + 2)
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        Select Case udtStyle.LWaist
            Case 1, 9, 13
                AddLineBP(BSideWaist, RDart1)
        End Select

        ' This adds the side-back waist span to the front value set in P1102Front.
        udtSetting.UPocketWidth = udtSetting.UPocketWidth + LINELENGTH(BSideWaist, RDart1)

        AddLineBP(BSideWaist, BSideHip)
        AddLineBP(RDart1, DartPt1)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP1.X = DartPt1.X
        dpP1.Y = BCenterHem.Y

        AddLineBP(DartPt1, dpP1)

        If (udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth) Then

            dpP0.X = DartPt1.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            dpP1.X = BSideHip.X - (BGrain - BHem / 2) + udtSetting.KneeCir
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            DrawKneeline(dpP0, dpP1)

        End If

        dpP0.X = BSideHip.X - (BGrain - 2)
        dpP0.Y = BSideHip.Y

        dpP1.X = BSideHip.X - (BGrain - 2)
        dpP1.Y = Ss.Y + 2

        DrawGrainline(dpP0, dpP1)

        ' This knee-level mark at Ss.X is placed even when no knee line was drawn.
        dpP1.X = Ss.X
        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        FilledRectangleMarking(dpP1)

        FilledRectangleMarking(Ss)

        ' The back centre hem was never lowered, so the helper sets Ss.Y back to the slack level.
        DrawP1102PantsBackSSInseam(BCenterHem, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, Ss, Inseam)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        ' Labels sit 4 units below the back waist, measured in from -gdBodyWidth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 113)

        Select Case giGarmentType

            Case 5

                ' ULength 1–3 ties gdSideBackXOffset to gdBackXOffset. Other values leave it as
                ' previously set and place the pieces using the front waist Y.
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
                        dpP0.Y = -(CfWaistPt.Y)
                End Select

                SeparatePieces(112, dpP0)
                dpP0.X = gdSideBackXOffset
                SeparatePieces(113, dpP0)

                If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(112, 104)
                If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(113, 105)

                Exit Sub
        End Select

        ' For other garment types, the back goes 3 units left of FSideHip.X and the side back goes
        ' to FSideHip.X.
        dpP0.X = FSideHip.X - 3
        dpP0.Y = 0

        SeparatePieces(112, dpP0)

        dpP0.X = FSideHip.X
        dpP0.Y = 0

        SeparatePieces(113, dpP0)

    End Sub

    ''' <summary>
    ''' FCenterHem is a copy, but Ss is written back to the caller. The module scratch points are
    ''' also overwritten here.
    ''' </summary>
    Friend Sub DrawP1102PantsFrontSSInseam(ByVal FCenterHem As Point2d, ByRef FSideHip As Point2d, ByRef FCrotchExt As Double,
                                   ByRef FCrotchPt As Point2d, ByRef Ss As Point2d, ByRef Inseam As Point2d)
        'points 1 - 39

        Ss.Y = FCenterHem.Y
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)

        AddLineBP(dpP0, Ss)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' The crotch extension curve uses FCrotchExt as an absolute X. With FCrotchExt 3 and
        ' FCrotchPt.Y -10, the points are (3,-10), (2.5,-11.5) and (2.25,-13).
        dpP0.X = FCrotchExt
        dpP0.Y = FCrotchPt.Y

        dpP1.X = FCrotchExt - 0.5
        dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)

        dpP2.X = FCrotchExt - 0.75
        dpP2.Y = FCrotchPt.Y - FCrotchExt

        AddArcBP(dpP0, dpP1, dpP2)

        ' The inseam starts at the curve's end point.
        dpP0.X = FCrotchExt - 0.75
        dpP0.Y = FCrotchPt.Y - FCrotchExt

        AddLineBP(dpP0, Inseam)

        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        AddLineBP(Ss, FCenterHem)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' The hem runs from the centre-hem X across to the inseam at inseam height.
        dpP0.X = FCenterHem.X
        dpP0.Y = Inseam.Y

        AddLineBP(dpP0, Inseam)
    End Sub

    ''' <summary>
    ''' Same steps as the front helper, but the back crotch curve ends at knee level, not at a fixed
    ''' offset from the crotch point.
    ''' </summary>
    Friend Sub DrawP1102PantsBackSSInseam(ByVal BCenterHem As Point2d, ByRef BSideHip As Point2d, ByRef BSideWaist As Point2d,
                                          ByRef BCrotchExt As Double, ByRef BCrotchPt As Point2d, ByRef Ss As Point2d, ByRef Inseam As Point2d)

        Ss.Y = BCenterHem.Y

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)

        AddLineBP(dpP0, Ss)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' The curve's last two points share X = -(gdBodyWidth + BCrotchExt - 1). With gdBodyWidth
        ' 10 and BCrotchExt 2, that is -11, with the middle point 0.25 above the knee line.
        dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25

        dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
        dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        AddArcBP(BCrotchPt, dpP1, dpP2)

        ' The inseam rises from Inseam to the curve end at knee level.
        AddLineBP(Inseam, dpP2)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        AddLineBP(Ss, BCenterHem)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' The back hem runs from the centre-hem X across to the inseam at inseam height.
        dpP0.X = BCenterHem.X
        dpP0.Y = Inseam.Y

        AddLineBP(dpP0, Inseam)

    End Sub


End Module
