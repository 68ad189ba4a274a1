Option Explicit On

Imports DevExpress.XtraEditors

Partial Module modSkirtsFlared

    ''' <summary>
    ''' Draws the three back pieces: center back panel (id 114, layer 6), side back (id 113, layer
    ''' 8) and back (id 112, layer 2). It also sets gdBWaistLength and gdBHemline. The sections must
    ''' run in this order, because later sections reuse dAngle, Pt1 and Pt2 from earlier ones.
    ''' </summary>
    Friend Sub FlaredTenGoredSkirtBack()
        Dim Pt1 As New Point2d
        Dim Pt2 As New Point2d
        Dim Pt5 As New Point2d
        Dim TempPt As New Point2d


        '************Calculate the required lengths for skirt=*********
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        '************Draw the two Back Darts *******************************
        CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        '*****************************************************************
        '*** this part of subroutine will generate the template

        '=================Draw Back Panel==========================
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)


        '============SKIRT BACK SECTION==========================
        '------Draw Hemline for Panel-----------
        '-------------Layer 6-----------------
        GetLayer(iLayerNum, colLayerColor, 6)

        ' Hem start points begin at Y = 0, the same Y used for the hem arc control points below.
        BCenterHem.X = DartPt2.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt2.X
        SideBackHem.Y = 0

        ' TempPt is the hem end of the dart-side leg, starting level with the side hem.
        TempPt.X = DartPt2.X
        TempPt.Y = BSideHem.Y

        ' Zero is tested before the HipDepth comparisons, so a zero flare depth never reaches the
        ' arc branches.
        If udtSetting.FlareDepth = 0 Then   'If flare depth = 0 then do NOT draw angle at back panel hip.
            'Locate hipside point & add seam angle
            Pt2.X = DartPt2.X
            Pt2.Y = DartPt2.Y

            Pt1.X = BSideWaist.X
            Pt1.Y = BSideWaist.Y


            'Create angle at the hemline-----------------------------
            dpP1.X = BSideWaist.X
            dpP1.Y = TempPt.Y
            ' One fifth of HemFlare is turned into the flare angle, e.g. HemFlare 2 gives 0.4.
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)
            'End of angle for hemline--------------------

            AddLineBP(RDart2, DartPt2)
            FilledCircleMarking(DartPt2)
            LegLength = LINELENGTH(BSideHip, BSideWaist)
            ' The side seam keeps its waist-to-hip length but is swung by dAngle. The next line
            ' then sets its length to FinLength - SsDrop, e.g. 24 - 0.5 = 23.5.
            LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
            Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
            AddLineBP(BSideWaist, BSideHem)

            LegLength = LINELENGTH(Pt2, TempPt)
            ' The negative angle swings this leg the opposite way to the side seam, so the panel
            ' flares on both edges.
            LinePt(Pt2, TempPt, LegLength, -dAngle, TempPt)
            AddLineBP(Pt2, TempPt)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then  'If flare depth > 0 but less than hip depth.
            'Locate hipside point & add seam angle for panel
            Pt2.X = DartPt2.X
            Pt2.Y = DartPt2.Y
            'Draw arc from side waist to locate hip side
            dpP1.X = BSideHip.X
            ' The second point of the arc sits 1/4 below the hip point.
            dpP1.Y = BSideHip.Y + 1 / 4
            ' Pt1 marks where flaring starts, set by FlareDepth on the side-waist to hip curve.
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, Pt1)
            dpP1.X = Pt1.X
            dpP1.Y = Pt1.Y + 1 / 4
            AddArcBP(BSideWaist, dpP1, Pt1)
            'Create angle at the hemline-----------------------------
            dpP1.X = Pt1.X
            dpP1.Y = TempPt.Y
            dAngle = INCHtoRAD(Pt1, dpP1, udtSetting.HemFlare / 5)
            'End of angle for hemline--------------------
            LegLength = LINELENGTH(Pt1, dpP1)
            LinePt(Pt1, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(Pt1, BSideHem)
            '-----------------------Draw Darts for Panel----------------------
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then    'Rotate dart in to make skirt hem even
                Pt2.X = DartPt2.X
                Pt2.Y = Pt1.Y
                LegLength = LINELENGTH(Pt2, TempPt)
                LinePt(Pt2, TempPt, LegLength, -dAngle, TempPt)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(DartPt2, Pt2)
                AddLineBP(Pt2, TempPt)
                FilledCircleMarking(DartPt2)
            Else  'When flare depth is less than dart length, do not rotate dart in
                'get length from bottom to waist on back at hip side taking into 
                'account the angle
                Pt2.X = DartPt2.X
                Pt2.Y = DartPt2.Y
                LegLength = LINELENGTH(Pt2, TempPt)
                LinePt(Pt2, TempPt, LegLength, -dAngle, TempPt)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(Pt2, TempPt)
                FilledCircleMarking(DartPt2)
            End If

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then  'If depth = hip, then A = hip point
            Pt2.X = DartPt2.X
            ' Both inner branches below set Pt2.Y again before it is used.
            Pt2.Y = -udtSetting.LFDartLength
            Pt1.X = BSideHip.X
            Pt1.Y = BSideHip.Y
            'arc from back waist to side hip R
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            AddArcBP(BSideWaist, dpP1, BSideHip)
            'create angle at the hemline---------------
            dpP1.X = BSideHip.X
            dpP1.Y = TempPt.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5)
            'end of angle for hemline-------------------
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            '----------------------------Draw darts for Panel-------------
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then 'Rotate dart in to make skirt hem even
                Pt2.X = DartPt2.X
                Pt2.Y = BSideHip.Y
                LegLength = LINELENGTH(Pt2, TempPt)
                LinePt(Pt2, TempPt, LegLength, -dAngle, TempPt)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(DartPt2, Pt2)
                AddLineBP(Pt2, TempPt)
                FilledCircleMarking(DartPt2)
            Else 'Do not rotate dart in when flare depth is less than dart length
                Pt2.Y = DartPt2.Y
                LegLength = LINELENGTH(Pt2, TempPt)
                LinePt(Pt2, TempPt, LegLength, -dAngle, TempPt)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(Pt2, TempPt)
                FilledCircleMarking(DartPt2)
            End If
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then  'If flare depth > hip depth
            'draw an arc from back side waist to side hip center
            '-----------------------Draw arc from side waist to side hip------
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            AddArcBP(BSideWaist, dpP1, BSideHip)
            '------------------locate side hem point on side seam----------------
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, Pt1)
            AddLineBP(BSideHip, Pt1)
            'Create angle at the hemline-----------------------------
            dpP1.X = Pt1.X
            dpP1.Y = TempPt.Y
            dAngle = INCHtoRAD(Pt1, dpP1, udtSetting.HemFlare / 5)
            'End of angle for hemline--------------------
            LegLength = LINELENGTH(Pt1, dpP1)
            LinePt(Pt1, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(Pt1, BSideHem)
            '-------------------------Draw dart marking for Panel-------
            AddLineBP(RDart2, DartPt2)
            FilledCircleMarking(DartPt2)
            '---------------------Create side legline for panel----
            'draw straight line from dart point to locate side back hem pt
            Pt2.X = DartPt2.X
            ' Pt2 is level with Pt1, so both legs of the panel start flaring at the same height.
            Pt2.Y = Pt1.Y
            AddLineBP(DartPt2, Pt2)
            'Draw angle----------------------
            LegLength = LINELENGTH(Pt2, TempPt)
            LinePt(Pt2, TempPt, LegLength, -dAngle, TempPt)
            AddLineBP(Pt2, TempPt)

        End If

        '====================Draw Hemline extension for Back Panel=====================
        Pt5.X = Pt2.X
        Pt5.Y = Pt2.Y
        '---------------Draw Hemline----------------------
        dpP1.X = TempPt.X + 3
        dpP1.Y = 0
        DrawHemline(BSideHem, TempPt)

        dSideHemLength = LENGTHOFARC(BSideHem, dpP1, TempPt)

        '---------------------Draw Side waistline for Panel-------------------
        dpP1.X = RDart2.X + 1 / 4
        dpP1.Y = RDart2.Y - 0.05
        AddLineBP(RDart2, BSideWaist)
        ' The back waist length starts as BCwd plus this panel's waist. The side back piece adds
        ' its own waist later.
        gdBWaistLength = BCwd + LENGTHOFARC(RDart2, dpP1, BSideWaist)

        dpP0.X = RDart2.X + 1
        dpP0.Y = RDart1.Y - 2
        dpP1.X = RDart2.X + 1
        dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = RDart2.X + 1 / 2
        dpP0.Y = CbWaistPt.Y - 4
        ' gsPieceName must be set before DrawText. The number 114 is the piece id that AddSeams
        ' and SeparatePieces use later.
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, 114)

        '-------------------------Draw Skirt Panel Pattern------------------
        '*************Draw the Back center front panel********************
        '------------Draw Hemline for Back Side Panel Pattern----------------
        '--------------Layer 8----------------------
        GetLayer(iLayerNum, colLayerColor, 8)

        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0

        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0

        If udtSetting.FlareDepth = 0 Then   'If flare depth = 0 then do NOT draw angle at back panel hip.
            'Locate hipside point & add seam angle
            Pt2.X = DartPt1.X
            Pt2.Y = DartPt1.Y

            Pt1.X = BSideWaist.X
            Pt1.Y = BSideWaist.Y

            'Create angle at the hemline-----------------------------
            dpP1.X = DartPt2.X
            dpP1.Y = BPanelHem.Y

            ' dAngle is recomputed only in this branch. The other branches reuse the angle left by
            ' the center back panel section.
            dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)

            'End of angle for hemline--------------------

            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            AddLineBP(LDart2, DartPt2)
            FilledCircleMarking(DartPt2)


            LegLength = LINELENGTH(BPanelHem, DartPt2)
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(DartPt2, BPanelHem)
            LegLength = LINELENGTH(Pt2, SideBackHem)
            LinePt(Pt2, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(Pt2, SideBackHem)

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then    'If flare depth is less than dart length then no angle needed
            '-------------------------------Draw Dart Marking for BACK Layers ---------------------
            AddLineBP(RDart1, DartPt1)
            FilledRectangleMarking(DartPt1)

            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)

            LegLength = LINELENGTH(DartPt1, SideBackHem)
            LinePt(DartPt1, SideBackHem, LegLength, -dAngle, SideBackHem)
            LegLength = LINELENGTH(DartPt2, BPanelHem)
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(DartPt1, SideBackHem)
            AddLineBP(DartPt2, BPanelHem)

        Else 'If depth is greater than dart, make seams even
            '-------------------------------Draw Dart Marking for BACK Layers ---------------------
            Pt2.X = DartPt1.X
            Pt1.X = DartPt2.X
            Pt1.Y = Pt1.Y

            AddLineBP(RDart1, DartPt1)
            FilledRectangleMarking(DartPt1)

            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)

            AddLineBP(DartPt1, Pt2)
            SideBackHem.X = Pt2.X
            SideBackHem.Y = SideBackHem.Y

            LegLength = LINELENGTH(Pt2, SideBackHem)
            LinePt(Pt2, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(Pt2, SideBackHem)

            AddLineBP(DartPt2, Pt1)
            BPanelHem.X = Pt1.X
            LegLength = LINELENGTH(Pt1, BPanelHem)
            LinePt(Pt1, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(Pt1, BPanelHem)
        End If

        '-----------------Draw Hemline for Side Back of the Layer-------------------
        dpP1.X = SideBackHem.X + 3
        dpP1.Y = 0

        DrawHemline(BPanelHem, SideBackHem)
        ' Saved for the total back hemline.
        dCenterHemLength = LENGTHOFARC(BPanelHem, dpP1, SideBackHem)

        dpP1.X = RDart1.X + 1 / 4
        dpP1.Y = RDart1.Y - 0.05
        AddLineBP(RDart1, LDart2)
        ' Adds the side back piece's waist to the running back waist length.
        gdBWaistLength = gdBWaistLength + LENGTHOFARC(RDart1, dpP1, LDart2)

        dpP0.X = LDart2.X - 1
        dpP0.Y = LDart2.Y - 2
        dpP1.X = LDart2.X - 1
        dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = LDart2.X - 1 / 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)


        'Draw Dart for Side and Panel fabric

        'Draw Hemline for Center Side Back----------
        '--------------Layer 2--------------------
        GetLayer(iLayerNum, colLayerColor, 2)

        ' Waist edge of the back piece, from center back to the first dart leg.
        AddLineBP(CbWaistPt, LDart1)

        If udtSetting.FlareDepth = 0 Then   'If flare depth = 0 then do NOT draw angle at back panel hip.
            '----------draw dart marking for side panel patterns----------
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y

            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then 'If flare depth < dart length, do NOT angle dart
            '----------draw dart marking for side panel patterns----------
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y

            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)
        Else 'If flare depth > dart length then angle darts to make even
            '----------draw dart marking for side panel patterns----------
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            'Create a line from dartpt to a leg---------------------
            Pt2.X = DartPt1.X
            ' Pt2 keeps its Y from the earlier sections, so this leg breaks at the same height as
            ' the others.
            Pt2.Y = Pt2.Y
            AddLineBP(DartPt1, Pt2)
            BCenterHem.X = Pt2.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(Pt2, BCenterHem)
            LinePt(Pt2, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(Pt2, BCenterHem)
        End If

        dpP1.X = CbHem.X + 1 / 4
        dpP1.Y = CbHem.Y
        DrawHemline(CbHem, BCenterHem)

        'Find total length of back side seam hemline
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BCenterHem) + dSideHemLength + dCenterHemLength + gdBHemlineExt

        ' The label sits just inside the body width on the negative X side.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        '===========================3D Code===================================================	
        If udtSetting.SeamAll > 0 Then
            ' Seams are added only after all three pieces exist, because AddSeams works on the
            ' piece ids 112 to 114.
            DrawFlaredPrincessPanelBackHemline(CbHem, DartPt1, DartPt1, Pt1, Pt5, BCenterHem, SideBackHem, BSideHem, BPanelHem, TempPt)
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
            AddSeams(114, colLSSBack, True)
        End If
        '=====================================================================================
        ' -------------------------Separate Back Skirt Piece for plotting-------------------------------------
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(114, dpP0)
        ' Each later piece is placed 3 further left, with Y reset to 0.
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

End Module
