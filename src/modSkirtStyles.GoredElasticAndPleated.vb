' Drafts skirt pieces: a gored back with an optional box pleat, an elastic-waist gored front and
' back, and a pleated front. Each method reloads shared module-level points through
' GetSkirtDimensions and the dart and hemline calculators, then draws lines, arcs and markings.
' GetLayer is called between the center panel and the side panel, so the two panels get separate
' layers and colors. Waist and hem totals are left in globals such as gdFWaistLength,
' gdBWaistLength, gdHemLength, gdFHemline and gdBHemline. Seams are added only when
' udtSetting.SeamAll is positive, and after a piece's outline is drawn; labels and SeparatePieces
' come last.
Partial Module modSkirtStyles

#Region "Skirt Construction"

    ''' <summary>
    ''' Splits the back along a vertical line from the single back dart point to the hem, drawing
    ''' the center back on layer 2 and the side back on layer 8.
    ''' </summary>
    Friend Sub StraightGoredSkirtBack()
        Call GetLayer(iLayerNum, colLayerColor, 2)

        ' Runs before the dart and hemline calculations, which receive the shared points it fills,
        ' such as BSideHip.
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Call SkirtBackSeams(CbWaistPt, CbHem)

        Call AddLineBP(CbWaistPt, LDart1)
        Call AddLineBP(LDart1, DartPt1)

        ' BCenterHem lies straight below DartPt1 at hem level, so the panel line is vertical.
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = CbHem.Y

        ' For a box pleat the panel line becomes a fold marking, and a parallel edge PleatWidth
        ' further right is closed to DartPt1 at the top and by a hemline at the bottom. For
        ' example, DartPt1.X = -10 with PleatWidth = 2 puts the edge at X = -8.
        If udtStyle.SsBoxPleat Then
            Call DrawMarkings(DartPt1, BCenterHem)
            dpP0.X = DartPt1.X + udtSetting.PleatWidth
            dpP0.Y = DartPt1.Y
            dpP1.X = BCenterHem.X + udtSetting.PleatWidth
            dpP1.Y = BCenterHem.Y
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = DartPt1.X + udtSetting.PleatWidth
            dpP0.Y = DartPt1.Y
            Call AddLineBP(dpP0, DartPt1)
            dpP0.X = BCenterHem.X + udtSetting.PleatWidth
            dpP0.Y = BCenterHem.Y
            Call DrawHemline(dpP0, BCenterHem)

            'Seam Allowance
            If udtSetting.SeamAll > 0 Then

                ' Boxes the hem turn-up below the pleat extension: a seam drops HemWidth at
                ' PleatWidth + SeamAll from the fold, then runs back to the fold at that depth.
                dpP0.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP0.Y = BCenterHem.Y

                dpP1.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BCenterHem.Y - udtSetting.HemWidth

                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = BCenterHem.X
                dpP0.Y = BCenterHem.Y - udtSetting.HemWidth

                dpP1.X = BCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                dpP1.Y = BCenterHem.Y - udtSetting.HemWidth

                Call DrawHemlineSeam(dpP0, dpP1)
            End If ' ***** SeamAll 
        Else
            Call AddLineBP(BCenterHem, DartPt1)
        End If
        ' The same marker is placed at DartPt1 again on the side back layer.
        Call FilledRectangleMarking(DartPt1)

        ' A kick pleat needs HemlineTreatment 0 and BKickPleat; garment type 3 also needs BClosure
        ' = 1, every other type LClosure = 4.
        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    Call DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    Call DrawBackKickPleat(0)
                End If
        End Select

        ' The side back edge reuses the dart's right leg, so the intake between LDart1 and RDart1
        ' belongs to neither panel's waist.
        Call GetLayer(iLayerNum, colLayerColor, 8)
        Call AddLineBP(RDart1, DartPt1)
        Call FilledRectangleMarking(DartPt1)
        Call AddLineBP(RDart1, BSideWaist)
        ' Waist length excludes the dart opening: 3.5 from center back to LDart1 plus 3 from
        ' RDart1 to the side gives 6.5.
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1) + LINELENGTH(RDart1, BSideWaist)

        ' The side curve passes through a point 1/4 above the hip on the hip's vertical.
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + (1 / 4)
        Call AddArcBP(BSideWaist, dpP1, BSideHip)

        ' HemlineSweep 3 moves the side hem 1 in negative X; BSideHem.Y keeps the value from
        ' CalcBackSkirtHemline.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        If udtStyle.SsBoxPleat Then
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
        End If

        Call FilledRectangleMarking(BSideHip)

        ' Vertical grainline 3 in from the side hip, from 1 below the side waist down to Y = 1.
        dpP0.X = BSideHip.X - 3
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 3
        dpP1.Y = 1

        Call DrawGrainline(dpP0, dpP1)

        ' A cut-on train first gets the panel line drawn on this layer as well, before
        ' CutOnTrainPrincessBack shapes the hem.
        If udtStyle.TrainStyle = 2 Then
            Call AddLineBP(DartPt1, BCenterHem)
        End If
        Select Case udtStyle.TrainStyle
            Case 2
                Call CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
            Case Else
                Call SkirtBackPrincessHemShapes(CbHem, BCenterHem, LDart1, RDart1, DartPt1, BSideHip, BSideHem)
        End Select

        If udtMeas.SeatedFigure Then
            Call DrawBackHipDart(BSideWaist, BSideHip)
        End If

        ' Piece 112 is the center back and 113 the side back, each with its own color.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(113, colLSBack, True)
        End If

        ' Labels sit 4 below the center back waist, 0.5 and 5 in from X = -gdBodyWidth;
        ' gsPieceName must be set before each DrawText.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"

        Call DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Side Back"

        Call DrawText(dpP0, 113)

        ' The side back moves by the offset left in dpP0; the center back then moves 3 further
        ' left, or three pleat widths when a box pleat adds width, with Y zeroed.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(113, dpP0)
        If udtStyle.SsBoxPleat Then
            dpP0.X = dpP0.X - (udtSetting.PleatWidth * 3)
        Else
            dpP0.X = dpP0.X - 3
        End If
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)


    End Sub
    ''' <summary>
    ''' Exceptions are reported to GeneralError with this method's name rather than propagated.
    ''' </summary>
    Friend Sub StraightGoredElasticSkirtFront()

        Try

            Call GetLayer(iLayerNum, colLayerColor, 1)
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            Call SkirtFrontSeams(CfWaistPt, CfHem)

            ' Putting both dart legs at DartPt1.X removes the dart width, so the elastic waist has
            ' no intake between the panels.
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X

            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y

            Call AddLineBP(CfWaistPt, RDart1)

            ' The center hem runs from CfHem to the panel line at Y = 0: plain for a hemline
            ' treatment, otherwise a hemline. It is skipped for TrainStyle 1, where the cut-on
            ' train shapes the hem.
            If udtStyle.TrainStyle <> 1 Then
                dpP1.X = DartPt1.X
                dpP1.Y = 0

                If udtStyle.HemlineTreatment > 0 Then
                    Call AddLineBP(CfHem, dpP1)
                Else
                    Call DrawHemline(CfHem, dpP1)
                End If
            End If

            ' gdHemLength, the center panel hem, is summed into gdFHemline below.
            gdHemLength = LINELENGTH(CfHem, dpP1)

            If udtStyle.TrainStyle = 2 Then Call AddLineBP(RDart1, FCenterHem)

            ' A seated figure gets a horizontal dart center across the center panel at hip level,
            ' bracketed by markings 0.5 above and below.
            If udtMeas.SeatedFigure Then
                dpP0.X = CfWaistPt.X
                dpP0.Y = FSideHip.Y

                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y

                Call DrawDartCenter(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y + 0.5

                dpP1.X = CfWaistPt.X
                dpP1.Y = FSideHip.Y + 0.5

                Call DrawMarkings(dpP0, dpP1)

                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y - 0.5

                dpP1.X = CfWaistPt.X
                dpP1.Y = FSideHip.Y - 0.5

                Call DrawMarkings(dpP0, dpP1)
            End If

            If udtStyle.FKickPleat Then Call DrawFrontKickPleat(0)

            Call GetLayer(iLayerNum, colLayerColor, 7)

            If udtStyle.TrainStyle = 2 Then Call AddLineBP(LDart1, FCenterHem)

            ' LWaist 3 puts the side waist directly above the hip with straight lines. Otherwise
            ' the waist curves from LDart1 through a point 0.25 left and 0.01 below it, and the
            ' arc length is counted. Either way, the front waist length is RDart1's distance from
            ' X = 0 plus the side panel waist.
            Select Case udtStyle.LWaist
                Case 3
                    FSideWaist.X = FSideHip.X
                    Call AddLineBP(LDart1, FSideWaist)
                    gdFWaistLength = Math.Abs(RDart1.X) + LINELENGTH(LDart1, FSideWaist)
                    Select Case udtStyle.LClosure
                        ' LClosure 21 draws the waist-to-hip side seam as markings rather than a
                        ' cut line.
                        Case 21
                            Call DrawMarkings(FSideWaist, FSideHip)

                        Case Else
                            Call AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    dpP1.X = LDart1.X - 0.25
                    dpP1.Y = LDart1.Y - 0.01
                    Call AddArcBP(LDart1, dpP1, FSideWaist)
                    gdFWaistLength = Math.Abs(RDart1.X) + LENGTHOFARC(LDart1, dpP1, FSideWaist)
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    Call AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select

            ' Sweep 3 offsets the side hem +1 in X, opposite to the back's -1; Y = 0 is the hem
            ' line.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If

            FSideHem.Y = 0

            If udtStyle.SsBoxPleat Then
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If

            Call FilledRectangleMarking(FSideHip)

            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 3
            dpP1.Y = 1

            Call DrawGrainline(dpP0, dpP1)

            If udtStyle.TrainStyle <> 1 Then
                dpP1.X = DartPt1.X
                dpP1.Y = 0

                If udtStyle.HemlineTreatment > 0 Then
                    Call AddLineBP(FSideHem, dpP1)
                Else
                    Call DrawHemline(FSideHem, dpP1)
                End If
            End If
            ' Front hem total is side hem plus center hem plus gdFHemlineExt, e.g. 5 + 4 + 0.5 =
            ' 9.5.
            gdFHemline = LINELENGTH(FSideHem, dpP1) + gdHemLength + gdFHemlineExt

            Select Case udtStyle.TrainStyle
                Case 1
                    Call CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
                Case Else
                    Call SkirtFrontPrincessHemShapes(CfHem, FCenterHem, RDart1, LDart1, RDart1, FSideHip, FSideHem)
            End Select

            ' Seated figures also get a hip dart and a crotch tuck.
            If udtMeas.SeatedFigure Then Call DrawFrontHipDart(FSideWaist, FSideHip)

            If udtMeas.SeatedFigure Then
                Call DrawSkirtCrotchTuck(DartPt1, FSideHip)
            End If

            ' With seam allowance, a straight side front hemline is drawn before seams for 108 and
            ' 109.
            If udtSetting.SeamAll > 0 Then Call DrawStraightSideFrontHemline(LDart1.X, FSideHip, 0)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(109, colLSFront, True)
            End If

            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Side Front"

            Call DrawText(dpP0, 109)

            ' Only the side front is moved; the center front stays where drafted.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(109, dpP0)

        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    Friend Sub StraightGoredElasticSkirtBack()

        Call GetLayer(iLayerNum, colLayerColor, 2)
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        Call SkirtBackSeams(CbWaistPt, CbHem)

        gdBWaistLength = BWaist + BDart
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X

        Call AddLineBP(CbWaistPt, LDart1)

        If udtStyle.TrainStyle <> 1 Then
            dpP0.X = DartPt1.X
            dpP0.Y = 0

            If udtStyle.HemlineTreatment > 0 Then
                Call AddLineBP(dpP0, CbHem)
            Else
                Call DrawHemline(dpP0, CbHem)
            End If
        End If
        ' Center back hem width, later summed into gdBHemline with the side hem and gdBHemlineExt.
        gdHemLength = LINELENGTH(dpP0, CbHem)

        If udtStyle.TrainStyle = 2 Then Call AddLineBP(BCenterHem, LDart1)

        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    Call DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    Call DrawBackKickPleat(0)
                End If
        End Select

        Call GetLayer(iLayerNum, colLayerColor, 8)

        If udtStyle.TrainStyle = 2 Then Call AddLineBP(RDart1, BCenterHem)

        ' Back waist is the distance from X = -gdBodyWidth to LDart1 plus the side waist, straight
        ' or along the arc. For example, gdBodyWidth 10 and LDart1.X = -6.5 give 3.5.
        Select Case udtStyle.LWaist
            Case 3
                BSideWaist.X = BSideHip.X
                Call AddLineBP(RDart1, BSideWaist)
                gdBWaistLength = Math.Abs(-gdBodyWidth - LDart1.X) + LINELENGTH(RDart1, BSideWaist)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Select Case udtStyle.LClosure
                    Case 21
                        Call DrawMarkings(BSideWaist, BSideHip)

                    Case Else
                        Call AddLineBP(BSideWaist, BSideHip)
                End Select
            Case Else
                dpP1.X = RDart1.X + 0.25
                dpP1.Y = RDart1.Y - 0.01
                Call AddArcBP(RDart1, dpP1, BSideWaist)
                gdBWaistLength = Math.Abs(-gdBodyWidth - LDart1.X) + LENGTHOFARC(RDart1, dpP1, BSideWaist)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                Call AddArcBP(BSideWaist, dpP1, BSideHip)
        End Select

        ' Sweep 3 moves the side hem 1 in negative X; Y = 0 sets it on the hem.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If

        BSideHem.Y = 0
        If udtStyle.SsBoxPleat Then
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
        End If
        Call FilledRectangleMarking(BSideHip)

        If udtStyle.TrainStyle <> 1 Then
            dpP1.X = LDart1.X
            dpP1.Y = 0

            If udtStyle.HemlineTreatment > 0 Then
                Call AddLineBP(BSideHem, dpP1)
            Else
                Call DrawHemline(BSideHem, dpP1)
            End If
        End If
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdHemLength + gdBHemlineExt

        Select Case udtStyle.TrainStyle
            Case 1
                Call CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
            Case Else
                Call SkirtBackPrincessHemShapes(CbHem, BCenterHem, LDart1, RDart1, LDart1, BSideHip, BSideHem)
        End Select

        If udtMeas.SeatedFigure Then Call DrawBackHipDart(BSideWaist, BSideHip)

        ' The straight side back hemline is drawn between the seams for 112 and 113.
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)

            Call DrawStraightSideBackHemline(DartPt1.X, BSideHip, 0)

            Call AddSeams(113, colLSBack, True)

        End If

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"

        Call DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Side Back"

        Call DrawText(dpP0, 113)

        ' The center back moves 3 past the side back's offset, with no allowance for pleat width.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(113, dpP0)

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Turns each waist dart into a pleat by rotating the draft beyond it about a pivot on the hem
    ''' line. The side is then rebuilt so the hip height and side curve length stay unchanged.
    ''' </summary>
    Friend Sub StraightPleatedSkirtFront()
        Dim aaP0 As New Point2d
        Dim aaP1 As New Point2d
        Dim aaP5 As New Point2d
        Dim aaP7 As New Point2d
        Dim aP10 As New Point2d

        Try


            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            Call GetLayer(iLayerNum, colLayerColor, 1)

            If giGarmentType = 8 Then
                FCwd = udtSetting.FDartPosition
            End If

            ' aaP0 keeps the original side hip, so the side seam can later drop to the hem at the
            ' original X.
            aaP0.X = FSideHip.X
            aaP0.Y = FSideHip.Y

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + (1 / 4)

            ' dRadius, the original waist-to-hip curve length, and dHipLen, the hip's height above
            ' the hem, are restored after rotation.
            Dim dRadius As Double = LENGTHOFARC(FSideWaist, dpP0, FSideHip)

            FSideHem.X = FSideHip.X
            FSideHem.Y = 0
            Dim dHipLen As Double = LINELENGTH(FSideHip, FSideHem)

            dDartWidth = LINELENGTH(RDart1, LDart1)

            DartPoint.X = DartPt1.X
            DartPoint.Y = 0

            ' dAngle is what INCHtoRAD gives for PleatWidth less the dart width (e.g. 3 - 1 = 2),
            ' with DartPt1 and the pivot (DartPt1.X, 0).
            dAngle = INCHtoRAD(DartPt1, DartPoint, udtSetting.PleatWidth - dDartWidth)
            LegLength = LINELENGTH(DartPoint, LDart1)
            ' LDart1 and DartPt1 swing by dAngle about the pivot; the swung point becomes aaP1,
            ' while RDart1 and DartPt1 stay.
            Call LinePt(DartPoint, LDart1, LegLength, dAngle, LDart1)
            LegLength = LINELENGTH(DartPoint, DartPt1)
            Call LinePt(DartPoint, DartPt1, LegLength, dAngle, aaP1)

            ' For a second dart, its own pivot is used: the near leg and point move one dAngle to
            ' follow the first pleat, and the far leg and point move two, opening the second
            ' pleat.
            If udtStyle.NumFWaistDarts = 2 Then
                DartPoint.X = DartPt2.X
                DartPoint.Y = 0
                LegLength = LINELENGTH(DartPoint, RDart2)
                Call LinePt(DartPoint, RDart2, LegLength, dAngle, RDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2)
                Call LinePt(DartPoint, DartPt2, LegLength, dAngle, aaP5)
                LegLength = LINELENGTH(DartPoint, LDart2)
                Call LinePt(DartPoint, LDart2, LegLength, dAngle * 2, LDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2)
                Call LinePt(DartPoint, DartPt2, LegLength, dAngle * 2, aaP7)
            End If

            ' The side waist, curve control and side hip rotate by dAngle times the dart count
            ' about the last pivot used.
            LegLength = LINELENGTH(DartPoint, FSideWaist)
            Call LinePt(DartPoint, FSideWaist, LegLength, dAngle * udtStyle.NumFWaistDarts, FSideWaist)

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + (1 / 4)
            LegLength = LINELENGTH(DartPoint, dpP0)
            Call LinePt(DartPoint, dpP0, LegLength, dAngle * udtStyle.NumFWaistDarts, aP10)

            LegLength = LINELENGTH(DartPoint, FSideHip)
            Call LinePt(DartPoint, FSideHip, LegLength, dAngle * udtStyle.NumFWaistDarts, FSideHip)

            ' Locate pulls the rotated hip along the line from the hem point below the original
            ' hip, back to height dHipLen.
            Call Locate(FSideHem, FSideHip, dHipLen, FSideHip)

            ' The control is rebuilt 0.03 left and 1/4 above the new hip, and LocatePtArc places
            ' the side waist so the curve keeps length dRadius.
            aP10.X = FSideHip.X - 0.03
            aP10.Y = FSideHip.Y + (1 / 4)

            Call LocatePtArc(FSideHip, aP10, FSideWaist, dRadius, FSideWaist)

            ' Waist length sums only sewn segments: center front to RDart1, LDart1 to RDart2 with
            ' two pleats, and the last left leg to the side. For example, 2.5 + 3 + 2 = 7.5.
            Call AddLineBP(CfWaistPt, RDart1)
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1)

            FCwd = LINELENGTH(CfWaistPt, RDart1)

            Call DrawDartLeg(RDart1, DartPt1)
            Call DrawDartLeg(LDart1, aaP1)
            ' Each pleat gets its two legs, a waist peak 1/8 above the opening's midpoint, and a
            ' fold line from the peak to the midpoint of the two pleat points.
            P0 = LocateMid1(RDart1, LDart1)
            P0.Y = P0.Y + (1 / 8)
            Call AddLineBP(RDart1, P0)
            Call AddLineBP(LDart1, P0)

            Call LocateMid(DartPt1, aaP1, P1)
            Call DrawDartLeg(P0, P1)

            If udtStyle.NumFWaistDarts = 2 Then

                Call DrawDartLeg(RDart2, aaP5)
                Call DrawDartLeg(LDart2, aaP7)
                Call LocateMid(RDart2, LDart2, P0)
                P0.Y = P0.Y + (1 / 8)
                Call AddLineBP(RDart2, P0)
                Call AddLineBP(LDart2, P0)
                Call LocateMid(aaP5, aaP7, P1)
                Call DrawDartLeg(P0, P1)
                Call AddLineBP(LDart1, RDart2)
                gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, RDart2)

            End If
            If udtStyle.NumFWaistDarts = 2 Then
                Call AddLineBP(LDart2, FSideWaist)
                gdFWaistLength = gdFWaistLength + LINELENGTH(LDart2, FSideWaist)
            Else
                Call AddLineBP(LDart1, FSideWaist)
                gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, FSideWaist)
            End If

            ' The side curve runs through aP10 to the moved hip, then the side seam drops straight
            ' to Y = 0 at aaP0.X.
            Call AddArcBP(FSideWaist, aP10, FSideHip)
            Call FilledRectangleMarking(FSideHip)

            FSideHem.X = aaP0.X
            FSideHem.Y = 0

            Call AddLineBP(FSideHip, FSideHem)


            ' The train choice is read from the style text here, not the numeric TrainStyle.
            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    Call CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    Call SkirtFrontHemShapes(CfHem, FSideHem)
            End Select

            If udtMeas.SeatedFigure Then Call DrawFrontHipDart(FSideWaist, FSideHip)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
            End If

            ' The kick pleat is drawn after seam allowance is added.
            If udtStyle.FKickPleat Then Call DrawFrontKickPleat(0)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            'Move the text out of the way
            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0, 108)


        Catch ex As Exception
            Call GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

#End Region

End Module
