Option Strict Off
Option Explicit On

Imports CADEngine.NET
Imports cyneRia.modStructures
Imports cyneRia.modGlobals
Imports cyneRia.modSave


Partial Module modSlackStyles



    Friend Sub NoSideseamElasticSlacksBack()

        'This subroutine draws back slacks for the No Sideseam Elastic Waist: Slacks style.

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        Dim SsElevation As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        'Draw the rise.
        AddLineBP(CbWaistPt, BSideWaist)

        'Draw the leg length.
        AddLineBP(FSideWaist, BSideWaist)
        ' LegLength is reused as a scratch length for several unrelated spans. Each use reassigns
        ' it before reading, so keep it paired with the line that reads it.
        LegLength = LINELENGTH(FSideWaist, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) + LegLength

        If udtStyle.WildCut Then
            'Draw the waist marking.
            DrawMarkings(BSideWaist, BSideHip)
        End If

        'Find the back seam/side seam intersection point.
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y

        'Draw the crotch curve.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        'Draw the back hip seam.
        AddLineBP(BMidHip, CbWaistPt)
        ' This relies on LegLength still holding the crotch arc length from LENGTHOFARC above.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        ' For a straight leg the inseam sits directly below the crotch point, so the inseam is
        ' vertical.
        If udtStyle.PantLegStyle = 4 Then
            Inseam.X = BCrotchPt.X
        End If

        AddLineBP(Inseam, BCrotchPt)
        ' DartAngle is applied in three places that must stay in balance: half of it swings the
        ' side waist, the full angle swings the inseam, and half of it rotates the whole drawing
        ' about BSideHip.
        DartAngle = CalcAngle(BSideHip, gdpFSsAtHem, Ss)

        LegLength = LINELENGTH(BSideWaist, BSideHip)

        Select Case udtStyle.PantLegStyle
            Case 2
                LinePt(BSideHip, BSideWaist, LegLength, -DartAngle / 2, BSideWaist)

        End Select

        Select Case udtStyle.PantLegStyle
            Case 2
                'Align the pattern pieces.
                AlignPieces(112, BSideHip, Ss, FSideHip, gdpFSsAtHem)
        End Select

        ' Each edge is stepped out by SeamAll: Locate finds a point SeamAll along the edge, and
        ' LinePt turns it by ±gdRAngle. The sign flips with the direction of Locate (waist to hip,
        ' or hip to waist), which keeps both points on the same side.
        Locate(FSideWaist, FSideHip, udtSetting.SeamAll, P0)
        LinePt(FSideWaist, P0, udtSetting.SeamAll, -gdRAngle, P0)

        'Find the side seam intersection point.
        Locate(FSideHip, FSideWaist, udtSetting.SeamAll, P1)
        LinePt(FSideHip, P1, udtSetting.SeamAll, gdRAngle, P1)

        Locate(BSideWaist, dpP0, udtSetting.SeamAll, P2)
        LinePt(BSideWaist, P2, udtSetting.SeamAll, gdRAngle, P2)

        'Find the back seam intersection point.
        Locate(BSideHip, BSideWaist, udtSetting.SeamAll, P3)
        LinePt(BSideHip, P3, udtSetting.SeamAll, -gdRAngle, P3)

        ' Int1 is the corner where the two offset edges, P0–P1 and P2–P3, cross.
        FindInt(P0, P1, P2, P3, Int1)
        If udtStyle.PantLegStyle = 2 Then
            Int1.X = FSideHip.X - 0.25
        End If

        'Find the inseam at the hemline.
        Select Case udtStyle.PantLegStyle

            Case 2
                LegLength = LINELENGTH(Inseam, BSideHip)
                ' This keeps the inseam's distance from BSideHip and swings it by the full
                ' DartAngle, to match the half-angle turns of the side waist and of the drawing.
                LinePt(BSideHip, Inseam, LegLength, -DartAngle, Inseam)

                Locate(Inseam, BCrotchPt, udtSetting.SeamAll, P0)
                Locate(BCrotchPt, Inseam, udtSetting.SeamAll, P1)

                LinePt(BCrotchPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                LinePt(Inseam, P0, udtSetting.SeamAll, gdRAngle, P0)

                Locate(P0, P1, -udtSetting.HemWidth, P1)
                ' The hem corner lies HemWidth from P0, turned 8 degrees.
                LinePt(P0, P1, udtSetting.HemWidth, DEG2RAD(-8), InseamAtHem)

                'Draw the inseam arc.
                DrawArcMarkings(gdpFInseam, gdpFSsAtHem, Inseam)

                If udtSetting.SeamAll > 0 Then
                    DrawHemlineSeam(P0, InseamAtHem)
                    Locate(gdpFInseamAtHem, InseamAtHem, 1, dpP0)
                    dpP0.Y = dpP0.Y + 0.1
                    DrawArcMarkings(gdpFInseamAtHem, dpP0, InseamAtHem)
                End If

            Case 4 'Straight leg.

                gdpFInseam.X = gdpFInseam.X - 0.5
                DrawMarkings(gdpFInseam, Inseam)

                If udtSetting.SeamAll > 0 Then

                    ' This is the straight-leg hem seam: it is stepped in by SeamAll and dropped
                    ' by HemWidth. For example, with Inseam (10, -30), SeamAll 0.625 and HemWidth
                    ' 1.5, it runs from (9.375, -30) to (9.375, -31.5).
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    InseamAtHem.X = Inseam.X - udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - udtSetting.HemWidth

                    DrawHemlineSeam(dpP0, InseamAtHem)

                    gdpFInseamAtHem.X = gdpFInseamAtHem.X - 0.5
                    DrawMarkings(gdpFInseamAtHem, InseamAtHem)
                End If

        End Select

        Select Case udtStyle.PantLegStyle

            Case 2 'Tapered leg.

                ' SelectAll takes every entity in the drawing, not only layer 112, so the rotation
                ' about BSideHip also moves anything drawn earlier. DeSelectAll follows so that
                ' later calls do not act on this selection.
                bReturnVal = gActiveCAD.SelectAll()
                RotateSelectedBP(BSideHip, DartAngle / 2)
                bReturnVal = gActiveCAD.DeSelectAll()


            Case 4

                dpP0.X = 0.5
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
        End Select

        'Draw the grainline.
        dpP0.X = FSideHip.X
        ' The grainline runs from 5 below the side hip to 2 above Ss.
        dpP0.Y = FSideHip.Y - 5
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        LegLength = LINELENGTH(dpP0, dpP1)
        DrawGrainline(dpP0, dpP1)

        'Add seams.
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        'Draw the style name.
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 7
        gsPieceName = "Front and Back"
        DrawStyleText(dpP0, 108)

        ' First/Next walk every entity in the drawing, and the loop ends when Next returns False.
        ' This pass recolors what is already on layer 108 before the back is merged into it.
        bReturnVal = gActiveCAD.First(EHandle)

        While bReturnVal = True
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 108 Then
                gActiveCAD.SetLayer(EHandle, 108)
                gActiveCAD.SetColor(EHandle, colLFront)

            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        End While

        bReturnVal = gActiveCAD.First(EHandle)

        While bReturnVal = True
            lLayer = gActiveCAD.GetLayer(EHandle)
            ' Moving the back entities onto layer 108 merges back and front into one piece ("Front
            ' and Back"), so it needs no side seam. Later code that works on layer 108 then treats
            ' them as one.
            If lLayer = 112 Then
                gActiveCAD.SetLayer(EHandle, 108)
                gActiveCAD.SetColor(EHandle, colLFront)

            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        End While

    End Sub

    Friend Sub PullOnPantsInsetPanelFront()

        Dim YFrontWaist As Point2d

        Try
            'This subroutine draws the front of the Pull On Pants With Inset Panel style.

            'Find the points that define the slacks front.

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'Draw the center front slack waist gripper.
            Dim Pt0 As Point2d

            Select Case udtStyle.LWaist

                Case 3 'Contour waistline.
                    ' With a contour waist, the side above the hip is straight.
                    FSideWaist.X = FSideHip.X

                Case Else

            End Select

            ' The clamp is written back into udtSetting, so it persists after this call. For
            ' example, with HipDepth 8 and FYokeDepth 9, FYokeDepth becomes 7. A depth equal to
            ' HipDepth is left unchanged.
            If udtSetting.FYokeDepth > udtSetting.HipDepth Then
                udtSetting.FYokeDepth = udtSetting.HipDepth - 1
            End If

            LegLength = LINELENGTH(CfWaistPt, FMidHip)

            'Find the ending point for the seam.
            If LegLength > udtSetting.FYokeDepth Then
                Pt0.X = 0
                Pt0.Y = CfWaistPt.Y - udtSetting.FYokeDepth
                Locate(FSideWaist, FSideHip, udtSetting.FYokeDepth - 2, YFrontWaist)
            Else
                Pt0.X = 0
                Pt0.Y = CfWaistPt.Y - (LegLength - 0.5)
                Locate(FSideWaist, FSideHip, LegLength - 2.5, YFrontWaist)
            End If

            'Assign a color to the yoke piece.
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            Select Case udtStyle.LWaist

                Case 3 'Contour waistline.

                    FSideWaist.X = FSideHip.X
                    DrawCF(CfWaistPt, Pt0)

                Case Else

                    'Draw the seam gap at the center front.
                    AddLineBP(CfWaistPt, Pt0)

            End Select

            Select Case udtStyle.LWaist

                Case 1
                    'Draw the waist curve to the center front waist.
                    If CfWaistPt.Y = FSideWaist.Y Then
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Else
                        dpP1.X = CfWaistPt.X - 3
                        dpP1.Y = CfWaistPt.Y
                        AddArcBP(CfWaistPt, dpP1, FSideWaist)
                        gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
                    End If

                Case 3
                    'Draw the waist curve to the center front waist.
                    DrawMarkings(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                    ' This is the height of the casing above the waist. For example, ElasticWidth
                    ' 1 and SeamAll 0.625 give 2 + 0.625 + 0.125 = 2.75.
                    Dim w As Double = udtSetting.ElasticWidth * 2 + udtSetting.SeamAll + 0.125

                    ' These three hemline-seam segments outline the casing: up at CF, across the
                    ' top, and down at the side, set in by SeamAll.
                    dpP0.X = CfWaistPt.X
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = CfWaistPt.X
                    dpP1.Y = CfWaistPt.Y + w
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = CfWaistPt.Y + w
                    dpP1.X = FSideHip.X - udtSetting.SeamAll
                    dpP1.Y = CfWaistPt.Y + w
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FSideHip.X - udtSetting.SeamAll
                    dpP0.Y = CfWaistPt.Y + w
                    dpP1.X = FSideHip.X - udtSetting.SeamAll
                    dpP1.Y = FSideWaist.Y

                    DrawHemlineSeam(dpP0, dpP1)

            End Select

            AddLineBP(FSideWaist, YFrontWaist)


            'Draw the french curve.
            dpP0.X = Pt0.X - 0.25
            dpP0.Y = Pt0.Y
            AddArcBP(Pt0, dpP0, YFrontWaist)

            ' Seams for the yoke are added while only yoke lines are on layer 131, before drawing
            ' switches to the front layer.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.LWaist
                    Case 3 'Contour waistline.
                        dpP0.X = 0
                        dpP0.Y = Pt0.Y - udtSetting.SeamAll
                        DrawCF(Pt0, dpP0)
                End Select
                'Add seams.
                AddSeams(131, colYFront, True)

            End If

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Draw the side hip line.
            AddLineBP(YFrontWaist, FSideHip)

            'Draw the french curve.
            dpP0.X = Pt0.X - 0.25
            dpP0.Y = Pt0.Y
            AddArcBP(Pt0, dpP0, YFrontWaist)

            'Draw the side hip to the pattern bottom.
            dpP1.X = FSideHip.X
            ' The side line drops 1 + HipShape below the hip point.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'Draw the ss/hip marking.
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)

            ' A knee line is drawn only when the finished length reaches past the knee depth below
            ' the crotch.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw the grainline.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Draw the crotch curve.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            'Draw the front hip seam.
            AddLineBP(Pt0, FMidHip)

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            If udtStyle.PantsHemline = 5 Then 'Rolled cuff bottom hemline.
                Select Case udtStyle.PantLegStyle

                    Case 2 'Front tapered leg bottom hemline.
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case 1, 4 'Straight leg bottom hemline.
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)

                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)
            End If

            If udtMeas.SeatedFigure = True Then DrawPantsCrotchTuck(FMidHip, FSideHip)

            If udtSetting.SeamAll > 0 Then
                'Add seams.
                AddSeams(108, colLFront, True)
            End If

            'Draw the pieceID.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 1
            gsPieceName = "Inset Panel"
            DrawText(dpP0, 131)

            'Draw the style name.
            dpP0.X = -4
            dpP0.Y = Pt0.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            ' This moves the yoke piece 3 up so it no longer overlaps the front.
            dpP0.X = 0
            dpP0.Y = 3
            SeparatePieces(131, dpP0)

        Catch ex As Exception
            ' Error handling code
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' GeneralError reports the failure under this method's name. Entities drawn before the
            ' error stay in the drawing.
            GeneralError(sProcName, ex)
            Exit Sub
        End Try

    End Sub

    Friend Sub WrapPantsTie()

        'This subroutine draws the front of the Wrap Pant Tie For Pull On Slack.

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        Dim TieP0 As Point2d
        Dim TieP1 As Point2d
        Dim WaistWidth As Double
        Dim WaistHip As Double
        Dim FrontHip As Double
        Dim BackHip As Double

        'Find the tie length.
        GetHip(FrontHip, BackHip)
        ' The tie length is twice the sum of the front and back hips. For example, hips of 10 and
        ' 11 give 42. The tie is drawn as a WaistHip by WaistbandWidth rectangle.
        WaistHip = (FrontHip + BackHip) * 2
        WaistWidth = udtSetting.WaistbandWidth

        TieP0.X = 0
        TieP0.Y = WaistWidth
        TieP1.X = 0
        TieP1.Y = 0
        AddLineBP(TieP0, TieP1)

        TieP0.X = 0
        TieP0.Y = WaistWidth
        TieP1.X = WaistHip
        TieP1.Y = WaistWidth
        AddLineBP(TieP0, TieP1)

        TieP0.X = WaistHip
        TieP0.Y = WaistWidth
        TieP1.X = WaistHip
        TieP1.Y = 0
        AddLineBP(TieP0, TieP1)

        TieP0.X = 0
        TieP0.Y = 0
        TieP1.X = WaistHip
        TieP1.Y = 0
        AddLineBP(TieP0, TieP1)

        TieP0.X = WaistHip / 2
        TieP0.Y = 1
        gsPieceName = "Wrap Pants Tie"
        DrawTextToAngle(TieP0, 0)

        TieP0.X = WaistHip / 2
        ' This relies on TieP0.Y still being 1, which puts the "Cut 4" label at 0.625.
        TieP0.Y = TieP0.Y - 0.375
        gsPieceName = "Cut 4"
        DrawTextToAngle(TieP0, 0)

        'Add seams.
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, False)
        End If

        ' The tie is moved left by its full length, so it ends at X = 0.
        TieP0.X = -((FrontHip + BackHip) * 2)
        TieP0.Y = gdSideseam + 4
        SeparatePieces(131, TieP0)

    End Sub

    Friend Sub BoxPleatSlacks()


        Try
            'This subroutine draws the front of the Box Pleat Slacks style.

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Find the points that define the slacks front.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

            Dim PleatToPleatWidth As Double
            ' Both pleat folds together take twice PleatWidth. For example, PleatWidth 1.5 gives
            ' 3. The side points shift left by this amount on the front and right on the back.
            PleatToPleatWidth = udtSetting.PleatWidth * 2

            'Adjust all points for width of pleats from pleat to pleat.
            FSideWaist.X = FSideWaist.X - PleatToPleatWidth
            FSideHip.X = FSideHip.X - PleatToPleatWidth
            Ss.X = Ss.X - PleatToPleatWidth

            'Draw the center front slack waist gripper.
            AddLineBP(CfWaistPt, RDart1)
            ' LegLength holds the CF-to-RDart1 span until it is used for gdFWaistLength, so it
            ' must not be reassigned before then.
            LegLength = LINELENGTH(CfWaistPt, RDart1)

            'Draw the pinch to the right dart location.
            AddLineBP(RDart1, DartPt1)

            'Draw the center of the dart to the crotch.
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            DrawMarkings(DartPt1, dpP1)

            'Draw the front side seam from waist to waist.
            dpP0.X = DartPt1.X - PleatToPleatWidth
            dpP0.Y = DartPt1.Y
            dpP1.X = LDart1.X - PleatToPleatWidth
            dpP1.Y = LDart1.Y
            AddLineBP(dpP0, dpP1)


            dpP0.X = DartPt1.X - PleatToPleatWidth
            dpP0.Y = DartPt1.Y
            dpP1.X = DartPt1.X - PleatToPleatWidth
            dpP1.Y = Ss.Y
            DrawMarkings(dpP0, dpP1)


            ' The pleat center lies midway between the two fold lines, at DartPt1 and DartPt1
            ' minus the full width.
            dpP0.X = DartPt1.X - PleatToPleatWidth / 2
            dpP0.Y = DartPt1.Y
            dpP1.X = DartPt1.X - PleatToPleatWidth / 2
            dpP1.Y = Ss.Y
            DrawPleatCenter(dpP0, dpP1)


            dpP0.X = DartPt1.X - PleatToPleatWidth
            dpP0.Y = DartPt1.Y
            AddLineBP(dpP0, DartPt1)


            dpP0.X = LDart1.X - PleatToPleatWidth
            dpP0.Y = LDart1.Y
            AddLineBP(dpP0, FSideWaist)
            ' The waist length is the CF-to-right-dart span plus the span from the shifted left
            ' dart point to the side waist. The pleat take-up is left out.
            gdFWaistLength = LegLength + LINELENGTH(dpP0, FSideWaist)

            'Draw the waist curve to the center front waist.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            'Draw the ss/hip marking.
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)

            'Draw the pant bottom line.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'Draw the grainline.
            dpP0.X = CfWaistPt.X - 1
            dpP0.Y = FSideHip.Y
            dpP1.X = CfWaistPt.X - 1
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Draw the center front slack waist curve.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' This arc length is added to the straight CF seam to give gdFCrotchLength.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure

                Case 9 'Zipper closure.
                    DrawMarkings(CfWaistPt, FMidHip)

                Case Else
                    AddLineBP(CfWaistPt, FMidHip)

            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            If udtStyle.LClosure = 21 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam, FCrotchExt, FCrotchPt)

            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            'Add seams.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            'Draw the style name.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' Error handling code
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
            Exit Sub
        End Try

    End Sub

    Friend Sub BoxPleatSlacksBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        'This subroutine draws the back of the Box Pleat Slacks style.

        'Find the points that define the slacks back.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        Dim PleatToPleatWidth As Double
        PleatToPleatWidth = udtSetting.PleatWidth * 2

        'Adjust all points for width of pleats from pleat to pleat.
        BSideWaist.X = BSideWaist.X + PleatToPleatWidth
        BSideHip.X = BSideHip.X + PleatToPleatWidth
        Ss.X = Ss.X + PleatToPleatWidth
        ' The dart tip depth is set from LBDartLength, replacing the Y given by
        ' CalcOneBackPantDartPoint.
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength

        'Draw the center back slack waist gripper.
        AddLineBP(CbWaistPt, LDart1)
        ' LegLength keeps the CB-to-LDart1 span until gdBWaistLength is computed.
        LegLength = LINELENGTH(CbWaistPt, LDart1)

        'Draw the pinch to the left dart location.
        AddLineBP(LDart1, DartPt1)

        'Draw the center of the dart to the crotch.
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        DrawMarkings(DartPt1, dpP1)

        'Draw the back side seam from pinch to the waist.
        dpP0.X = DartPt1.X + PleatToPleatWidth
        dpP0.Y = DartPt1.Y
        dpP1.X = RDart1.X + PleatToPleatWidth
        dpP1.Y = RDart1.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = DartPt1.X + PleatToPleatWidth
        dpP0.Y = DartPt1.Y
        dpP1.X = DartPt1.X + PleatToPleatWidth
        dpP1.Y = Ss.Y
        DrawMarkings(dpP0, dpP1)

        dpP0.X = DartPt1.X + PleatToPleatWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = DartPt1.X + PleatToPleatWidth / 2
        dpP1.Y = Ss.Y
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = DartPt1.X + PleatToPleatWidth
        dpP0.Y = DartPt1.Y

        AddLineBP(dpP0, DartPt1)
        dpP0.X = RDart1.X + PleatToPleatWidth
        dpP0.Y = RDart1.Y
        AddLineBP(dpP0, BSideWaist)
        ' The waist length is the CB-to-left-dart span plus the span from the shifted right dart
        ' point to the side waist.
        gdBWaistLength = LegLength + LINELENGTH(dpP0, BSideWaist)

        'Draw the waist curve to the center front waist.
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        'Draw the ss/hip marking.
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        FilledRectangleMarking(BSideHip)

        'Draw the pant bottom line.
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)


        'Draw the grainline.
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = BSideHip.Y
        dpP1.X = CbWaistPt.X + 1
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'Draw the center Back slack waist curve.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        'Draw the back hip seam.
        AddLineBP(BMidHip, CbWaistPt)
        ' This relies on LegLength holding the back crotch arc from just above.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = 21 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

        'Add seams.
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        'Draw the style name.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        dpP0.X = FSideHip.X - 6
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub
End Module
