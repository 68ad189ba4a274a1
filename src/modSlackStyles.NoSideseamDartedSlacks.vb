' Drafts pant pattern pieces on CAD layers: a tap-pant back, a darted slack whose front and back
' are drawn with no side seam, and an elastic-waist variant of that front. Each routine sets its
' layer and colour, takes its points from GetPantDimensions and the pant-length and knee-line
' helpers, then draws waist, side, crotch, inseam and hem with AddLineBP/AddArcBP, using markings
' where a line is a guide rather than a cut edge. Each front routine ends by calling its back
' routine. Before that call it copies the front hem side point and inseam end into gdpFSsAtHem and
' gdpFInseam, because the back reuses and overwrites the shared Ss and Inseam. Waist style, dart
' count, leg style and closure codes choose the branches, and crotch and waist lengths are stored
' in gd globals.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraPrinting.Native.Tagging
Imports cyneRia.modProductionSupport

Partial Module modSlackStyles

    ''' <summary>
    ''' Draws the tap-pant back with centre back near x = -gdBodyWidth and the side at x =
    ''' -(gdBodyWidth - dLen), from the leg at y = 0 up to the waist at CBack.
    ''' </summary>
    Friend Sub TapPantsBack()
        gActiveCAD.SetLayer(-1, lLayBackLines)
        gActiveCAD.SetColor(-1, colLBack)
        ' The hip depth is the waist height of the side point, and CBack, the centre-back height,
        ' is derived from it below.
        Sideseam = udtSetting.HipDepth

        Dim BSideSeam As Double
        ' LWaist 1 drops centre back 0.25 below the side. Value 3 and every other value keep it
        ' level and set BSideSeam, the height of the box drawn above CBack for waist styles 2 and
        ' 3. With ElasticWidth 1 and SeamAll 0.5, case 3 gives 2 + 0.5 + 0.125 = 2.625 and the
        ' other case gives 2 + 2 + 0.5 + 0.25 = 4.75. For LWaist 1, BSideSeam stays 0 and is not
        ' read.
        Select Case udtStyle.LWaist
            Case 1
                CBack = Sideseam - 0.25
            Case 3
                CBack = Sideseam
                BSideSeam = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll + 0.125
            Case Else
                CBack = Sideseam
                BSideSeam = udtSetting.ElasticWidth * 2 + 2 + udtSetting.SeamAll + 0.25
        End Select

        ' A quarter of the eased hip is the back's width from centre back to side. For example,
        ' HipCir 38 with HipEase 2 gives dLen = 10.
        Dim dLen = (udtMeas.HipCir + udtSetting.HipEase) / 4

        ' BCrotchExt is a shared module value; fixing it at 3.5 puts the crotch point 3.5 beyond x
        ' = -gdBodyWidth.
        BCrotchExt = 3.5
        FSideWaist.X = -(gdBodyWidth - dLen)
        FSideWaist.Y = Sideseam

        dpP0.X = -(gdBodyWidth + 0.5)
        dpP0.Y = 0.5
        dpP1.X = -gdBodyWidth
        dpP1.Y = CBack
        ' LegLength briefly holds this centre-back edge length so it can be added to the crotch
        ' curve length; it is reused for the leg opening later.
        AddLineBP(dpP0, dpP1)  'Back Over Edge
        LegLength = LINELENGTH(dpP0, dpP1)

        dpP1.X = -(gdBodyWidth - dLen)
        dpP1.Y = 0
        AddLineBP(FSideWaist, dpP1)

        dpP0.X = -(gdBodyWidth + 0.5)
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = CBack - (gdCrotchDepth + 2)
        ' P0 and P1 lie 0.25 and 0.5 along the guide from the centre-back foot toward the crotch
        ' point. The curve then starts at y = 0.5, the bottom of the over-edge line, so the two
        ' edges meet.
        Locate(dpP0, dpP1, 0.25, P0)
        Locate(dpP0, dpP1, 0.5, P1)
        dpP0.X = -(gdBodyWidth + 0.5)
        dpP0.Y = 0.5
        AddArcBP(dpP0, P0, P1)
        ' Back crotch length is the crotch curve plus the centre-back edge; it must be taken
        ' before LegLength is overwritten.
        gdBCrotchLength = LENGTHOFARC(dpP0, P0, P1) + LegLength

        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = CBack - (gdCrotchDepth + 2)
        ' Straight run of the crotch from the curve's end to the crotch point at y = CBack -
        ' (gdCrotchDepth + 2).
        AddLineBP(P1, dpP1)

        dpP0.X = -(gdBodyWidth + 0.5)
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = CBack - (gdCrotchDepth + 2)
        ' P0 is first placed 1.5 from the crotch point back along the crotch line. LinePt then
        ' replaces it with the point 1.5 from the crotch point at angle -gdRAngle to that line,
        ' which gives the short leg edge.
        Locate(dpP1, dpP0, 1.5, P0)
        LinePt(dpP1, P0, 1.5, -gdRAngle, P0)
        AddLineBP(dpP1, P0)

        dpP0.X = -(gdBodyWidth - dLen)
        dpP0.Y = 0
        ' The leg opening runs from the side foot to that leg point. Its midpoint raised by 0.25
        ' bows the arc.
        LegLength = LINELENGTH(dpP0, P0)
        Locate(dpP0, P0, LegLength / 2, dpP1)
        dpP1.Y = dpP1.Y + 0.25
        AddArcBP(dpP0, dpP1, P0)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CBack - 2
        dpP1.X = -(gdBodyWidth - 1)
        dpP1.Y = 0
        ' Grainline sits 1 in from centre back, running from 2 below the waist down to y = 0.
        DrawGrainline(dpP0, dpP1)

        ' LWaist 1 cuts the waist line and records its length. Values 2 and 3 mark the waist
        ' instead and outline a box from SeamAll beyond the side to SeamAll beyond centre back,
        ' rising BSideSeam above CBack. Value 3 also marks two lines at ElasticWidth + 0.125 and
        ' one more above the waist, and draws the box with hemline-seam lines. Other LWaist values
        ' draw no waist here.
        Select Case udtStyle.LWaist
            Case 1
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBack
                AddLineBP(dpP0, FSideWaist)
                gdBWaistLength = LINELENGTH(dpP0, FSideWaist)
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBack
                DrawMarkings(dpP0, FSideWaist)

                dpP0.X = FSideWaist.X + udtSetting.SeamAll
                dpP0.Y = CBack + BSideSeam
                dpP1.X = FSideWaist.X + udtSetting.SeamAll
                dpP1.Y = CBack
                DrawMarkings(dpP0, dpP1)
                dpP0.X = FSideWaist.X + udtSetting.SeamAll
                dpP0.Y = CBack + BSideSeam
                dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP1.Y = CBack + BSideSeam
                DrawMarkings(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP0.Y = CBack + BSideSeam
                dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP1.Y = CBack
                DrawMarkings(dpP0, dpP1)

            Case 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBack
                DrawMarkings(dpP0, FSideWaist)
                'Elastic
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP0.Y = CBack + (udtSetting.ElasticWidth + 0.125)
                dpP1.X = FSideWaist.X + udtSetting.SeamAll
                dpP1.Y = CBack + (udtSetting.ElasticWidth + 0.125)
                DrawMarkings(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP0.Y = CBack + (udtSetting.ElasticWidth + 0.125) + 1
                dpP1.X = FSideWaist.X + udtSetting.SeamAll
                dpP1.Y = CBack + (udtSetting.ElasticWidth + 0.125) + 1
                DrawMarkings(dpP0, dpP1)

                dpP0.X = FSideWaist.X + udtSetting.SeamAll
                dpP0.Y = CBack + BSideSeam
                dpP1.X = FSideWaist.X + udtSetting.SeamAll
                dpP1.Y = CBack
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideWaist.X + udtSetting.SeamAll
                dpP0.Y = CBack + BSideSeam
                dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP1.Y = CBack + BSideSeam
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP0.Y = CBack + BSideSeam
                dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP1.Y = CBack
                DrawHemlineSeam(dpP0, dpP1)
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CBack - 4
        ' DrawText labels the piece from gsPieceName, so the name must be set first.
        gsPieceName = "Back"
        DrawText(dpP0, lLayBackLines)

        ' Seam allowance is added only when SeamAll is positive; zero leaves the net outline.
        If udtSetting.SeamAll > 0 Then
            AddSeams(lLayBackLines, colLBack, True)
        End If

        ' The back layer is passed an offset of (-3, 0), and CBack is recorded as the sloper's
        ' vertical offset.
        dpP0.X = -3
        dpP0.Y = 0
        SeparatePieces(lLayBackLines, dpP0)
        gdSloperYOffset = CBack
    End Sub


    Friend Sub NoSideseamDartedSlacksFront()
        ' An exception here or in the back routine called at the end is reported under this
        ' method's name, because GetCurrentMethod runs inside this Catch.
        Try
            gActiveCAD.SetLayer(-1, lLayFrontLines)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Ss and Inseam are the front hem's side and inseam points. The back routine
            ' overwrites them, so they are copied to globals before it is called.
            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' LWaist 8 draws elastic darts and 7 a plain waist line. Other waist styles choose 0–3
            ' darts from NumFWaistDarts, and a count outside 0–3 draws no waist. gdFWaistLength is
            ' set here only for a plain waist line.
            Select Case udtStyle.LWaist
                Case 8
                    DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case 7
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
                    Select Case udtStyle.NumFWaistDarts
                        Case 0
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                        Case 1
                            DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                        Case 2
                            DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                        Case 3
                            DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select

            ' A control point 0.25 above FSideHip shapes the hip curve to FSideWaist. P0 and P1
            ' are the points 2 and 2.25 along that curve.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2, P0)
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2.25, P1)

            ' Leg style 4 marks the whole side curve and cuts a straight edge from FSideWaist
            ' across to FSideHip.X at waist height. Other styles cut only the curve from
            ' FSideWaist through P1 to P0 and mark the rest down to FSideHip.
            Select Case udtStyle.PantLegStyle
                Case 4
                    DrawArcMarkings(FSideWaist, dpP1, FSideHip)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP0)
                Case Else
                    AddArcBP(FSideWaist, P1, P0)
                    DrawMarkings(FSideHip, P0)
            End Select

            ' Front crotch length is the crotch curve plus the centre front. It is counted whether
            ' the centre front is cut or, for closure 9, only marked.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            ' The extension curve uses FCrotchExt itself as an x coordinate. With FCrotchExt 2 and
            ' FCrotchPt.Y 10 it passes (1.5, 9) and ends at (1.25, 8), where the inseam line
            ' starts.
            dpP1.X = FCrotchExt - 0.5
            dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
            dpP2.X = FCrotchExt - 0.75
            dpP2.Y = FCrotchPt.Y - FCrotchExt
            AddArcBP(FCrotchPt, dpP1, dpP2)
            ArcLength = LENGTHOFARC(FCrotchPt, dpP1, dpP2)

            dpP0.X = FCrotchExt - 0.75
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            AddLineBP(dpP0, Inseam)
            LegLength = LINELENGTH(dpP0, Inseam)

            ' Leg style 2 marks the hem as an arc bowed 0.05 above Ss. The allowance starts from
            ' the inseam shifted by SeamAll: P0 is HemWidth up that shifted inseam, and dpP1 is
            ' HemWidth toward the side at hem height. InseamAtHem is then placed HemWidth from the
            ' hem at twice the angle CalcAngle returns for these points.
            Select Case udtStyle.PantLegStyle 'OilBased
                Case 2
                    dpP0.X = Ss.X + 1
                    dpP0.Y = Ss.Y + 0.05
                    DrawArcMarkings(Ss, dpP0, Inseam)
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
                    dpP1.Y = FCrotchPt.Y - FCrotchExt
                    Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
                    dpP1.X = dpP0.X - udtSetting.HemWidth
                    dpP1.Y = Ss.Y
                    DartAngle = CalcAngle(dpP0, P0, dpP1)
                    LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, InseamAtHem)

                    ' The fold arc, which is the hem arc lowered by HemWidth, and the allowance
                    ' seam are drawn only when a seam allowance exists.
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Ss.X + 1
                        dpP0.Y = Ss.Y + 0.05 - udtSetting.HemWidth
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        DrawArcMarkings(dpP1, dpP0, InseamAtHem)
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, InseamAtHem)
                    End If
                ' Leg style 4 has a straight hem: the hem line is marked, and the allowance drops
                ' HemWidth straight down from the shifted inseam.
                Case 4
                    InseamAtHem.X = Inseam.X + udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - udtSetting.HemWidth
                    DrawMarkings(Inseam, Ss)

                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, InseamAtHem)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - udtSetting.HemWidth
                        DrawMarkings(dpP0, InseamAtHem)
                    End If
            End Select

            gdpFSsAtHem.X = Ss.X
            gdpFSsAtHem.Y = Ss.Y
            gdpFInseam.X = Inseam.X
            gdpFInseam.Y = Inseam.Y

            ' Closure 9 marks the centre front above, so the fly is cut on here.
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(lLayFrontLines, colLFront, True)
            End If

            ' The back routine must run after this point, because it reads gdpFSsAtHem to match
            ' the front hem.
            NoSideseamDartedSlacksBack()
        Catch ex As Exception
            Dim strError = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strError, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the back on its own layer, aligns it with the front for leg style 2, and then moves
    ''' every back entity onto the front layer so both form one piece.
    ''' </summary>
    Friend Sub NoSideseamDartedSlacksBack()
        gActiveCAD.SetLayer(-1, lLayBackLines)
        gActiveCAD.SetColor(-1, colLBack)

        ' The same call as the front refreshes the shared points. The back's hem points then
        ' replace Ss and Inseam.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        Dim KneeExt As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        ' Elastic waist 8 and dart counts 1–3 switch to wild-cut drawing when udtStyle.WildCut is
        ' set. LWaist 4 and a count of 0 give a straight waist and set gdBWaistLength.
        Select Case udtStyle.LWaist
            Case 8
                If Not udtStyle.WildCut Then
                    DrawElasticPantBackDarts(BSideWaist)
                Else
                    DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                End If


            Case 4
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 0
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    Case 1
                        If Not udtStyle.WildCut Then
                            DrawOneBackPantDart()
                        Else
                            DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        End If

                    Case 2
                        If Not udtStyle.WildCut Then
                            DrawTwoBackPantDarts()
                        Else
                            DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        End If

                    Case 3
                        If Not udtStyle.WildCut Then
                            DrawThreeBackPantDarts(BSideWaist)
                        Else
                            DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        End If

                End Select
        End Select

        ' Wild cut uses a straight side: P0 is 2 from BSideHip toward BSideWaist, with a cut line
        ' above it and markings below. Otherwise the side curve is built as on the front.
        If udtStyle.WildCut Then
            Locate(BSideHip, BSideWaist, 2, P0)
            AddLineBP(BSideWaist, P0)
            DrawMarkings(BSideHip, P0)
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideHip, dpP1, BSideWaist, 2, P0)
            LocatePtArc(BSideHip, dpP1, BSideWaist, 2.25, P1)

            Select Case udtStyle.PantLegStyle
                Case 4
                    DrawArcMarkings(BSideWaist, dpP1, BSideHip)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(BSideWaist, dpP0)
                Case Else
                    AddArcBP(BSideWaist, P1, P0)
                    DrawMarkings(P0, BSideHip)

            End Select

        End If

        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength 'CRISE

        ' Leg style 4 makes the back inseam vertical by moving its hem end under the crotch point.
        If udtStyle.PantLegStyle = 4 Then
            Inseam.X = BCrotchPt.X
        End If
        AddLineBP(Inseam, BCrotchPt)

        ' In the allowance branch, P0 and P1 are SeamAll in from each inseam end and turned out by
        ' ±gdRAngle, which shifts the inseam by the seam allowance. The negative distance moves P1
        ' to HemWidth beyond P0 on the hem side, and InseamAtHem sits HemWidth from P0 at 8
        ' degrees off that line.
        If udtStyle.PantLegStyle = 2 Then
            dpP0.X = Ss.X - 1
            dpP0.Y = Ss.Y + 0.05
            DrawArcMarkings(Ss, dpP0, Inseam)
            If udtSetting.SeamAll > 0 Then
                Locate(Inseam, BCrotchPt, udtSetting.SeamAll, P0)
                Locate(BCrotchPt, Inseam, udtSetting.SeamAll, P1)
                LinePt(BCrotchPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                LinePt(Inseam, P0, udtSetting.SeamAll, gdRAngle, P0)
                Locate(P0, P1, -udtSetting.HemWidth, P1)
                LinePt(P0, P1, udtSetting.HemWidth, DEG2RAD(-8), InseamAtHem)
                DrawHemlineSeam(P0, InseamAtHem)
                dpP0.X = Ss.X - 1
                dpP0.Y = Ss.Y + 0.05 - udtSetting.HemWidth
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y - udtSetting.HemWidth
                DrawArcMarkings(dpP1, dpP0, InseamAtHem)
            End If
        End If

        Dim fWaistDiff As Double
        ' Measures how much farther the back hip side lies from x = 0 than the front's: BSideHip.X
        ' -11 and FSideHip.X 9 give 11 - 9 = 2. The back hip and hem side points shifted by this
        ' amount, with the saved front hem point, give DartAngle at the shifted hip.
        fWaistDiff = Math.Abs(BSideHip.X) - Math.Abs(FSideHip.X)
        dpP0.X = BSideHip.X + fWaistDiff
        dpP0.Y = BSideHip.Y

        dpP1.X = Ss.X + fWaistDiff
        dpP1.Y = Ss.Y

        DartAngle = CalcAngle(dpP0, gdpFSsAtHem, dpP1)


        ' Leg style 4 mirrors the front's straight hem. The allowance hangs HemWidth below the
        ' inseam shifted by -SeamAll.
        Select Case udtStyle.PantLegStyle
            Case 4
                DrawMarkings(Ss, Inseam)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y

                    InseamAtHem.X = Inseam.X - udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - udtSetting.HemWidth

                    DrawHemlineSeam(dpP0, InseamAtHem)

                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y - udtSetting.HemWidth
                    DrawMarkings(dpP1, InseamAtHem)
                End If
        End Select


        ' Leg style 2 swings BSideWaist about BSideHip by half DartAngle while keeping its
        ' distance. AlignPieces then brings the back hip and hem side points onto FSideHip and the
        ' saved front hem point.
        Select Case udtStyle.PantLegStyle 'OilBased
            Case 2
                LegLength = LINELENGTH(BSideWaist, BSideHip)

                If udtStyle.PantLegStyle = 2 Then
                    LinePt(BSideHip, BSideWaist, LegLength, -(DartAngle / 2), BSideWaist)
                End If

                AlignPieces(lLayBackLines, BSideHip, Ss, FSideHip, gdpFSsAtHem)

        End Select


        ' Style 2 rotates everything SelectAll picks by half DartAngle about BSideHip and then
        ' clears the selection. Style 4 instead offsets the back layer by fWaistDiff in x.
        Select Case udtStyle.PantLegStyle
            Case 2
                bReturnVal = gActiveCAD.SelectAll()
                RotateSelectedBP(BSideHip, DartAngle / 2)
                bReturnVal = gActiveCAD.DeSelectAll()
            Case 4
                dpP0.X = fWaistDiff
                dpP0.Y = 0
                SeparatePieces(lLayBackLines, dpP0)
        End Select

        ' Grainline runs along the front hip side, from 5 below the hip to 2 above the hem side
        ' point.
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 5
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2

        LegLength = LINELENGTH(dpP0, dpP1)
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lLayBackLines, colLBack, True)
        End If

        ' The label for the joined piece goes 7 below the front waist, on the front layer.
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 7

        gsPieceName = "Front and Back"
        DrawStyleText(dpP0, lLayFrontLines)

        'turn both patterns on the fLayer
        With gActiveCAD

            ' The first pass re-sets layer and colour on entities already on the front layer. The
            ' second pass moves every back-layer entity to the front layer in the front colour.
            ' Each pass walks the drawing with First and Next until they return False.
            bReturnVal = .First(EHandle)

            While bReturnVal
                lLayer = .GetLayer(EHandle)
                If lLayer = lLayFrontLines Then
                    .SetLayer(EHandle, lLayFrontLines)
                    .SetColor(EHandle, colLFront)
                End If

                bReturnVal = .Next(EHandle)
            End While

            bReturnVal = .First(EHandle)

            While bReturnVal

                lLayer = .GetLayer(EHandle)
                If lLayer = lLayBackLines Then
                    .SetLayer(EHandle, lLayFrontLines)
                    .SetColor(EHandle, colLFront)
                End If
                bReturnVal = .Next(EHandle)
            End While

        End With
    End Sub

    'Elastic
    Friend Sub NoSideseamElasticSlacksFront()
        ' As in the darted front, any exception here or in the back routine is reported under this
        ' method's name.
        Try
            gActiveCAD.SetLayer(-1, lLayFrontLines)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'Original
            AddLineBP(CfWaistPt, FSideWaist)
            AddLineBP(FSideWaist, BSideWaist)
            LegLength = LINELENGTH(FSideWaist, BSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength 'FCRISE

            dpP1.X = FCrotchExt - 0.5
            dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
            dpP2.X = FCrotchExt - 0.75
            dpP2.Y = FCrotchPt.Y - FCrotchExt
            AddArcBP(FCrotchPt, dpP1, dpP2)
            ArcLength = LENGTHOFARC(FCrotchPt, dpP1, dpP2)

            dpP0.X = FCrotchExt - 0.75
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            AddLineBP(dpP0, Inseam)
            LegLength = LINELENGTH(dpP0, Inseam)

            ' Same hem allowance construction as the darted front, but the result goes to
            ' gdpFInseamAtHem.
            Select Case udtStyle.PantLegStyle
                Case 2
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
                    dpP1.Y = FCrotchPt.Y - FCrotchExt
                    Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
                    dpP1.X = dpP0.X - udtSetting.HemWidth
                    dpP1.Y = Ss.Y
                    DartAngle = CalcAngle(dpP0, P0, dpP1)
                    LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, gdpFInseamAtHem)
                Case 4
                    gdpFInseamAtHem.X = Inseam.X + udtSetting.SeamAll
                    gdpFInseamAtHem.Y = Inseam.Y - udtSetting.HemWidth
            End Select


            ' The allowance seam is drawn for every leg style whenever SeamAll is positive, from
            ' the shifted inseam to gdpFInseamAtHem.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = Inseam.X + udtSetting.SeamAll
                dpP0.Y = Inseam.Y
                DrawHemlineSeam(dpP0, gdpFInseamAtHem)
            End If

            gdpFSsAtHem.X = Ss.X
            gdpFSsAtHem.Y = Ss.Y
            gdpFInseam.X = Inseam.X
            gdpFInseam.Y = Inseam.Y

            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(lLayFrontLines, colLFront, True)
            End If

            ' The back is drawn after the front hem and inseam points are saved above.
            NoSideseamElasticSlacksBack()
        Catch ex As Exception
            Dim strError = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(strError, ex)
        End Try
    End Sub

End Module
