' Drafts pattern pieces for the paper-bag, eight-panel and swirl skirt styles by drawing lines,
' arcs and markings into the active CAD drawing. Each routine picks a layer with GetLayer and gets
' base measurements from GetSkirtDimensions and the dart helpers. It then rewrites shared
' module-level points such as CfWaistPt, FSideHip, DartPt1, dpP0 and dpP1 in place, so each
' point's value depends on the steps before it. Pieces are identified by numeric codes passed to
' DrawText, AddSeams and SeparatePieces, and seams are added only when udtSetting.SeamAll is
' positive. PaperBagSkirtFront ends by calling PaperBagSkirtBack, and PanelSkirtFront ends by
' calling EightPanelFacing.
Imports System.Math

Partial Module modSkirtStyles

#Region "Module level Variable Declaration"


#End Region

    ''' <summary>
    ''' Builds the paper-bag front as a center front piece (108) between FExtension and the right
    ''' dart leg, an upper side front and pocket (111) and a lower side front and pocket (109)
    ''' between the left dart leg and the side, and a waist tab (131). Any exception, including one
    ''' raised inside PaperBagSkirtBack, is reported through GeneralError under this method's name.
    ''' </summary>
    Friend Sub PaperBagSkirtFront()

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Casing height above the waist; every top edge below is drawn at CfWaistPt.Y +
            ' Casing, so changing it moves the top of every piece.
            Casing = 5

            ' Both dart legs take the dart point's X, so the dart becomes one vertical split line
            ' between pieces rather than a wedge.
            RDart1.X = DartPt1.X
            RDart1.Y = RDart1.Y

            LDart1.X = DartPt1.X
            LDart1.Y = LDart1.Y

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Closures 4 and 5 draw the extension edge with DrawCF in two parts: the casing
            ' height, then a further SeamAll above it. Other closures draw a plain line of casing
            ' height.
            Select Case udtStyle.LClosure
                Case 4, 5 'draw the extension
                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y + Casing
                    DrawCF(dpP0, dpP1)
                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y + Casing + udtSetting.SeamAll
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y + Casing
                    DrawCF(dpP0, dpP1)


                Case Else
                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y + Casing
                    AddLineBP(dpP0, dpP1)

            End Select


            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y + Casing
            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP0.X = RDart1.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)


            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y
            ' Marks the waist from X = 0 to the right dart leg.
            DrawMarkings(dpP0, RDart1)


            ' Vertical split line from the right dart leg down to the hem level, Y = 0.
            dpP1.X = RDart1.X
            dpP1.Y = 0
            AddLineBP(RDart1, dpP1)

            dpP1.X = RDart1.X
            dpP1.Y = 0
            If udtStyle.HemlineTreatment > 0 Then 'add as line
                AddLineBP(CfHem, dpP1)
            Else
                DrawHemline(CfHem, dpP1)
            End If
            ' Center front hem length, kept here to be added into gdFHemline later.
            gdHemLength = LINELENGTH(CfHem, dpP1)

            If udtStyle.FKickPleat = True Then DrawFrontKickPleat(0)


            dpP0.X = RDart1.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            ' Layer 3 holds the upper side piece. FSideHip.Y is set 13 below the waist as this
            ' piece's lower edge. It is reset to 7 below later for the lower piece, so the two
            ' pieces overlap by 6.
            GetLayer(iLayerNum, colLayerColor, 3)
            FSideWaist.X = FSideHip.X
            FSideHip.Y = FSideWaist.Y - 13

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y + Casing
            dpP1.X = LDart1.X
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FSideWaist.X
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP0.X = LDart1.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = LDart1.X
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP1.X = LDart1.X
            dpP1.Y = LDart1.Y - 13
            AddLineBP(LDart1, dpP1)

            DrawMarkings(LDart1, FSideWaist)
            ' Waist length leaves out the dart: the distance from X = 0 to the right leg, plus the
            ' left leg to the side waist. For example, RDart1.X = -3 and a left-leg-to-side
            ' distance of 4 give 7.
            gdFWaistLength = Abs(RDart1.X) + LINELENGTH(LDart1, FSideWaist)

            AddLineBP(FSideWaist, FSideHip)

            dpP0.X = FSideHip.X
            dpP0.Y = FSideWaist.Y - 7
            dpP1.X = LDart1.X
            dpP1.Y = LDart1.Y - 7
            DrawMarkings(dpP0, dpP1)
            FilledRectangleMarking(dpP0)
            FilledCircleMarking(dpP1)

            ' Lower edge of the upper piece, 13 below the waist, with triangle markings at both
            ' ends.
            dpP1.X = LDart1.X
            dpP1.Y = LDart1.Y - 13
            AddLineBP(dpP1, FSideHip)

            DrawTriangleMarking(dpP1)
            DrawTriangleMarking(FSideHip)

            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 3
            dpP1.Y = FSideHip.Y + 2
            DrawGrainline(dpP0, dpP1)


            dpP0.X = FSideHip.X + 3.5
            dpP0.Y = CfWaistPt.Y - 3
            gsPieceName = "Upper Side Front and Pocket"
            DrawText(dpP0, 111)

            '************Draw the Foldline*******************************************
            GetLayer(iLayerNum, colLayerColor, 7)

            ' Layer 7 holds the lower side piece, which starts on the 7-below line.
            dpP0.X = LDart1.X
            dpP0.Y = LDart1.Y - 7
            dpP1.X = LDart1.X
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' HemlineSweep 3 moves the side hem 1 unit in +X from the hip. Any other value keeps
            ' the side straight.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1

            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHip.Y = FSideWaist.Y - 7
            FSideHem.Y = 0

            AddLineBP(FSideHip, FSideHem)

            dpP0.X = LDart1.X
            dpP0.Y = LDart1.Y - 7
            DrawMarkings(FSideHip, dpP0)
            FilledRectangleMarking(FSideHip)
            FilledCircleMarking(dpP0)

            '*************************************************************
            dpP0.X = FSideHip.X + 3
            dpP0.Y = LDart1.Y - 7.25
            gsPieceName = "Foldline"
            DrawTextToAngle(dpP0, 0)

            ' A 6-unit extension above the 7-below line reaches to 1 below the waist and closes a
            ' rectangle on top of the lower piece, with triangle markings at its top corners.
            dpP0.X = LDart1.X
            dpP0.Y = FSideHip.Y + 6
            dpP1.X = LDart1.X
            dpP1.Y = FSideHip.Y
            AddLineBP(dpP0, dpP1)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 6
            AddLineBP(FSideHip, dpP1)

            dpP0.X = LDart1.X
            dpP0.Y = FSideHip.Y + 6
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 6
            AddLineBP(dpP0, dpP1)

            DrawTriangleMarking(dpP1)
            DrawTriangleMarking(dpP0)


            dpP1.X = LDart1.X
            dpP1.Y = 0
            If udtStyle.HemlineTreatment > 0 Then 'add as line
                AddLineBP(FSideHem, dpP1)

            Else
                DrawHemline(FSideHem, dpP1)

            End If

            ' Front hem total is the side hem plus the center hem plus gdFHemlineExt. The side hem
            ' length is also kept in LegLength, which sizes the waist tab.
            gdFHemline = LINELENGTH(FSideHem, dpP1) + gdHemLength + gdFHemlineExt
            LegLength = LINELENGTH(FSideHem, dpP1)

            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 3
            dpP1.X = FSideHip.X + 3
            dpP1.Y = 3
            DrawGrainline(dpP0, dpP1)


            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - 5
            gsPieceName = "Lower Side Front and Pocket"
            DrawText(dpP0, 109)

            '*************Draw Waist Tab**************************************************
            GetLayer(iLayerNum, colLayerColor, 9)
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y + 1.5
            dpP1.X = FSideWaist.X + 1
            dpP1.Y = FSideWaist.Y + 0.75
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X + 1
            dpP1.Y = FSideWaist.Y + 0.75
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y + 1.5
            dpP1.X = FSideWaist.X - LegLength * 2
            dpP1.Y = FSideWaist.Y + 1.5
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X - LegLength * 2
            dpP1.Y = FSideWaist.Y
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X - LegLength * 2
            dpP0.Y = FSideWaist.Y + 1.5
            dpP1.X = FSideWaist.X - LegLength * 2 - 1
            dpP1.Y = FSideWaist.Y + 0.75
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X - LegLength * 2
            dpP0.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X - LegLength * 2 - 1
            dpP1.Y = FSideWaist.Y + 0.75
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X - LegLength
            dpP0.Y = FSideWaist.Y + 0.75
            gsPieceName = "Waist Tab"
            DrawText(dpP0, 131)


            ' Seams are added per piece code. DrawStraightSideFrontHemline runs right after the
            ' center front seam.
            If udtSetting.SeamAll > 0 Then

                AddSeams(108, colLFront, True)
                DrawStraightSideFrontHemline(RDart1.X, FSideHip, 0)

                AddSeams(111, colLCFront, True)
                AddSeams(109, colLSFront, True)
                AddSeams(131, colYFront, True)

            End If

            ' The lower side piece uses a computed offset; the upper side piece and the tab use
            ' fixed offsets.
            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(109, dpP0)


            dpP0.X = -12
            dpP0.Y = 0
            SeparatePieces(111, dpP0)

            dpP0.X = -18
            dpP0.Y = 8
            SeparatePieces(131, dpP0)

            ' The back is drafted in the same call. It has no handler of its own, so its failures
            ' land in the Catch below.
            PaperBagSkirtBack()

        Catch ex As Exception
            Dim errName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(errName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the paper-bag back as a center back piece (112) between CbWaistPt and the left dart
    ''' leg, and a side back piece (113) between the right leg and the side, with the same casing
    ''' height as the front. It has no Try block, so errors go to the caller.
    ''' </summary>
    Friend Sub PaperBagSkirtBack()

        GetLayer(iLayerNum, colLayerColor, 2)

        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        ' Provisional back waist length; it is overwritten once the dart legs are placed.
        gdBWaistLength = BWaist + BDart

        Casing = 5

        RDart1.X = DartPt1.X

        LDart1.X = DartPt1.X


        ' Closure 4 draws the center back casing edge as a plain line. Other closures use DrawCB
        ' for the casing height and a further SeamAll above it.
        Select Case udtStyle.LClosure
            Case 4
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y + Casing
                AddLineBP(CbWaistPt, dpP1)

            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y + Casing
                DrawCB(CbWaistPt, dpP1)


                dpP0.X = CbWaistPt.X
                dpP0.Y = CbWaistPt.Y + Casing + udtSetting.SeamAll
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y + Casing
                DrawCB(dpP0, dpP1)

        End Select

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + Casing
        dpP1.X = LDart1.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP0.X = LDart1.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = LDart1.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        DrawMarkings(CbWaistPt, LDart1)

        dpP0.X = LDart1.X
        dpP0.Y = 0
        AddLineBP(dpP0, LDart1)

        ' Center back hem runs from the dart line's X at hem level to CbHem.
        dpP0.X = DartPt1.X
        dpP0.Y = 0
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(dpP0, CbHem)
        Else
            DrawHemline(dpP0, CbHem)
        End If
        gdHemLength = LINELENGTH(dpP0, CbHem)

        ' The back kick pleat is drawn only for closure 4, with hem treatment 0 and BKickPleat
        ' set.
        If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
            DrawBackKickPleat(0)
        End If

        GetLayer(iLayerNum, colLayerColor, 8)

        BSideWaist.X = BSideHip.X

        dpP0.X = BSideWaist.X
        dpP0.Y = CbWaistPt.Y + Casing
        dpP1.X = RDart1.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP0.X = BSideWaist.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = BSideWaist.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP0.X = RDart1.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = RDart1.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP1.X = RDart1.X
        dpP1.Y = 0
        AddLineBP(RDart1, dpP1)

        DrawMarkings(RDart1, BSideWaist)
        ' The center portion is measured from X = -gdBodyWidth to the left leg, plus the right leg
        ' to the side waist, so the dart intake is left out.
        gdBWaistLength = Abs(-gdBodyWidth - LDart1.X) + LINELENGTH(RDart1, BSideWaist)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' Closure 21 draws the side waist-to-hip edge with DrawMarkings; other closures draw it as
        ' a line.
        Select Case udtStyle.LClosure
            Case 21
                DrawMarkings(BSideWaist, BSideHip)

            Case Else 'draw closure straight
                AddLineBP(BSideWaist, BSideHip)
        End Select

        ' Sweep 3 shifts the back side hem 1 unit in -X, the opposite of the front's +X shift.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1

        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0
        AddLineBP(BSideHip, BSideHem)

        FilledRectangleMarking(BSideHip)


        dpP1.X = LDart1.X
        dpP1.Y = 0
        If udtStyle.HemlineTreatment > 0 Then 'add as line

            AddLineBP(BSideHem, dpP1)

        Else
            DrawHemline(BSideHem, dpP1)

        End If

        ' Back hem total: the side part, plus the center part from gdHemLength, plus
        ' gdBHemlineExt.
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdHemLength + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then

            AddSeams(112, colLBack, True)

            DrawStraightSideBackHemline(LDart1.X, BSideHip, 0)

            AddSeams(113, colLSBack, True)

        End If

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        ' Both back pieces are offset from FSideHip.X as reset by GetSkirtDimensions in this
        ' method, by 6 and 9 in -X.
        dpP0.X = FSideHip.X - 6
        dpP0.Y = 0
        SeparatePieces(113, dpP0)

        dpP0.X = FSideHip.X - 9
        dpP0.Y = 0
        SeparatePieces(112, dpP0)


    End Sub

    ''' <summary>
    ''' Drafts one eight-panel gore (108) that widens from waist to hip and flares 2 more on each
    ''' side at the hem, with a hem that dips 3 at its middle, then drafts its facing. Left-side
    ''' points use the shared fields; the right-side points are the locals pSideHipBack and
    ''' pSideHemBack.
    ''' </summary>
    Friend Sub PanelSkirtFront()

        Dim pLength As Double
        Dim pSideHipBack As New Point2d
        Dim pSideHemBack As New Point2d

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            pLength = udtSetting.FinLength + 3

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            ' FHip is the absolute X of the side hip. For garment type 3, with waist fit 3 or with
            ' no front or no back torso darts, waist and hip both become the average of the front
            ' and back straight waist lengths, which removes the hip flare.
            FHip = Abs(FSideHip.X)
            If giGarmentType = 3 Then
                If udtStyle.WaistFit = 3 Then
                    FWaist = (gdFStWaistLen + gdBStWaistLen) / 2
                    FHip = FWaist

                End If

                If udtStyle.NumFTorsoDarts = 0 Or udtStyle.NumBTorsoDarts = 0 Then

                    FWaist = (gdFStWaistLen + gdBStWaistLen) / 2
                    FHip = FWaist

                End If

            End If

            DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth

            ' Example with CfWaistPt.X = 0, FWaist 8 and FHip 12: the side waist X is -4, the side
            ' hip X is -6 and the right hip X is 2. The panel is then 4 wide at the waist and 8 at
            ' the hip.
            FSideWaist.X = CfWaistPt.X - FWaist / 2
            FSideWaist.Y = CfWaistPt.Y

            FSideHip.X = FSideWaist.X - (FHip - FWaist) / 2
            pSideHipBack.X = (FHip - FWaist) / 2

            ' pSideHipBack takes FSideHip.Y before FSideHip moves to hip depth, so its Y is the
            ' one from GetSkirtDimensions.
            pSideHipBack.Y = FSideHip.Y
            FSideHip.Y = DartPt1.Y

            '*************************************************

            FSideHem.X = FSideHip.X - 2

            ' Both hem points flare 2 beyond their hip points. Their Y is the existing FSideHem.Y,
            ' which this method never sets.
            pSideHemBack.X = pSideHipBack.X + 2
            pSideHemBack.Y = FSideHem.Y


            AddLineBP(CfWaistPt, FSideWaist)
            ' Applies SetNumCopiesXData with 7 to the last entity added, which is the waist line.
            gActiveCAD.Last(glEHandle0)
            SetNumCopiesXData(glEHandle0, 7)
            AddLineBP(FSideWaist, FSideHip)

            AddLineBP(pSideHipBack, CfWaistPt)

            AddLineBP(FSideHip, FSideHem)

            AddLineBP(pSideHipBack, pSideHemBack)

            '*************************************************
            FilledRectangleMarking(FSideHip)
            FilledRectangleMarking(pSideHipBack)

            ' Grainline at FSideWaist.X / 2, midway between the waist edges when CfWaistPt.X is 0.
            dpP0.X = FSideWaist.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideWaist.X / 2
            dpP1.Y = FSideHem.Y
            DrawGrainline(dpP0, dpP1)

            '****************************************************
            dpP0.X = FSideWaist.X / 2
            ' Hem point 3 below the hem at the grain X; both hem corners join it to form the
            ' pointed hem.
            dpP0.Y = FSideHem.Y - 3

            AddLineBP(FSideHem, dpP0)

            AddLineBP(pSideHemBack, dpP0)


            FilledCircleMarking(FSideHem)
            FilledCircleMarking(pSideHemBack)

            If udtSetting.SeamAll > 0 Then

                AddSeams(108, colLFront, True)
            End If

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Eight Panel"
            DrawStyleText(dpP0, 108)

            ' Passes the final side points and right-hand points so the facing matches the panel's
            ' lower edge.
            EightPanelFacing(FSideHip, FSideHem, pSideHipBack, pSideHemBack)

        Catch ex As Exception
            Dim errName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(errName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the panel facing (129). Each side point moves from its hem toward its hip by
    ''' FacingWidth, the two are joined across, and the pointed hem is repeated 3 below at the
    ''' midpoint X of the new top edge. Errors go to GeneralError under this method's name.
    ''' </summary>
    Friend Sub EightPanelFacing(FSideHip As Point2d, FSideHem As Point2d, RFSideHip As Point2d, RFSideHem As Point2d)

        Try
            GetLayer(iLayerNum, colLayerColor, 13)
            ' The moved points replace the hip parameters inside this method; the hem points keep
            ' their passed values.
            Locate(FSideHem, FSideHip, udtSetting.FacingWidth, FSideHip)

            AddLineBP(FSideHip, FSideHem)
            gActiveCAD.Last(glEHandle0)
            SetNumCopiesXData(glEHandle0, 7)
            Locate(RFSideHem, RFSideHip, udtSetting.FacingWidth, RFSideHip)
            AddLineBP(RFSideHip, RFSideHem)

            AddLineBP(FSideHip, RFSideHip)
            LocateMid(FSideHip, RFSideHip, dpP0)
            dpP0.Y = FSideHem.Y - 3
            AddLineBP(FSideHem, dpP0)

            AddLineBP(RFSideHem, dpP0)

            FilledCircleMarking(FSideHem)
            FilledCircleMarking(RFSideHem)
            ' Grainline from just below the top edge to 1 above the hem level, at half of
            ' FSideHip.X.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = FSideHip.Y - 0.25
            dpP1.X = FSideHip.X / 2
            dpP1.Y = FSideHem.Y - 1
            DrawGrainline(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then

                AddSeams(129, colFacingFront, True)
            End If

            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHip.Y - 1
            gsPieceName = "Eight Panel Facing"
            DrawText(dpP0, 129)

            ' The facing is offset 8 in -X from its top-side point.
            dpP0.X = FSideHip.X - 8
            dpP0.Y = 0
            SeparatePieces(129, dpP0)

        Catch ex As Exception
            Dim errName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(errName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts one swirl skirt piece (108). It closes the front dart by rotating about the dart
    ''' point, swings the hip and hem by further angles, and draws the side seam and hem as arcs.
    ''' Each point is derived from earlier rotated ones, so reordering steps changes the shape.
    ''' </summary>
    Friend Sub SwirlSkirt()

        Dim pLength As Double

        Try

            GetLayer(iLayerNum, colLayerColor, 1)

            pLength = udtSetting.FinLength + 3

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            ' The dart point drops to hip depth, so the rotations below pivot at hip level.
            DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth

            ' Rotating the side waist about the dart point by minus the dart angle closes the
            ' dart.
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)

            LegLength = LINELENGTH(FSideWaist, DartPt1)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            dpP1.X = -0.25
            dpP1.Y = CfWaistPt.Y
            ' LocatePtArc then repositions FSideWaist using CfWaistPt, a waist-level point 0.25 in
            ' -X, the rotated side waist and FWaist.
            LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)

            dpP1.X = 0
            dpP1.Y = 0

            ' New angle from INCHtoRAD with CfWaistPt, the origin and 8. The side hip, and a
            ' hem-level point below it, are both rotated about DartPt1 by this angle.
            dAngle = INCHtoRAD(CfWaistPt, dpP1, 8)

            LegLength = LINELENGTH(FSideHip, DartPt1)    'in case hipwidth changes FSideHip
            LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)

            'In case hipdepth changes FSideHip.Y by not using locatenew
            Locate(FSideWaist, FSideHip, udtSetting.HipDepth, FSideHip)

            dpP0.X = FSideHip.X
            dpP0.Y = 0

            LegLength = LINELENGTH(DartPt1, dpP0)
            LinePt(DartPt1, dpP0, LegLength, -dAngle, FSideHem)

            ' P0 is taken 0.25 along the hip-to-hem line before the 35 degree turn and becomes the
            ' middle point of the side seam arc.
            Locate(FSideHip, FSideHem, 0.25, P0)

            dAngle = DEG2RAD(35)

            LegLength = LINELENGTH(FSideHip, FSideHem)
            LinePt(FSideHip, FSideHem, LegLength, -dAngle, FSideHem)

            ' The hem sits pLength - HipDepth from the hip, where pLength is the finished length
            ' plus 3. For FinLength 24 and HipDepth 8, this is 19.
            Locate(FSideHip, FSideHem, pLength - udtSetting.HipDepth, FSideHem)

            ' P1 starts FWaist / 2 from the hip toward the side waist and is then rotated about
            ' FSideHip by gdRAngle.
            Locate(FSideHip, FSideWaist, FWaist / 2, P1)
            LinePt(FSideHip, P1, FWaist / 2, -gdRAngle, P1)

            LegLength = LINELENGTH(CfWaistPt, P1)    'used in locate P2

            ' CfWaistPt becomes the waist midpoint only after LegLength was measured from its old
            ' position. P2 therefore lies LegLength + 0.25 from the new point toward P1.
            LocateMid(FSideWaist, CfWaistPt, CfWaistPt)
            AddLineBP(CfWaistPt, FSideWaist)

            Locate(CfWaistPt, P1, LegLength + 0.25, P2)
            AddLineBP(CfWaistPt, P1)

            AddLineBP(FSideWaist, FSideHip)

            ' The side seam is an arc through P0; the hem is an arc from FSideHem through P2 to
            ' P1.
            AddArcBP(FSideHip, P0, FSideHem)

            FilledRectangleMarking(FSideHip)
            dpP0.X = FSideHip.X + 3
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X + 3
            dpP1.Y = CfWaistPt.Y - 6
            DrawGrainline(dpP0, dpP1)

            AddArcBP(FSideHem, P2, P1)

            If udtSetting.SeamAll > 0 Then

                AddSeams(108, colLFront, True)
            End If

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Swirl Skirt"
            DrawStyleText(dpP0, 108)


        Catch ex As Exception
            Dim errName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(errName, ex)
        End Try
    End Sub

End Module
