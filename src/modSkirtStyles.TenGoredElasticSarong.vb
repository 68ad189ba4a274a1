' Drafts skirt pattern pieces on CAD layers: a ten-gored skirt whose front and back each split at
' two dart columns into three panels, a wrap sarong with right front, left front, tie end and
' back, and a side wedge insert. Each routine first calls GetSkirtDimensions, then draws lines,
' arcs and markings in the hem-at-zero frame (Y = 0 is the hem line). Lines for a piece go on the
' layer most recently chosen by GetLayer, so layer switches come before that piece's outline.
' Piece numbers label the pieces and are later passed to AddSeams and SeparatePieces. The
' module-level points dpP0, dpP1 and P0 to P4 are scratch values reused from step to step.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraBars

Partial Module modSkirtStyles

    ''' <summary>
    ''' Builds three front panels (108 centre, 109, 110) from the two front dart columns and
    ''' accumulates the drawn front waist length in gdFWaistLength.
    ''' </summary>
    Friend Sub StraightTenGoredElasticSkirtFront()
        Try
            ' Layer 1 takes the centre front panel; layers 7 and 5 below take the next two panels.
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' The hemline helpers have already used CfHem, so it is reset here to the origin, and
            ' the panel hem points drop straight down from each dart point to the same hem level.
            CfHem.X = 0
            CfHem.Y = 0
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = CfHem.Y
            ' Both legs of each dart share the dart point's X, which makes each dart a vertical
            ' seam between panels rather than a wedge.
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X
            RDart2.X = DartPt2.X
            LDart2.X = DartPt2.X
            AddLineBP(CfWaistPt, RDart1)
            ' Waist length is the sum of the waist segments between darts: CF to RDart1, then
            ' LDart1 to RDart2, then LDart2 to the side, so the dart intakes are left out.
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1)
            AddLineBP(RDart1, DartPt1)
            ' The marking sits udtSetting.LFDartLength below the centre front waist, on the first
            ' seam.
            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            FilledRectangleMarking(dpP0)
            If udtStyle.FKickPleat = True Then DrawFrontKickPleat(0)
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            ' From here on, lines go to the middle panel's layer.
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(LDart1, DartPt1)
            FilledRectangleMarking(DartPt1)
            AddLineBP(RDart2, DartPt2)
            FilledRectangleMarking(DartPt2)
            AddLineBP(LDart1, RDart2)
            gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, RDart2)

            dpP0.X = DartPt2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Center Front"
            DrawText(dpP0, 109)
            ' The grainline runs 1 to the right of the second dart, from 1 below the side waist
            ' down to 1 above the hem.
            dpP0.X = DartPt2.X + 1
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = DartPt2.X + 1
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)
            GetLayer(iLayerNum, colLayerColor, 5)
            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)
            ' In LWaist case 3 the side waist is moved straight up from the hip and joined with
            ' straight lines; otherwise two shallow arcs are used, with control points 0.25 off
            ' the ends.
            Select Case udtStyle.LWaist
                Case 3
                    FSideWaist.X = FSideHip.X
                    AddLineBP(LDart2, FSideWaist)
                    gdFWaistLength = gdFWaistLength + LINELENGTH(LDart2, FSideWaist)
                    ' With closure 21 the side from waist to hip gets markings instead of a cut
                    ' line.
                    Select Case udtStyle.LClosure
                        Case 21
                            DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    dpP1.X = LDart2.X - 0.25
                    dpP1.Y = LDart2.Y - 0.01
                    AddArcBP(LDart2, dpP1, FSideWaist)
                    ' Only the waist arc adds to the waist length; the waist-to-hip arc does not.
                    gdFWaistLength = gdFWaistLength + LENGTHOFARC(LDart2, dpP1, FSideWaist)
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25

                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select
            ' Sweep 3 flares the front side seam 1 outward at the hem; for example a hip X of 10
            ' puts the hem at X 11.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)
            dpP0.X = FSideHip.X + 1.5
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 1.5
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)
            ' Reshapes the three panel hems using the hem points and dart points prepared above.
            SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, RDart1, LDart1, RDart2, LDart2, DartPt1, DartPt2, FSideHem)
            ' Seam allowances are added only when udtSetting.SeamAll is positive, and before the
            ' pieces are pulled apart.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
                AddSeams(110, colLSSFront, True)
            End If
            ' Piece 108 stays in place; 109 goes to the front offset and 110 goes 3 further left
            ' at Y = 0.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(109, dpP0)
            dpP0.X = dpP0.X - 3
            dpP0.Y = 0
            SeparatePieces(110, dpP0)
        Catch ex As Exception
            ' Errors are reported with the routine's own name.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the front routine for the back pieces 112, 113 and 114 on layers 2, 8 and 6. Here
    ''' the dart legs are used in the opposite order (LDart1 to CB, RDart1 onward), and exceptions
    ''' are not caught locally.
    ''' </summary>
    Friend Sub StraightTenGoredElasticSkirtBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        ' The back hem starts under the centre back waist point, not at the origin.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X
        RDart2.X = DartPt2.X
        LDart2.X = DartPt2.X
        AddLineBP(CbWaistPt, LDart1)
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        ' Garment type 3 tests BClosure and every other type tests LClosure. Both also need no
        ' hemline treatment and BKickPleat set.
        Select Case giGarmentType
            Case 3
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
        End Select
        ' The back label sits 0.5 inside the negative body width, for example at X -7.5 when
        ' gdBodyWidth is 8.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        GetLayer(iLayerNum, colLayerColor, 8)
        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        AddLineBP(LDart2, DartPt2)
        FilledRectangleMarking(DartPt2)
        AddLineBP(RDart1, LDart2)
        gdBWaistLength = gdBWaistLength + LINELENGTH(RDart1, LDart2)
        dpP0.X = DartPt1.X + 1
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = DartPt1.X + 1
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, 113)

        GetLayer(iLayerNum, colLayerColor, 6)
        AddLineBP(RDart2, DartPt2)
        FilledRectangleMarking(DartPt2)
        Select Case udtStyle.LWaist
            Case 3
                BSideWaist.X = BSideHip.X
                AddLineBP(RDart2, BSideWaist)
                gdBWaistLength = gdBWaistLength + LINELENGTH(RDart2, BSideWaist)

                Select Case udtStyle.LClosure
                    Case 21
                        DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select
            Case Else
                ' The control points are mirrored from the front: +0.25 here instead of -0.25.
                dpP1.X = RDart2.X + 0.25
                dpP1.Y = RDart2.Y - 0.01
                AddArcBP(RDart2, dpP1, BSideWaist)
                gdBWaistLength = gdBWaistLength + LENGTHOFARC(RDart2, dpP1, BSideWaist)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25

                AddArcBP(BSideWaist, dpP1, BSideHip)
        End Select
        ' On the back, sweep 3 flares the hem 1 toward negative X, the outward side for the back.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        FilledRectangleMarking(BSideHip)
        dpP0.X = BSideHip.X - 2
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = DartPt2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)
        SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, LDart1, RDart1, RDart2, LDart2, DartPt1, DartPt2, BSideHem)
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
            AddSeams(114, colLSSBack, True)
        End If
        ' The back pieces are stacked leftward from the back offset: 114 first, then 113 at 3
        ' less, then 112 at 3 less again.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(114, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Draws the right front, then flips it and calls the left-front and back routines, so one call
    ''' produces every sarong piece. Exceptions from those two calls are also caught here.
    ''' </summary>
    Friend Sub SarongSkirtFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            DrawOneFrontSkirtDart()
            ' The overlap edge sits 2 inside the front waist, so an FWaist of 16 puts it at X 14.
            FExtension = FWaist - 2
            gdFWaistLength = FWaist
            gdBWaistLength = BWaist
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0
            dpP1.Y = 5
            DrawCF(dpP0, dpP1)
            ' Takes the handle of the centre front line just drawn so that line is flagged as not
            ' to be copied.
            gActiveCAD.Last(glEHandle0)
            SetDoNotCopyXData(glEHandle0)
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)
            ' The overlap edge runs from Y 5 up to the waist.
            dpP0.X = FExtension
            dpP0.Y = 5
            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            CircleMarking(FSideWaist)
            dpP1.X = FSideHip.X
            dpP1.Y = 0
            AddLineBP(FSideHip, dpP1)
            FilledRectangleMarking(FSideHip)
            ' A slanted line joins the side hem to the overlap edge 5 above the hem, giving the
            ' wrap's angled front hem.
            dpP0.X = FSideHip.X
            dpP0.Y = 0
            dpP1.X = FExtension
            dpP1.Y = 5
            AddLineBP(dpP0, dpP1)
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Right Front"
            DrawStyleText(dpP0, 108)
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            ' Seams are added before the flip so the flipped piece carries them.
            FlipSelected(108)
            SarongLeftSkirtFront()
            SarongSkirtBack()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the left front on layer 7 with a tie extending from the waist, then redraws the tie
    ''' alone on layer 8 as the separate piece 113. The tie is built from P0, found 10 out at 20
    ''' degrees from the centre front waist, and P2, a further 6 at 30 degrees, joined by shallow
    ''' arcs.
    ''' </summary>
    Friend Sub SarongLeftSkirtFront()
        GetLayer(iLayerNum, colLayerColor, 7)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        DrawOneFrontSkirtDart()
        FExtension = FWaist - 2
        gdFWaistLength = FWaist
        gdBWaistLength = BWaist

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0
        dpP1.Y = 5
        DrawCF(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 10
        dpP1.Y = CfWaistPt.Y
        LinePt(dpP0, dpP1, 10, DEG2RAD(20), P0)
        dpP1.X = 0.25
        dpP1.Y = CfWaistPt.Y
        AddArcBP(dpP0, dpP1, P0)
        dpP0.X = P0.X + 6
        dpP0.Y = P0.Y
        LinePt(P0, dpP0, 6, DEG2RAD(30), P2)
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y + 0.25
        AddArcBP(P0, dpP1, P2)
        ' The tie's lower edge starts 3 below the waist on the overlap edge and rises at gd45Angle
        ' for 6 before arcing into P2.
        dpP0.X = FExtension
        dpP0.Y = CfWaistPt.Y - 3
        dpP1.X = FExtension + 6
        dpP1.Y = CfWaistPt.Y - 3
        LinePt(dpP0, dpP1, 6, gd45Angle, P1)
        dpP1.X = FExtension + 0.1
        dpP1.Y = CfWaistPt.Y - 2.75
        AddArcBP(dpP0, dpP1, P1)
        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y + 0.1
        AddArcBP(P1, dpP1, P2)
        dpP0.X = FExtension
        dpP0.Y = 5
        dpP1.X = FExtension
        dpP1.Y = CfWaistPt.Y - 3
        AddLineBP(dpP0, dpP1)
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)

        dpP1.X = FSideHip.X
        dpP1.Y = 0
        AddLineBP(FSideHip, dpP1)
        FilledRectangleMarking(FSideHip)
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        dpP1.X = FExtension
        dpP1.Y = 5
        AddLineBP(dpP0, dpP1)


        ' The tie piece reuses the same construction, but it starts at P3 on the first tie arc
        ' instead of at centre front.
        GetLayer(iLayerNum, colLayerColor, 8)
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 10
        dpP1.Y = CfWaistPt.Y
        LinePt(dpP0, dpP1, 10, DEG2RAD(20), P0)
        dpP1.X = 0.25
        dpP1.Y = CfWaistPt.Y
        ' P3 and P4 are points on the waist-to-P0 arc at arc distances 6 and 5.75. The arc through
        ' P3, P4 and P0 keeps only the outer part of the tie.
        LocatePtArc(P0, dpP1, dpP0, 6, P3)
        LocatePtArc(P0, dpP1, dpP0, 5.75, P4)
        AddArcBP(P3, P4, P0)
        gActiveCAD.Last(glEHandle0)
        SetDoNotCopyXData(glEHandle0)
        CircleMarking(P3)
        dpP0.X = P0.X + 6
        dpP0.Y = P0.Y
        LinePt(P0, dpP0, 6, DEG2RAD(30), P2)
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y + 0.25
        AddArcBP(P0, dpP1, P2)
        dpP0.X = FExtension
        dpP0.Y = CfWaistPt.Y - 3
        dpP1.X = FExtension + 6
        dpP1.Y = CfWaistPt.Y - 3
        LinePt(dpP0, dpP1, 6, gd45Angle, P1)
        dpP1.X = FExtension + 0.1
        dpP1.Y = CfWaistPt.Y - 2.75
        AddArcBP(dpP0, dpP1, P1)
        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y + 0.1
        AddArcBP(P1, dpP1, P2)
        dpP0.X = FExtension
        dpP0.Y = CfWaistPt.Y - 3
        AddLineBP(P3, dpP0)
        dpP0.X = P0.X
        dpP0.Y = P0.Y - 0.5
        dpP1.X = P0.X
        dpP1.Y = P0.Y - 2
        DrawGrainline(dpP0, dpP1)
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 6
        gsPieceName = "Left Front"
        DrawText(dpP0, 109)
        dpP0.X = P3.X + 1
        dpP0.Y = P3.Y - 1
        gsPieceName = "Right Tie End"
        DrawText(dpP0, 113)
        If udtSetting.SeamAll > 0 Then
            AddSeams(109, colLSFront, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If
        ' The left front and tie are moved right of the side hip by 12 and 16, and the tie also
        ' moves 5 down.
        dpP0.X = Math.Abs(FSideHip.X) + 12
        dpP0.Y = 0
        SeparatePieces(109, dpP0)
        dpP0.X = Math.Abs(FSideHip.X) + 16
        dpP0.Y = -5
        SeparatePieces(113, dpP0)
    End Sub
    ''' <summary>
    ''' Draws the single back piece 112 as one half on layer 2, with its centre back line flagged as
    ''' a mirror line.
    ''' </summary>
    Friend Sub SarongSkirtBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        DrawOneBackSkirtDart()

        ' The centre back line extends by the seam allowance past both the waist and the hem.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
        dpP1.X = CbWaistPt.X
        dpP1.Y = -udtSetting.SeamAll
        DrawCB(dpP0, dpP1)
        gActiveCAD.Last(glEHandle0)
        SetMirrorLineXData(glEHandle0)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = 0
        AddLineBP(BSideHip, dpP1)
        FilledRectangleMarking(BSideHip)
        ' The back hem is a straight line at Y = 0 from the side back to centre back.
        dpP0.X = BSideHip.X
        dpP0.Y = 0
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a side wedge, piece 131, on layer 9: a triangle hanging below the front side waist
    ''' with a rectangle above it.
    ''' </summary>
    Friend Sub SideWedge()
        GetLayer(iLayerNum, colLayerColor, 9)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' The wedge is udtSetting.LYokeDepth wide, centred on the side waist X, with markings
        ' across its top.
        P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2
        P0.Y = FSideWaist.Y
        P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2
        P1.Y = FSideWaist.Y
        DrawMarkings(P0, P1)

        dpP0.X = FSideWaist.X
        ' The tip lies the yoke depth plus two waistband widths below the waist. For example,
        ' depth 4 and width 1.5 put it 7 below.
        dpP0.Y = FSideWaist.Y - (udtSetting.LYokeDepth + udtSetting.WaistbandWidth * 2)
        AddLineBP(P0, dpP0)
        AddLineBP(P1, dpP0)

        ' Builds the rectangle above the waist, two waistband widths tall, from three lines; the
        ' marked waist edge closes it.
        P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2
        P0.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2
        P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2
        P1.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2
        AddLineBP(P0, P1)
        P0.X = FSideWaist.X + udtSetting.LYokeDepth / 2
        P0.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2
        P1.X = FSideWaist.X + udtSetting.LYokeDepth / 2
        P1.Y = FSideWaist.Y
        AddLineBP(P0, P1)
        P0.X = FSideWaist.X - udtSetting.LYokeDepth / 2
        P0.Y = FSideWaist.Y
        P1.X = FSideWaist.X - udtSetting.LYokeDepth / 2
        P1.Y = FSideWaist.Y + udtSetting.WaistbandWidth * 2
        AddLineBP(P0, P1)

        ' Seams are always added to the wedge here, without checking udtSetting.SeamAll.
        AddSeams(131, colYFront, True)

        ' The wedge is moved only for garment types 6 and 8; for any other type it stays in place.
        Select Case giGarmentType
            Case 6
                dpP0.X = -5
                dpP0.Y = 0
                SeparatePieces(131, dpP0)
            Case 8
                Select Case udtStyle.LStyle
                    Case 3
                        ' In LStyle 3 the offset grows with the pleat width, so a PleatWidth of 2
                        ' moves the wedge to X -13.
                        dpP0.X = -(9 + udtSetting.PleatWidth * 2)
                        dpP0.Y = 0
                        SeparatePieces(131, dpP0)
                    Case Else
                        dpP0.X = -5
                        dpP0.Y = 0
                        SeparatePieces(131, dpP0)
                End Select
        End Select

    End Sub
End Module
