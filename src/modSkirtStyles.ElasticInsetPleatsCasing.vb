' Drafts two elastic-waist skirt patterns onto numbered layers: an inset-pleat skirt (front and
' back) and a straight skirt with a fold-over waist casing (front and back). Each routine first
' fills the shared waist, hip, dart and hem points through GetSkirtDimensions. It then draws lines
' and markings on the current layer, adds seam allowances by piece number, and labels pieces after
' setting the shared gsPieceName. Finally it moves pieces apart with SeparatePieces. Values such
' as gdFWaistLength, gdBWaistLength, BCwd, DartPt1 and LegLength are module-level state, so
' BackInsetPanel depends on what InsetPleatsElasticSkirtBack leaves behind. Most vertical lines
' run down to Y = 0, where hemlines are drawn.
Imports cyneRia.modCalcSkirtLengths
Imports cyneRia.modDrawHemAllowances
Imports cyneRia.modSeams
Imports cyneRia.modMarkings
Imports cyneRia.modStructures

Partial Module modSkirtStyles

#Region "Inset Pleats Elastic Skirt - Front"


    ''' <summary>
    ''' Splits the front along a vertical line through the dart point into a center front piece
    ''' (108, layer 1) and a side front piece (109, layer 7). Both pieces draw that split line, and
    ''' only the side piece is moved away at the end.
    ''' </summary>
    Friend Sub InsetPleatsElasticSkirtFront()

        Try
            'LAYER 1 - LEFT Front
            GetLayer(iLayerNum, colLayerColor, 1)

            'D9 Get Front Skirt Dimensions
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            'F1.0 Calculate Skirt Front dart point
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            'F1.1 Calculate Skirt Front Hemline 
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'F1.2 G Center Front Seamline
            SkirtFrontSeams(CfWaistPt, CfHem)

            'F2 Mark the Front Skirt darts and center lines
            RDart1.X = DartPt1.X
            ' Waistline of the center front piece, from X = 0 to the split line. RDart1.X was just
            ' set to DartPt1.X, so the dart becomes a straight vertical cut rather than a wedge.
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)

            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(RDart1, dpP1)

            ' Marks the dart point LFDartLength below the center front waist height, on the split
            ' line.
            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            FilledRectangleMarking(dpP0)

            dpP1.X = DartPt1.X
            dpP1.Y = 0
            ' Hem of the center front piece spans from CfHem to the split line at Y = 0.
            DrawHemline(CfHem, dpP1)

            'LAYER 7 - Left Front Panel
            GetLayer(iLayerNum, colLayerColor, 7)

            'F3 Calculate Waistline
            FSideWaist.X = FSideHip.X

            'F4 Draw the skirt dart
            dpP1.X = DartPt1.X
            ' The split line is drawn again on layer 7 so the side front piece has its own edge.
            ' FSideWaist.X was set to FSideHip.X above, which makes the side seam vertical from
            ' waist to hip.
            dpP1.Y = 0
            AddLineBP(dpP1, RDart1)
            FilledRectangleMarking(DartPt1)
            AddLineBP(RDart1, FSideWaist)

            'Length will be stored in SkirtFrontNotes procedure
            gdFWaistLength = Math.Abs(RDart1.X) + LINELENGTH(RDart1, FSideWaist)

            ' The waist length adds the center front width from X = 0 to the split line and the
            ' slanted side front waist. The width is taken as an absolute value, so the sign of
            ' RDart1.X does not matter: RDart1.X = 3 with a 4-unit side segment gives 7. Closure
            ' 21 draws the side seam above the hip as markings, leaving an opening.
            Select Case udtStyle.LClosure
                Case 21  'Draw opening
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else

                    AddLineBP(FSideWaist, FSideHip)
            End Select

            'F3 Hemline Sweep
            If udtStyle.HemlineSweep = 3 Then
                ' Hemline sweep 3 moves the side hem one unit in +X from the hip, flaring the side
                ' seam. Any other sweep keeps it straight down.
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0
            AddLineBP(FSideHip, FSideHem)
            FilledRectangleMarking(FSideHip)

            dpP1.X = DartPt1.X
            dpP1.Y = 0
            ' Hem of the side front piece, from its side hem to the split line.
            DrawHemline(FSideHem, dpP1)

            'F5 Hip tuck only for seated figures
            If udtMeas.SeatedFigure = True Then
                'F4 Draw hip tuck line
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            ' Piece 108 gets its allowance first. The side front hemline is then drawn with its
            ' allowance, before piece 109 gets its allowance.
            If udtSetting.SeamAll > 0 Then
                'FS1 Add Seam Allowances
                AddSeams(108, colLFront, True)
                DrawStraightSideFrontHemline(DartPt1.X, FSideHip, 0)
                AddSeams(109, colLSFront, True)
            End If

            'Piece Name
            dpP0.X = DartPt1.X + 0.5
            ' Labels sit 4 units below the waist height. The front label is just right of the
            ' split line and the side label is 2 units right of the side hip.
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)

            'Move the side front piece over
            GetSeparatePiecesFrontOffset(dpP0)
            ' GetSeparatePiecesFrontOffset overwrites dpP0 with the move distance. Only piece 109
            ' moves; piece 108 stays where it was drawn.
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
#End Region

#Region "Inset Pleats Elastic Back Skirt - BO"
    ''' <summary>
    ''' Builds the back as a center back piece (112) that stops at KickPleatHeight and a full-length
    ''' side back piece (113) on layer 8. BackInsetPanel then adds the pleated panel (132), whose
    ''' top edge sits at that same height.
    ''' </summary>
    Friend Sub InsetPleatsElasticSkirtBack()


        'LAYER 2 - RIGHT Back 
        GetLayer(iLayerNum, colLayerColor, 2)

        'D9 Get Back Skirt Dimensions
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        'F1.0 Calculate Skirt Back dart point
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)

        ' Setting LDart1.X to DartPt1.X turns the dart into a vertical split.
        ' CalcOneBackSkirtDartPoint takes LDart1 and RDart1 in the opposite order from the front
        ' call. The center back line runs only from the waist down to KickPleatHeight.
        LDart1.X = DartPt1.X
        dpP1.X = CbWaistPt.X
        dpP1.Y = udtSetting.KickPleatHeight
        DrawCB(CbWaistPt, dpP1)
        AddLineBP(CbWaistPt, LDart1)

        ' The split line and the bottom edge of the center back piece both end at KickPleatHeight.
        ' The bottom edge runs from the split line across to CbWaistPt.X, closing the piece.
        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, LDart1)
        FilledRectangleMarking(DartPt1)

        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        dpP1.X = CbWaistPt.X
        dpP1.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, dpP1)

        'B4 Draw center back seam allowances
        If udtSetting.SeamAll > 0 Then
            ' Extends the center back line at X = -gdBodyWidth by SeamAll above the waist and by
            ' SeamAll below KickPleatHeight.
            dpP1.X = -gdBodyWidth
            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.KickPleatHeight
            dpP1.X = -gdBodyWidth
            dpP1.Y = udtSetting.KickPleatHeight - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
        End If

        'LAYER 8 - Back Left Panel
        GetLayer(iLayerNum, colLayerColor, 8)

        'B7 Calculate waist top Back Line
        BSideWaist.X = BSideHip.X

        'F4 Draw the skirt dart
        dpP1.X = DartPt1.X
        ' On layer 8 the split line runs the full length to Y = 0, unlike on the center back
        ' piece.
        dpP1.Y = 0
        AddLineBP(LDart1, dpP1)
        FilledRectangleMarking(DartPt1)
        AddLineBP(LDart1, BSideWaist)

        'Length will be stored in SkirtBackNotes procedure
        gdBWaistLength = Math.Abs(-gdBodyWidth - LDart1.X) + LINELENGTH(LDart1, BSideWaist)

        ' The back waist length adds the horizontal distance from X = -gdBodyWidth to the split
        ' line and the slanted side back waist. With gdBodyWidth 10, LDart1.X -6 and a 3-unit side
        ' segment it is 4 + 3 = 7. Closure 21 leaves the side seam open as markings, as on the
        ' front.
        Select Case udtStyle.LClosure
            Case 21  'Draw opening
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)

        End Select

        If udtStyle.HemlineSweep = 3 Then
            ' Sweep 3 shifts the side hem by -1 in X, the mirror of the front's +1.
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)


        dpP1.X = DartPt1.X
        dpP1.Y = 0
        ' Hem of the side back piece, from its side hem to the split line.
        DrawHemline(BSideHem, dpP1)

        'B4 Draw side seam allowances
        If udtSetting.SeamAll > 0 Then
            ' Piece 112 gets its allowance, then the side back hemline is drawn, then piece 113
            ' gets its allowance.
            AddSeams(112, colLBack, True)
            DrawStraightSideBackHemline(DartPt1.X, BSideHip, 0)
            AddSeams(113, colLSBack, True)
        End If

        'Back Piece Center Back Name
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        'Side Back Piece Name
        dpP0.X = -(gdBodyWidth - (BCwd + BDart / 2 + 1))
        ' The side back label sits BCwd + BDart / 2 + 1 in from -gdBodyWidth. With gdBodyWidth 10,
        ' BCwd 3 and BDart 1 this gives X = -5.5.
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)
        'Move the side back piece over
        GetSeparatePiecesBackOffset(dpP0)
        ' dpP0 now holds the back offset. Piece 113 moves by it, and piece 112 then moves 3 units
        ' less in X with no vertical shift.
        SeparatePieces(113, dpP0)


        'Move the Back piece over
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        ' This call must come after the lines above. It reads BCwd and BDart, then changes BCwd,
        ' DartPt1 and BDartPt1, which the side back label had already used in their earlier form.
        BackInsetPanel()

        Exit Sub

    End Sub

    ''' <summary>
    ''' Draws the rectangular pleated panel on layer 10 between Y = 0 and KickPleatHeight. Its width
    ''' is twice the back center width plus half the back dart, plus five pleat widths. BDart / 2 is
    ''' added to the shared BCwd in place, so every further call widens the panel again.
    ''' </summary>
    Friend Sub BackInsetPanel()

        Dim HemLine, PleatTopWidth, PleatsWidth As Double
        Dim PleatsQty As Integer
        Dim CenterPt As New Point2d


        'LAYER 10 - INSTRUCTIONS
        GetLayer(iLayerNum, colLayerColor, 10)

        ' PleatsQty only sizes the width. The pleat lines below are placed one at a time: one
        ' center pleat and two on each side.
        PleatsQty = 5
        PleatsWidth = udtSetting.PleatWidth
        HemLine = udtSetting.KickPleatHeight
        BCwd = BCwd + BDart / 2
        ' With BCwd 2.5 and BDart 1, BCwd becomes 3. A PleatWidth of 1 then gives PleatTopWidth =
        ' 6 + 5 = 11.
        PleatTopWidth = BCwd * 2 + PleatsQty * PleatsWidth

        ' Continuing the example with gdBodyWidth 10: the right edge DartPt1.X is -7, CenterPt.X
        ' is -12.5 and the left edge BDartPt1.X is -18. All three sit at the panel top, HemLine.
        DartPt1.X = -(gdBodyWidth - BCwd)
        DartPt1.Y = HemLine

        CenterPt.X = DartPt1.X - PleatTopWidth / 2
        CenterPt.Y = HemLine

        BDartPt1.X = DartPt1.X - PleatTopWidth
        BDartPt1.Y = HemLine

        'Draw Center Lines
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        ' Panel outline: right side, top edge and left side, then the hem along Y = 0.
        AddLineBP(DartPt1, dpP1)

        AddLineBP(DartPt1, BDartPt1)

        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(BDartPt1, dpP1)


        dpP0.X = DartPt1.X
        dpP0.Y = 0
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        DrawHemline(dpP0, dpP1)

        'Draw the center pleat
        dpP1.X = CenterPt.X
        dpP1.Y = 0
        ' Each pleat is a center line with a leg PleatWidth / 2 to either side, all running the
        ' full panel height.
        DrawPleatCenter(CenterPt, dpP1)

        dpP0.X = CenterPt.X + PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X + PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)


        dpP0.X = CenterPt.X - PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X - PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = DartPt1.X
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X
        dpP1.Y = DartPt1.Y
        ' LegLength is half the panel width, 5.5 in the example. The two right pleats sit one
        ' third and two thirds of it from the center, at X = -10.67 and -8.83.
        LegLength = LINELENGTH(dpP0, dpP1) 'Length of leg


        'Draw the first right pleat
        dpP0.X = CenterPt.X + LegLength / 3
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X + LegLength / 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = CenterPt.X + LegLength / 3 - PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X + LegLength / 3 - PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = CenterPt.X + LegLength / 3 + PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X + LegLength / 3 + PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)


        'Draw the second right pleat
        dpP0.X = CenterPt.X + LegLength / 3 * 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X + LegLength / 3 * 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = CenterPt.X + LegLength / 3 * 2 - PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X + LegLength / 3 * 2 - PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = CenterPt.X + LegLength / 3 * 2 + PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X + LegLength / 3 * 2 + PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        'Left leg
        dpP0.X = BDartPt1.X
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X
        dpP1.Y = DartPt1.Y
        ' CenterPt is the midpoint, so the left leg has the same length and the left pleats mirror
        ' the right ones, at -14.33 and -16.17 in the example.
        LegLength = LINELENGTH(dpP0, dpP1) 'Length of Leg

        'Draw the first left pleat
        dpP0.X = CenterPt.X - LegLength / 3
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X - LegLength / 3
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = CenterPt.X - LegLength / 3 - PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X - LegLength / 3 - PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = CenterPt.X - LegLength / 3 + PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X - LegLength / 3 + PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)


        'Draw the second left pleat
        dpP0.X = CenterPt.X - LegLength / 3 * 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X - LegLength / 3 * 2
        dpP1.Y = 0
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = CenterPt.X - LegLength / 3 * 2 - PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X - LegLength / 3 * 2 - PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        dpP0.X = CenterPt.X - LegLength / 3 * 2 + PleatsWidth / 2
        dpP0.Y = DartPt1.Y
        dpP1.X = CenterPt.X - LegLength / 3 * 2 + PleatsWidth / 2
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        ' Hem allowance: side lines offset outward by SeamAll run from Y = 0 down to -HemWidth and
        ' are joined by a bottom line. AddSeams gets False for this piece, unlike the skirt
        ' pieces.
        If udtSetting.SeamAll > 0 Then
            'Draw Seam Lines and Hemlines
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = 0
            dpP1.X = DartPt1.X + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BDartPt1.X - udtSetting.SeamAll
            dpP0.Y = 0
            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth
            dpP1.X = BDartPt1.X - udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            'Add Seams
            AddSeams(132, colYBack, False)

        End If

        'Piece Name
        dpP0.X = BDartPt1.X + 2
        ' The label sits 2 units right of and 2 units below the panel's top-left corner.
        dpP0.Y = BDartPt1.Y - 2
        gsPieceName = "Pleated Panel"
        DrawText(dpP0, 132)

        'Move the pleated panel over
        GetSeparatePiecesBackOffset(dpP0)
        ' The panel moves by the back offset less 3 in X, like piece 112, but with Y set to -2.
        dpP0.X = dpP0.X - 3
        dpP0.Y = -2
        SeparatePieces(132, dpP0)

    End Sub
#End Region

#Region "STRAIGHT SKIRTS FRONT - Buttons"
    ''' <summary>
    ''' Drafts a one-piece straight front (108) with a fold-over casing drawn above the waist. It
    ''' then adds, depending on the style, a side box pleat, a train or hem shape, a side button
    ''' closure, seated-figure adjustments and a kick pleat.
    ''' </summary>
    Friend Sub StraightElasticSkirtFront()

        Try
            'LAYER 1
            GetLayer(iLayerNum, colLayerColor, 1)

            'D9 Get Front Skirt Dimensions
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            '#### calculate hemline for each type (tapered, straight, A-line)
            Select Case udtStyle.HemShape
                Case Is = 8 'Fish Tail Hem
                    ' Hem shape 8 takes fish tail hem points; every other shape computes the hem
                    ' from the side hip.
                    GetFrontFishTailHem(CfHem, FSideHem)
                Case Else
                    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select

            SkirtFrontSeams(CfWaistPt, CfHem)

            ' The casing height is two waistband widths plus one seam allowance plus 0.125.
            ' WaistbandWidth 1 and SeamAll 0.5 give 2.625, with the fold marking at half of that,
            ' 1.3125 above the waist.
            Casing = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125

            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y + Casing
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y + Casing / 2
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y + Casing / 2
            DrawMarkings(dpP0, dpP1)

            ' For closures 0, 4 and 5 the center front edge of the casing is drawn as a center
            ' front line and carried SeamAll past the casing top. Other closures get a plain line.
            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FExtension
            dpP1.Y = CfWaistPt.Y + Casing
            Select Case udtStyle.LClosure
                Case 0, 4, 5 'no closure, exposed zipper, invisible zipper
                    DrawCF(dpP0, dpP1)

                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y + Casing
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y + Casing + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                Case Else
                    AddLineBP(dpP0, dpP1)

            End Select

            ' The casing side edge at FSideHip.X continues the vertical side seam that runs from
            ' waist to hip below.
            dpP0.X = FSideHip.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            ' The waistline becomes a marking, because the pattern continues above it into the
            ' casing.
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FSideHip.X
            dpP1.Y = CfWaistPt.Y
            DrawMarkings(dpP0, dpP1)

            dpP0.X = FSideHip.X
            dpP0.Y = CfWaistPt.Y
            AddLineBP(dpP0, FSideHip)
            FilledRectangleMarking(FSideHip)

            '#### Box pleat in side seam
            If udtStyle.SsBoxPleat = True Then

                ' The side seam from hip to hem is replaced by a box pleat when one is chosen.
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)

            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            '#### Train - Apply train to front hemline
            Select Case udtStyleText.TrainStyle
                Case "Cut On"
                    CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    SkirtFrontHemShapes(CfHem, FSideHem)
            End Select

            ' FSideWaist.X is aligned with the hip only here, after the side seam is drawn. The
            ' button closure and hip dart calls below read it.
            FSideWaist.X = FSideHip.X

            'F5 Hip tuck only for seated figures
            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            '### draw buttons on front side
            If udtStyle.LClosure = 21 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If udtMeas.SeatedFigure = True Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If
            '======================================================================================================================================
            'SEAMS
            '======================================================================================================================================
            If udtSetting.SeamAll > 0 Then
                'FS1 Add Seam Allowances
                AddSeams(108, colLFront, True)
            End If

            'Piece Names
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
#End Region

#Region "STRAIGHT SKIRTS BACK"
    ''' <summary>
    ''' Back counterpart of the straight front: a single piece (112) with the casing, side seam, hem
    ''' shape, closure and kick pleat options.
    ''' </summary>
    Friend Sub StraightElasticSkirtBack()
        'LAYER 2 - RIGHT BACK
        GetLayer(iLayerNum, colLayerColor, 2)

        'D9 Get Back Skirt Dimensions
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        '===================================================================
        '#### calculate hemline for each type (tapered, straight, A-line)
        Select Case udtStyle.HemShape
            Case Is = 8 'Fish Tail Hem
                GetBackFishTailHem(CbHem, BSideHem)
            Case Else
                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select
        SkirtBackSeams(CbWaistPt, CbHem)
        '====================================================================

        'B5 Draw the waist casing markings
        Casing = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125

        ' The casing side edge at BSideHip.X is followed by the casing top edge and its
        ' half-height fold marking.
        dpP0.X = BSideHip.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + Casing
        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + Casing / 2
        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y + Casing / 2
        DrawMarkings(dpP0, dpP1)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y + Casing
        ' A cut-on train or closure 4 gives a plain line for the casing's center back edge; every
        ' other case draws a center back line.
        If udtStyleText.TrainStyle = "Cut On" Then
            AddLineBP(dpP0, CbWaistPt)
        Else
            Select Case udtStyle.LClosure
                Case 4
                    AddLineBP(dpP0, CbWaistPt)
                Case Else
                    DrawCB(dpP0, CbWaistPt)
            End Select
        End If

        '#####
        'B7 Draw center back seam allowance
        If udtSetting.SeamAll > 0 Then
            ' Carries the center back line SeamAll above the casing top.
            dpP0.X = CbWaistPt.X
            dpP0.Y = CbWaistPt.Y + Casing
            dpP1.X = dpP0.X
            dpP1.Y = CbWaistPt.Y + Casing + udtSetting.SeamAll
            DrawCB(dpP0, dpP1)

        End If

        dpP1.X = BSideHip.X
        dpP1.Y = CbWaistPt.Y
        ' The waistline is drawn as a marking, since the casing continues above it.
        DrawMarkings(CbWaistPt, dpP1)

        dpP0.X = BSideHip.X
        dpP0.Y = CbWaistPt.Y
        AddLineBP(dpP0, BSideHip)

        '### box pleat in side back
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        ' The hip marking is drawn after either the plain side seam or the box pleat.
        FilledRectangleMarking(BSideHip)

        Select Case udtStyleText.TrainStyle
            Case "Cut On"
                CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        'B3 Calculate waist top Back Line
        BSideWaist.X = BSideHip.X

        '### draw buttons on back side
        If udtStyle.LClosure = 21 Then
            ' BSideWaist.X was aligned with the hip just before this, as the button closure and
            ' hip dart calls read it.
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        If udtMeas.SeatedFigure = True Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If


        '======================================================================================================================================
        'SEAMS
        '======================================================================================================================================
        If udtSetting.SeamAll > 0 Then
            'B4 Draw side seam allowances
            AddSeams(112, colLBack, True)

        End If

        ' For garment type 3 the kick pleat needs back closure 1; for every other type it needs
        ' LClosure 4. Both cases also require HemlineTreatment 0 and BKickPleat.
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


        'Back Piece Center Back Name
        dpP0.X = -(gdBodyWidth - 2)
        ' The label sits 2 units in from X = -gdBodyWidth and 4 below the waist height.
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        'Move the back piece over
        GetSeparatePiecesBackOffset(dpP0)
        ' dpP0 is replaced by the back offset, and the single back piece moves by it.
        SeparatePieces(112, dpP0)

    End Sub

#End Region

End Module
